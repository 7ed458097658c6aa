' Runs the QL_AddCash_GetAction stored procedure and returns its result sets as a DataSet.
' GetAction builds parameters from an AddCashEntity's fields, while GetActionByAr sends whatever
' name/value pairs the caller supplies. Both send @Action first and share the same timeout and
' error handling. A failure shows a message box and returns an empty DataSet rather than raising
' the exception.
Imports EntityTier.AddCashEntity

Public Class AddCashDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As EntityTier.AddCashEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BaseData.OpenConnection
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                cmd.Parameters.AddWithValue(STR_ID, obj.ID)
                cmd.Parameters.AddWithValue(STR_Amount, obj.Amount)
                ' A year of 1900 or earlier, such as an unset 1/1/0001, is sent as Nothing, which
                ' leaves the parameter without a value so the procedure does not receive an
                ' unusable date.
                cmd.Parameters.AddWithValue(STR_DATE, IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                cmd.Parameters.AddWithValue(STR_Description, obj.Description)
                cmd.Parameters.AddWithValue(STR_Document, obj.Doccument)
                cmd.Parameters.AddWithValue(STR_Number, obj.Number)
                cmd.Parameters.AddWithValue(STR_RootID, obj.RootID)
                cmd.Parameters.AddWithValue(STR_Status, obj.Status)
                cmd.Parameters.AddWithValue(STR_UpdateTime, IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                cmd.Parameters.AddWithValue(STR_UserID, obj.UserID)
                cmd.Parameters.AddWithValue(STR_StoreID, obj.StoreID)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds, giving up to 1000 seconds instead of the 30-second
            ' default.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "QL_AddCash_GetAction"
            Dim adp As New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(ds)
            Return ds
        Catch ex As Exception
            ' After a failure the DataSet has no tables, so callers must check Tables.Count before
            ' reading Tables(0).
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
                ' Every item must be a SqlParamValueEntity. Any other item type throws
                ' InvalidCastException, which reaches the Catch below.
                For Each obj As EntityTier.SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "QL_AddCash_GetAction"
            Dim adp As New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
