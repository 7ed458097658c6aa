' Passes employee debit records to the QL_AddDebitEmployee_GetAction stored procedure and returns
' its output as a DataSet. GetAction copies an AddDebitEmployeeEntity's fields, including the
' object ID, name and address, into named parameters. GetActionByAr adds arbitrary caller-supplied
' pairs after @Action. Both methods use a 1000-second timeout. Any exception is reported through a
' message box and turned into an empty DataSet.
Imports EntityTier.AddDebitEmployeeEntity

Public Class AddDebitEmployeeDataAccess
    Inherits BaseData


    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.AddDebitEmployeeEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BaseData.OpenConnection
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                cmd.Parameters.AddWithValue(STR_ID, obj.ID)
                cmd.Parameters.AddWithValue(STR_Amount, obj.Amount)
                ' An unset date, whose year is 1900 or less, becomes Nothing, so no date value
                ' reaches the procedure for this parameter.
                cmd.Parameters.AddWithValue(STR_DATE, IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                cmd.Parameters.AddWithValue(STR_Description, obj.Description)
                cmd.Parameters.AddWithValue(STR_Document, obj.Doccument)
                cmd.Parameters.AddWithValue(STR_Number, obj.Number)
                cmd.Parameters.AddWithValue(STR_RootID, obj.RootID)
                cmd.Parameters.AddWithValue(STR_Status, obj.Status)

                ' The object fields sit between Status and UpdateTime, which is harmless because
                ' stored procedure parameters are bound by name, not position.
                cmd.Parameters.AddWithValue(STR_ObjectID, obj.ObjectID)
                cmd.Parameters.AddWithValue(STR_ObjectName, obj.ObjectName)
                cmd.Parameters.AddWithValue(STR_ObjectAddress, obj.ObjectAddress)

                ' UpdateTime follows the same cutoff: a value such as 1/1/1900 is sent as Nothing,
                ' while 1/2/1901 is passed through.
                cmd.Parameters.AddWithValue(STR_UpdateTime, IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                cmd.Parameters.AddWithValue(STR_UserID, obj.UserID)
                cmd.Parameters.AddWithValue(STR_StoreID, obj.StoreID)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "QL_AddDebitEmployee_GetAction"
            Dim adp As New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Failures become an empty DataSet with no tables, indistinguishable from a call that
            ' found nothing unless Tables.Count is checked.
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
                ' A Nothing list skips this loop, so only @Action is sent. A
                ' non-SqlParamValueEntity item throws and is caught below.
                For Each obj As EntityTier.SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "QL_AddDebitEmployee_GetAction"
            Dim adp As New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
