Imports EntityTier
Public Class Vendor_StoreDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As Vendor_StoreEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@vendorID", .VendorID)
                    cmd.Parameters.AddWithValue("@storeID", .StoreID)
                End With
            End If

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = My.Resources.GetAction
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            ' Fill opens no connection of its own here because the command already holds one, and
            ' it adds one table per result set the procedure returns.
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' On any error the user sees a message box and the caller gets a DataSet with no
            ' tables.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arParamValue IsNot Nothing Then
                ' Every element must be a SqlParamValueEntity. Any other type fails the cast
                ' and ends in the empty DataSet.
                For Each paramValue As SqlParamValueEntity In arParamValue
                    cmd.Parameters.AddWithValue(paramValue.Param, paramValue.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = My.Resources.GetAction
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Callers should check Tables.Count before reading Tables(0), because this fallback
            ' has no tables.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
