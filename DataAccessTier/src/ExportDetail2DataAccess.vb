' Sends an export detail's ID, parent detail ID, three quantities and two text fields, or
' caller-chosen name/value pairs, to ExportDetail2_Update_Insert_Select. It returns the
' procedure's result sets as a DataSet. Both methods send @ActionMode first and allow 1000
' seconds. On failure, both show a message box and return an empty DataSet instead of throwing.
Imports System.Data.SqlClient
Imports EntityTier

Public Class ExportDetail2DataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As ExportDetail2Entity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (obj IsNot Nothing) Then
                With obj
                    ' Seven parameters come from the entity. When obj is Nothing, only @ActionMode
                    ' is sent.
                    sqlComm.Parameters.AddWithValue("@ID", .ID)
                    sqlComm.Parameters.AddWithValue("@exportDetailID", .exportDetailID)
                    sqlComm.Parameters.AddWithValue("@Note", .Note)
                    sqlComm.Parameters.AddWithValue("@Qty1", .Qty1)
                    sqlComm.Parameters.AddWithValue("@Qty2", .Qty2)
                    sqlComm.Parameters.AddWithValue("@Qty3", .Qty3)
                    sqlComm.Parameters.AddWithValue("@Description", .Description)
                End With
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            ' Raises the limit to 1000 seconds from the 30-second default.
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "ExportDetail2_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            ' The full exception text, including the stack trace, is shown here. GetActionByAr
            ' shows only the message.
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function

    Public Shared Function GetActionByAr(Action As String, Optional arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (arrSql IsNot Nothing) Then
                ' Pairs are appended in list order, and each SQL type is inferred from its Value.
                For Each arr As SqlParamValueEntity In arrSql
                    sqlComm.Parameters.AddWithValue(arr.Param, arr.Value)
                Next
            End If

            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "ExportDetail2_Update_Insert_Select"

            ' An empty result and a failure both leave the caller with a DataSet that has no
            ' tables.
            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
