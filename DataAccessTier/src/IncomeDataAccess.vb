' Runs the GetActionIncome stored procedure with @Action plus either the three fields of an
' IncomeEntity or a caller-supplied list of name/value pairs, and returns the filled DataSet. Any
' exception is shown as its message and turns into an empty DataSet.
Imports System.Data.SqlClient
Public Class IncomeDataAccess : Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.IncomeEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            ' Only ID, Name and Note are mapped; with no entity the procedure receives @Action
            ' alone.
            If Not obj Is Nothing Then
                sqlCom.Parameters.AddWithValue("@ID", obj.ID)
                sqlCom.Parameters.AddWithValue("@Name", obj.Name)
                sqlCom.Parameters.AddWithValue("@Note", obj.Note)
            End If
            ' No CommandTimeout is set here, so SqlCommand's default of 30 seconds applies, unlike
            ' the 1000 seconds set in the GetActionIncomeV and GetActionIDXE wrappers.
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandText = "GetActionIncome"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim sqlCom As New SqlCommand
            sqlCom.Connection = OpenConnection()
            sqlCom.Parameters.AddWithValue("@Action", Action)
            If Not arParamValue Is Nothing Then
                ' Pairs are added in list order after @Action. An entry that is not a
                ' SqlParamValueEntity throws on the cast, and the call returns an empty DataSet.
                For Each item As EntityTier.SqlParamValueEntity In arParamValue
                    sqlCom.Parameters.AddWithValue(item.Param, item.Value)
                Next
            End If
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandText = "GetActionIncome"

            Dim adapter As New SqlDataAdapter(sqlCom)
            adapter.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
