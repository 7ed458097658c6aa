' Runs the spd_Export_Detail stored procedure for export line items and returns whatever result
' sets it produces as a DataSet. GetAction sends Action plus every field of one
' ExportDetailEntity, including the fields whose names end in 2, while GetActionByAr sends Action
' plus only the name/value pairs a caller lists. Both get a connection from the inherited
' OpenConnection and fill a fresh DataSet through a SqlDataAdapter. On any exception both show a
' message box and return an empty DataSet instead of throwing.
Imports EntityTier

Public Class ExportDetailDataAccess
    Inherits BaseData
    'ExportDetail
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ExportDetailEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            ' With no entity, only Action is sent, so any other procedure parameter must have a
            ' default on the server or the call fails into the Catch.
            If Not obj Is Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("ID", .ID)
                    cmd.Parameters.AddWithValue("ExportID", .ExportID)
                    cmd.Parameters.AddWithValue("StoreID", .StoreID)
                    cmd.Parameters.AddWithValue("UnitID", .UnitID)
                    cmd.Parameters.AddWithValue("UnitID2", .UnitID2)
                    cmd.Parameters.AddWithValue("ProductID", .ProductID)
                    cmd.Parameters.AddWithValue("Code", .Code)
                    cmd.Parameters.AddWithValue("Description", .Description)
                    cmd.Parameters.AddWithValue("Note", .Note)
                    cmd.Parameters.AddWithValue("Quantity", .Quantity)
                    cmd.Parameters.AddWithValue("Quantity2", .Quantity2)
                    cmd.Parameters.AddWithValue("UnitPrice", .UnitPrice)
                    cmd.Parameters.AddWithValue("UnitPrice2", .UnitPrice2)
                    cmd.Parameters.AddWithValue("Amount", .Amount)
                    cmd.Parameters.AddWithValue("Amount2", .Amount2)
                    cmd.Parameters.AddWithValue("TaxRate", .TaxRate)
                    cmd.Parameters.AddWithValue("TaxAmount", .TaxAmount)
                    cmd.Parameters.AddWithValue("TaxAmount2", .TaxAmount2)
                    cmd.Parameters.AddWithValue("CostAmount", .CostAmount)
                    cmd.Parameters.AddWithValue("CostAmount2", .CostAmount2)
                    cmd.Parameters.AddWithValue("UnitCostPrice", .UnitCostPrice)
                    cmd.Parameters.AddWithValue("UnitCostPrice2", .UnitCostPrice2)
                    ' IIf evaluates both branches and returns Object. A Date left at its default
                    ' of 1/1/0001 has Year 1, so Nothing goes in. A parameter whose Value is
                    ' Nothing is not sent, and the procedure's own default applies; any date in
                    ' 1900 or earlier is dropped the same way.
                    cmd.Parameters.AddWithValue("UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue("UserID", .UserID)
                    cmd.Parameters.AddWithValue("Spec", .Spec)
                    cmd.Parameters.AddWithValue("ProcessingRate", .ProcessingRate)
                    cmd.Parameters.AddWithValue("ProcessingTypeID", .ProcessingTypeID)
                    cmd.Parameters.AddWithValue("QuantityForAmount", .QuantityForAmount)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so a call may wait up to 1000 seconds, about 16.7
            ' minutes, before it fails into the Catch.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spd_Export_Detail"
            dad = New SqlClient.SqlDataAdapter(cmd)
            ' Fill adds one DataTable for each result set the procedure returns, so a procedure
            ' that returns no result set leaves Tables.Count at 0.
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            ' The error is reported to the user, not rethrown. The DataSet returned has no tables,
            ' so callers must check Tables.Count before reading Tables(0).
            MsgBox(ex.ToString)
            Return New DataSet
        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            If Not arrSql Is Nothing Then
                ' Each element is cast to SqlParamValueEntity, and an element of any other type
                ' throws InvalidCastException, which lands in the Catch. Param must match a
                ' procedure parameter name.
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spd_Export_Detail"
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only ex.Message is shown here, not the full ToString text that GetAction displays.
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
