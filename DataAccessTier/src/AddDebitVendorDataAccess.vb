' Runs the proc_AddDebitVendor stored procedure and returns its result sets as a DataSet. Both
' methods send @Action first. GetAction then maps every AddDebitVendorEntity field to a parameter
' of the same name. GetActionByAr instead adds name/value pairs that the caller builds. Each call
' creates its own command on the connection from the inherited OpenConnection, and any failure is
' shown in a message box and replaced by an empty DataSet.
Imports System.Data.SqlClient
Imports EntityTier

Public Class AddDebitVendorDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As AddDebitVendorEntity = Nothing) As DataSet
        Dim DS As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Try
            DS = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' When no entity is passed, the procedure receives only @Action.
            If Not obj Is Nothing Then
                cmd.Parameters.AddWithValue("@ID", obj.ID)
                cmd.Parameters.AddWithValue("@Amount", obj.Amount)
                ' A year of 1900 or earlier counts as unset, so the parameter is sent as Nothing
                ' instead. An unassigned Date has year 1, so it takes that path. @UpdateTime
                ' follows the same rule.
                cmd.Parameters.AddWithValue("@Date", IIf(obj.Date.Year <= 1900, Nothing, obj.Date))
                cmd.Parameters.AddWithValue("@Description", obj.Description)
                cmd.Parameters.AddWithValue("@Doccument", obj.Doccument)
                cmd.Parameters.AddWithValue("@Number", obj.Number)
                cmd.Parameters.AddWithValue("@RootID", obj.RootID)
                cmd.Parameters.AddWithValue("@Status", obj.Status)
                cmd.Parameters.AddWithValue("@VendorID", obj.VendorID)
                cmd.Parameters.AddWithValue("@ObjectName", obj.ObjectName)
                cmd.Parameters.AddWithValue("@ObjectAddress", obj.ObjectAddress)
                cmd.Parameters.AddWithValue("@UpdateTime", IIf(obj.UpdateTime.Year <= 1900, Nothing, obj.UpdateTime))
                cmd.Parameters.AddWithValue("@UserID", obj.UserID)
                cmd.Parameters.AddWithValue("@StoreID", obj.StoreID)
                cmd.Parameters.AddWithValue("@ExpenseID", obj.ExpenseID)
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "proc_AddDebitVendor"
            da = New SqlDataAdapter(cmd)
            ' Fill adds one DataTable for each result set the procedure returns, so an action that
            ' selects nothing leaves DS with no tables.
            da.Fill(DS)
            Return DS
        Catch ex As Exception
            ' Errors never reach the caller, and the empty DataSet it gets looks the same as an
            ' action that returned nothing.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arParamValue As ArrayList = Nothing) As DataSet
        Dim DS As DataSet
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim i As SqlParamValueEntity
        Try
            DS = New DataSet
            cmd = New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If Not arParamValue Is Nothing Then
                ' Each element is cast to SqlParamValueEntity, so any other element type raises an
                ' exception that ends in the Catch.
                For Each i In arParamValue
                    cmd.Parameters.AddWithValue(i.Param, i.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "proc_AddDebitVendor"
            da = New SqlDataAdapter(cmd)
            da.Fill(DS)
            Return DS
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
