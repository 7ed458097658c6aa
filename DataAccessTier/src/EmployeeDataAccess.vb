' Sends employee fields or caller-chosen name/value pairs to Employee_Update_Insert_Select and
' returns the procedure's result sets. GetAction maps an EmployeeEntity, and GetActionByAr sends
' an ArrayList of SqlParamValueEntity pairs. Both methods always send @ActionMode first and allow
' up to 1000 seconds. Neither throws; a failure yields a message box and a DataSet with no tables.
Imports System.Data.SqlClient
Imports EntityTier

Public Class EmployeeDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As EmployeeEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (obj IsNot Nothing) Then
                With obj
                    ' These eight parameters have the same names as the first eight that
                    ' CustomerDataAccess sends, but they go to the Employee procedure.
                    sqlComm.Parameters.AddWithValue("@ID", .ID)
                    sqlComm.Parameters.AddWithValue("@Name", .Name)
                    sqlComm.Parameters.AddWithValue("@Address", .Address)
                    sqlComm.Parameters.AddWithValue("@Tel", .Tel)
                    sqlComm.Parameters.AddWithValue("@Email", .Email)
                    sqlComm.Parameters.AddWithValue("@Fax", .Fax)
                    sqlComm.Parameters.AddWithValue("@TaxCode", .TaxCode)
                    sqlComm.Parameters.AddWithValue("@Note", .Note)
                End With
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "Employee_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            ' ToString includes the exception type and stack trace, while GetActionByAr below
            ' shows only Message.
            MsgBox(ex.ToString)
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
                ' Pairs are added in list order after @ActionMode, and each type is inferred from
                ' its Value.
                For Each arr As SqlParamValueEntity In arParamValue
                    sqlComm.Parameters.AddWithValue(arr.Param, arr.Value)
                Next
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "Employee_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
