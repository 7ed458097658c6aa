' Runs the stored procedure _Branch_GetAction on the shared connection from
' BaseData.OpenConnection and returns its result sets as a DataSet. Both methods send @Action to
' choose the operation. GetAction adds @ID, @Name and @Sign from a BranchEntity, and GetActionByAr
' adds name/value pairs from an ArrayList. A failure shows a message box and returns an empty
' DataSet instead of throwing.
Imports System.Data.SqlClient

Imports EntityTier

Public Class BranchDataAccess
    Inherits BaseData

#Region "GetAll"
    ''' <summary>
    ''' Get data from Database.
    ''' </summary>
    ''' <returns>Dataset</returns>
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As BranchEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                cmd.Parameters.AddWithValue("@ID", obj.ID)
                cmd.Parameters.AddWithValue("@Name", obj.Name)
                cmd.Parameters.AddWithValue("@Sign", obj.Sign)
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "_Branch_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            ' Fill leaves an already open connection open. If OpenConnection returned Nothing,
            ' Fill throws and the Catch returns an empty DataSet.
            da.Fill(ds)
            Return ds

        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand

            cmd.Connection = BaseData.OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                ' Every item must be a SqlParamValueEntity. Any other type throws
                ' InvalidCastException, which ends in the message box and an empty DataSet.
                For Each x As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(x.Param, x.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "_Branch_GetAction"
            Dim da As New SqlDataAdapter(cmd)

            da.Fill(ds)
            Return ds

        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
#End Region

End Class
