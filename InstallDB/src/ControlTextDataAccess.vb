' Runs every control-text database operation through one stored procedure, named by spName, and
' its Action parameter picks the operation. Each call opens a connection with OpenConnection and
' adds the Action parameter and any others. It then fills a new DataSet through a SqlDataAdapter
' and returns it. GetAction takes its parameters from a ControlTextEntity, while GetActionByAr
' takes any name/value pairs.
Imports System.Data.SqlClient

Public Class ControlTextDataAccess
	Inherits BaseData

#Region "Member Variables"
	Private Const spName As String = "spControlText"
#End Region

#Region "Constructor"

#End Region

#Region "Public Methods"
	Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ControlTextEntity = Nothing) As DataSet
		Try
			Dim ds As New DataSet()
			Dim cmd As New SqlCommand()
			cmd.Connection = OpenConnection()
			cmd.Parameters.AddWithValue("Action", Action)
			' With no entity, only the Action parameter is sent to the procedure.
			If Not obj Is Nothing Then
				With obj
					cmd.Parameters.AddWithValue("EnText", obj.EnText)
					cmd.Parameters.AddWithValue("File1", obj.File1)
					cmd.Parameters.AddWithValue("File2", obj.File2)
					cmd.Parameters.AddWithValue("Name", obj.Name)
					cmd.Parameters.AddWithValue("VnText", obj.VnText)
				End With
			End If
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandTimeout = 1000
			cmd.CommandText = spName
			Dim da As New SqlDataAdapter(cmd)
			da.Fill(ds)
			GetAction = ds
		Catch ex As Exception
			Throw ex
		End Try
	End Function

	Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
		Try
			Dim ds As New DataSet()
			Dim cmd As New SqlCommand()
			cmd.Connection = OpenConnection()
			cmd.Parameters.AddWithValue("Action", Action)
			If Not arParamValue Is Nothing Then
				' For Each casts each element to SqlParamValueEntity, so any other element type
				' throws, and the Catch below handles it.
				For Each item As SqlParamValueEntity In arParamValue
					cmd.Parameters.AddWithValue(item.Param, item.Value)
				Next
			End If

			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandTimeout = 1000
			cmd.CommandText = spName
			Dim da As New SqlDataAdapter(cmd)
			da.Fill(ds)
			GetActionByAr = ds
		Catch ex As Exception
			MsgBox(ex.Message)
			GetActionByAr = New DataSet()
		End Try
	End Function

#End Region
End Class
