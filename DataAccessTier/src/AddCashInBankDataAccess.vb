' Sends bank cash entries to the QL_AddCashInBank_GetAction stored procedure and hands back the
' procedure's result sets as a DataSet. GetAction maps an AddCashInBankEntity's fields, including
' the bank identifiers, onto named parameters. GetActionByAr passes caller-built pairs instead.
' Both always add @Action before anything else. On error, either method shows the message to the
' user and returns an empty DataSet.
Imports EntityTier.AddCashInBankEntity

Public Class AddCashInBankDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.AddCashInBankEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BaseData.OpenConnection
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                cmd.Parameters.AddWithValue(STR_ID, obj.ID)
                cmd.Parameters.AddWithValue(STR_Amount, obj.Amount)
                ' The same year-1900 cutoff applies here and to UpdateTime below. For example, an
                ' unset 1/1/0001 date gives Year 1, which is 1900 or less, so Nothing is sent
                ' instead of the date.
                cmd.Parameters.AddWithValue(STR_DATE, IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                cmd.Parameters.AddWithValue(STR_Description, obj.Description)
                cmd.Parameters.AddWithValue(STR_Document, obj.Doccument)
                cmd.Parameters.AddWithValue(STR_Number, obj.Number)
                cmd.Parameters.AddWithValue(STR_RootID, obj.RootID)
                cmd.Parameters.AddWithValue(STR_Status, obj.Status)
                cmd.Parameters.AddWithValue(STR_UpdateTime, IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                cmd.Parameters.AddWithValue(STR_UserID, obj.UserID)
                cmd.Parameters.AddWithValue(STR_StoreID, obj.StoreID)

                ' These two bank parameters are the only ones beyond the fields shared with the
                ' plain cash entry.
                cmd.Parameters.AddWithValue(STR_BankID, obj.BankID)
                cmd.Parameters.AddWithValue(STR_BankName, obj.BankName)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            ' Both methods target this one procedure and differ only in how they build parameters.
            cmd.CommandText = "QL_AddCashInBank_GetAction"
            Dim adp As New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(ds)
            Return ds
        Catch ex As Exception
            ' The message box blocks until dismissed, and callers only see an empty DataSet, with
            ' Tables.Count equal to 0.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BaseData.OpenConnection
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                ' Parameter names come straight from the caller, so each name must match a
                ' parameter the procedure declares.
                For Each obj As EntityTier.SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "QL_AddCashInBank_GetAction"
            Dim adp As New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
