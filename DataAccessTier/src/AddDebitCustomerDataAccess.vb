Imports EntityTier.AddDebitCustomerEntity

''' <summary>
''' Both functions call the same stored procedure, QL_AddDebitCustomer_GetAction. They differ only
''' in how they build its parameters: from an entity, or from a caller-supplied list.
''' </summary>
Public Class AddDebitCustomerDataAccess
    Inherits BaseData



    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.AddDebitCustomerEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BaseData.OpenConnection
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                ' The parameter names are the STR_ constants brought in by the Imports of
                ' AddDebitCustomerEntity.
                cmd.Parameters.AddWithValue(STR_ID, obj.ID)
                cmd.Parameters.AddWithValue(STR_Amount, obj.Amount)
                ' Years up to 1900, including an unset Date at year 1, are passed as Nothing. The
                ' parameter is then sent without a value, leaving it to the procedure's default.
                cmd.Parameters.AddWithValue(STR_DATE, IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                cmd.Parameters.AddWithValue(STR_Description, obj.Description)
                cmd.Parameters.AddWithValue(STR_Document, obj.Doccument)
                cmd.Parameters.AddWithValue(STR_Number, obj.Number)
                cmd.Parameters.AddWithValue(STR_RootID, obj.RootID)
                cmd.Parameters.AddWithValue(STR_Status, obj.Status)

                cmd.Parameters.AddWithValue(STR_CustomerID, obj.CustomerID)
                cmd.Parameters.AddWithValue(STR_ObjectName, obj.ObjectName)
                cmd.Parameters.AddWithValue(STR_ObjectAddress, obj.ObjectAddress)

                ' UpdateTime follows the same year cut-off as Date.
                cmd.Parameters.AddWithValue(STR_UpdateTime, IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                cmd.Parameters.AddWithValue(STR_UserID, obj.UserID)
                cmd.Parameters.AddWithValue(STR_StoreID, obj.StoreID)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so a call may run for up to 1000 seconds before it
            ' fails.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "QL_AddDebitCustomer_GetAction"
            Dim adp As New SqlClient.SqlDataAdapter(cmd)
            ' Fill adds one DataTable for each result set the procedure returns.
            adp.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Any failure is shown to the user and an empty DataSet with no tables is returned.
            ' Callers therefore see an error the same way as a call that returns nothing.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function

    ''' <summary>
    ''' Calls the same procedure, but the caller chooses which parameters to send.
    ''' </summary>
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BaseData.OpenConnection
            cmd.Parameters.AddWithValue("@Action", Action)
            ' A Nothing list sends only @Action. The list must not name @Action again, because it
            ' is already added.
            If arParamValue IsNot Nothing Then
                ' Every item in the list must be a SqlParamValueEntity. Any other type throws an
                ' InvalidCastException, which is handled by the Catch below.
                For Each obj As EntityTier.SqlParamValueEntity In arParamValue
                    ' AddWithValue infers the SQL type from the runtime type of each Value.
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "QL_AddDebitCustomer_GetAction"
            Dim adp As New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
