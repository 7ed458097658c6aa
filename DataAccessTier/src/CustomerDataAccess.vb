' Sends customer data to Customer_Update_Insert_Select and returns the result sets it produces.
' GetAction maps every field of a CustomerEntity to a parameter of the same name. GetActionByAr
' sends only the pairs given in an ArrayList. On any error, both methods show a message box and
' return an empty DataSet instead of throwing. GetAction shows the full exception text, while
' GetActionByAr shows only the message.
Imports System.Data.SqlClient
Imports EntityTier

Public Class CustomerDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As CustomerEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim sqlComm As New SqlCommand()
            sqlComm.Connection = OpenConnection()
            sqlComm.Parameters.AddWithValue("@ActionMode", Action)
            If (obj IsNot Nothing) Then
                With obj
                    ' Each parameter's SQL type is inferred from the .NET type of its property. A
                    ' property left as Nothing gives a parameter with no value, which SqlClient
                    ' sends as not supplied.
                    sqlComm.Parameters.AddWithValue("@ID", .ID)
                    sqlComm.Parameters.AddWithValue("@Name", .Name)
                    sqlComm.Parameters.AddWithValue("@Address", .Address)
                    sqlComm.Parameters.AddWithValue("@Tel", .Tel)
                    sqlComm.Parameters.AddWithValue("@Email", .Email)
                    sqlComm.Parameters.AddWithValue("@Fax", .Fax)
                    sqlComm.Parameters.AddWithValue("@TaxCode", .TaxCode)
                    sqlComm.Parameters.AddWithValue("@Note", .Note)

                    sqlComm.Parameters.AddWithValue("@AreaID", obj.AreaID)
                    sqlComm.Parameters.AddWithValue("@DebtLimit", obj.DebtLimit)
                    sqlComm.Parameters.AddWithValue("@NoPrintDebt", obj.NoPrintDebt)

                    sqlComm.Parameters.AddWithValue("@Contact", obj.Contact)
                    sqlComm.Parameters.AddWithValue("@ContactPhone", obj.ContactPhone)
                    sqlComm.Parameters.AddWithValue("@ContactEmail", obj.ContactEmail)
                    sqlComm.Parameters.AddWithValue("@ContractorID", obj.ContractorID)

                End With
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            ' Allows up to 1000 seconds before the call times out, instead of the 30-second
            ' ADO.NET default.
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "Customer_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            ' Fill adds one DataTable per result set, named Table, Table1 and so on. Callers must
            ' therefore index tables by the order in which the procedure returns them.
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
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
                ' Each pair's Param is used as the parameter name exactly as given. An element
                ' that is not a SqlParamValueEntity fails the cast and ends in the Catch.
                For Each arr As SqlParamValueEntity In arParamValue
                    sqlComm.Parameters.AddWithValue(arr.Param, arr.Value)
                Next
            End If
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandTimeout = 1000
            sqlComm.CommandText = "Customer_Update_Insert_Select"

            Dim adp As New SqlDataAdapter(sqlComm)
            adp.Fill(ds)
            Return ds
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

End Class
