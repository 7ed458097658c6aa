' Sends an expense's ID, Name and Note, or caller-chosen name/value pairs, to
' Expense_Update_Insert_Select and returns its result sets. Both methods send @ActionMode on every
' call and use the default command timeout. Errors are shown in a message box, and the method
' returns an empty DataSet instead of throwing.
Imports System.Data.SqlClient
Imports EntityTier

Public Class ExpenseDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As ExpenseEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (obj IsNot Nothing) Then
                With obj
                    ' Only these three fields are sent. When obj is Nothing, only @ActionMode is
                    ' sent.
                    sqlComm.Parameters.AddWithValue("@ID", .ID)
                    sqlComm.Parameters.AddWithValue("@Name", .Name)
                    sqlComm.Parameters.AddWithValue("@Note", .Note)
                End With
            End If
            ' With no CommandTimeout set, the call is cancelled after the 30-second default.
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "Expense_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

    Public Shared Function GetActionByAr(Action As String, Optional arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (arParamValue IsNot Nothing) Then
                For Each arr As SqlParamValueEntity In arParamValue
                    sqlComm.Parameters.AddWithValue(arr.Param, arr.Value)
                Next
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "Expense_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            ' Fill creates one table per result set, so a call that returns none leaves ds with
            ' zero tables, the same as the error path.
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
