Imports System.Data
Imports System.Data.SqlClient
Imports EntityTier

Public Class ImExportDirectDetailDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As ImExportDirectDetailEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            ' With no entity only @Action goes out, which suits actions that need nothing more or
            ' whose other parameters have defaults.
            If obj IsNot Nothing Then
                With obj
                    ' Each "2" field (UnitID2, Quantity2, Amount2 and the rest) is sent as its own
                    ' parameter. Nothing here computes one from another, so the caller must fill
                    ' both sets.
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@ImExportDirectID", .ImExportDirectID)
                    cmd.Parameters.AddWithValue("@StoreID", .StoreID)
                    cmd.Parameters.AddWithValue("@UnitID", .UnitID)
                    cmd.Parameters.AddWithValue("@UnitID2", .UnitID2)
                    cmd.Parameters.AddWithValue("@ProductID", .ProductID)
                    cmd.Parameters.AddWithValue("@Description", .Description)
                    cmd.Parameters.AddWithValue("@Note", .Note)
                    cmd.Parameters.AddWithValue("@Quantity", .Quantity)
                    cmd.Parameters.AddWithValue("@Quantity2", .Quantity2)
                    cmd.Parameters.AddWithValue("@UnitPrice", .UnitPrice)
                    cmd.Parameters.AddWithValue("@UnitPrice2", .UnitPrice2)
                    cmd.Parameters.AddWithValue("@Amount", .Amount)
                    cmd.Parameters.AddWithValue("@Amount2", .Amount2)
                    cmd.Parameters.AddWithValue("@UnitCostPrice", .UnitCostPrice)
                    cmd.Parameters.AddWithValue("@UnitCostPrice2", .UnitCostPrice2)
                    cmd.Parameters.AddWithValue("@CostAmount", .CostAmount)
                    cmd.Parameters.AddWithValue("@CostAmount2", .CostAmount2)
                    cmd.Parameters.AddWithValue("@TaxRate", .TaxRate)
                    cmd.Parameters.AddWithValue("@TaxAmount", .TaxAmount)
                    cmd.Parameters.AddWithValue("@TaxAmount2", .TaxAmount2)
                    cmd.Parameters.AddWithValue("@AddCostAmount", .AddCostAmount)
                    cmd.Parameters.AddWithValue("@ImportTaxAmount", .ImportTaxAmount)
                    cmd.Parameters.AddWithValue("@AddCostAmount2", .AddCostAmount2)
                    cmd.Parameters.AddWithValue("@ImportTaxAmount2", .ImportTaxAmount2)
                    ' Dates in or before year 1900 count as unset. For example, an unassigned
                    ' Date is year 1, which is below SQL datetime's range. IIf then gives
                    ' Nothing, and a Nothing value is not sent as NULL, so the procedure's
                    ' default for @UpdateTime applies.
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue("@UserID", .UserID)
                    cmd.Parameters.AddWithValue("@Spec", .Spec)
                    ' @QuantityOut is the last field sent. Any field added to the entity is passed
                    ' to the procedure only if it is added to this list.
                    cmd.Parameters.AddWithValue("@QuantityOut", .QuantityOut)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            ' This is in seconds, about 16.7 minutes, against the 30-second default.
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spImExportDirectDetail"
            Dim da As New SqlDataAdapter(cmd)
            ' Each result set becomes one table, in order, so an action that returns none
            ' leaves the dataset without tables.
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' The full exception text, with its stack trace, is shown, unlike the message-only
            ' text in GetActionByAr below.
            MsgBox(ex.ToString)
            Return New DataSet()
        End Try
    End Function
    Public Shared Function GetActionByAr(Action As String, Optional arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arrSql IsNot Nothing Then
                ' Each pair is added as given, with its type inferred from the value. The names
                ' must match the procedure's parameters, or the server raises an error.
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spImExportDirectDetail"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only the message text is shown here, and an empty DataSet is returned, so the caller
            ' sees no tables rather than an exception.
            MsgBox(ex.Message)
            Return New DataSet()
        End Try
    End Function
End Class
