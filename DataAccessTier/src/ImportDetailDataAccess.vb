' Runs the spImportDetail stored procedure for the line items of an import and hands back its
' result sets as a DataSet. Every call sends @Action to pick the operation. GetAction then adds
' one parameter per ImportDetailEntity field, while GetActionByAr adds whatever name/value pairs
' the caller lists. Both use a connection from OpenConnection and set a long timeout. Both swallow
' errors by showing a message box and returning an empty DataSet, so a caller must inspect the
' tables rather than catch exceptions.
Imports System.Data
Imports System.Data.SqlClient
Imports EntityTier

Public Class ImportDetailDataAccess
    Inherits BaseData
    Public Shared Function GetAction(Action As String, Optional obj As ImportDetailEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet()
            Dim cmd As New SqlCommand()
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@ImportID", .ImportID)
                    cmd.Parameters.AddWithValue("@StoreID", .StoreID)
                    cmd.Parameters.AddWithValue("@UnitID", .UnitID)
                    cmd.Parameters.AddWithValue("@UnitID2", .UnitID2)
                    cmd.Parameters.AddWithValue("@ProductID", .ProductID)
                    cmd.Parameters.AddWithValue("@Code", .Code)
                    cmd.Parameters.AddWithValue("@Description", .Description)
                    cmd.Parameters.AddWithValue("@Note", .Note)
                    cmd.Parameters.AddWithValue("@Quantity", .Quantity)
                    cmd.Parameters.AddWithValue("@Quantity2", .Quantity2)
                    cmd.Parameters.AddWithValue("@UnitPrice", .UnitPrice)
                    cmd.Parameters.AddWithValue("@UnitPrice2", .UnitPrice2)
                    cmd.Parameters.AddWithValue("@Amount", .Amount)
                    cmd.Parameters.AddWithValue("@Amount2", .Amount2)
                    cmd.Parameters.AddWithValue("@TaxRate", .TaxRate)
                    cmd.Parameters.AddWithValue("@TaxAmount", .TaxAmount)
                    cmd.Parameters.AddWithValue("@TaxAmount2", .TaxAmount2)
                    cmd.Parameters.AddWithValue("@AddCostAmount", .AddCostAmount)
                    cmd.Parameters.AddWithValue("@ImportTaxAmount", .ImportTaxAmount)
                    cmd.Parameters.AddWithValue("@AddCostAmount2", .AddCostAmount2)
                    cmd.Parameters.AddWithValue("@ImportTaxAmount2", .ImportTaxAmount2)
                    ' An UpdateTime in year 1900 or earlier, such as a never-set DateTime with
                    ' year 1, is sent as Nothing rather than as that date.
                    cmd.Parameters.AddWithValue("@UpdateTime", IIf(.UpdateTime.Year <= 1900, Nothing, .UpdateTime))
                    cmd.Parameters.AddWithValue("@UserID", .UserID)
                    cmd.Parameters.AddWithValue("@Spec", .Spec)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spImportDetail"
            Dim da As New SqlDataAdapter(cmd)
            ' The adapter runs the procedure and adds one table for each result set it returns.
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' The full exception text is shown, and the caller gets a DataSet with no tables.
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
                ' A list item of any other type makes this cast throw, and the call falls to the
                ' Catch.
                For Each obj As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(obj.Param, obj.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000
            cmd.CommandText = "spImportDetail"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Only the message text is shown here, not the stack trace.
            MsgBox(ex.Message)
            Return New DataSet()
        End Try
    End Function
End Class
