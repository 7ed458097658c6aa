' Passes export-vendor line items to the spd_Export_Vendor_Detail stored procedure and returns its
' result sets in a DataSet. GetAction sends Action with each field of an ExportVendorDetailEntity,
' among them ExportVendorID and QtyInven. GetActionByAr sends Action with whatever
' SqlParamValueEntity pairs the caller lists. Each call builds its own command on the result of
' OpenConnection and uses a 1000-second timeout. Failures are reported in a message box, and the
' method returns an empty DataSet.
Imports EntityTier

Public Class ExportVendorDetailDataAccess
    Inherits BaseData

    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As ExportVendorDetailEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim dad As SqlClient.SqlDataAdapter
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("Action", Action)
            ' Passing no entity runs an Action with that single parameter. GetActionByAr covers
            ' calls that need only a few chosen parameters.
            If Not obj Is Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("ID", .ID)
                    cmd.Parameters.AddWithValue("ExportVendorID", .ExportVendorID)
                    cmd.Parameters.AddWithValue("StoreID", .StoreID)
                    cmd.Parameters.AddWithValue("ProductID", .ProductID)
                    cmd.Parameters.AddWithValue("Code", .Code)
                    cmd.Parameters.AddWithValue("UnitID", .UnitID)
                    cmd.Parameters.AddWithValue("UnitID2", .UnitID2)
                    cmd.Parameters.AddWithValue("Description", .Description)
                    cmd.Parameters.AddWithValue("Note", .Note)
                    cmd.Parameters.AddWithValue("Quantity", .Quantity)
                    cmd.Parameters.AddWithValue("Quantity2", .Quantity2)
                    cmd.Parameters.AddWithValue("UnitPrice", .UnitPrice)
                    cmd.Parameters.AddWithValue("Amount", .Amount)
                    cmd.Parameters.AddWithValue("TaxRate", .TaxRate)
                    cmd.Parameters.AddWithValue("TaxAmount", .TaxAmount)
                    cmd.Parameters.AddWithValue("UserID", .UserID)
                    ' UpdateTime is the only date sent. A year of 1900 or less becomes Nothing, so
                    ' a default 1/1/0001 leaves the parameter unsent.
                    cmd.Parameters.AddWithValue("UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue("QtyInven", .QtyInven)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spd_Export_Vendor_Detail"
            dad = New SqlClient.SqlDataAdapter(cmd)
            ' Result sets become DataTables named Table, Table1 and so on, in the order the
            ' procedure returns them.
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            ' ToString includes the exception type and stack trace, so this dialog shows more
            ' detail than the Message-only dialog in GetActionByAr.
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
                ' Any number of pairs may be added, from none upward. Each pair becomes one more
                ' named parameter after Action.
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spd_Export_Vendor_Detail"
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try
    End Function
End Class
