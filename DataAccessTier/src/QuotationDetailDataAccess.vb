' Runs the spQuoteDetail stored procedure for quotation line items and returns its result sets as
' a DataSet. GetAction sends all fields of a QuotationDetailEntity: the line's quotation and
' product IDs plus its quantities, prices and tax. GetActionByAr sends only the pairs the caller
' lists. Both always send @Action and allow 1000 seconds. Either one reports any exception in a
' message box before returning an empty DataSet.
Imports System.Data.SqlClient
Imports DataAccessTier.BaseData
Imports EntityTier

Public Class QuotationDetailDataAccess
    Inherits BaseData
    Public Shared Function GetAction(ByVal Action As String, Optional ByVal obj As QuotationDetailEntity = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If obj IsNot Nothing Then
                With obj
                    ' Amount, TaxAmount and AmountNoneVAT are passed exactly as the entity holds
                    ' them. Nothing here derives them from Quantity, UnitPrice or TaxRate, so
                    ' whatever the caller computed is what the procedure receives.
                    cmd.Parameters.AddWithValue("@ID", .ID)
                    cmd.Parameters.AddWithValue("@QuotationID", .QuotationID)
                    cmd.Parameters.AddWithValue("@ProductID", .ProductID)
                    cmd.Parameters.AddWithValue("@Description", .Description)
                    cmd.Parameters.AddWithValue("@UnitID", .UnitID)
                    cmd.Parameters.AddWithValue("@ProfitRate", .ProfitRate)
                    cmd.Parameters.AddWithValue("@Quantity", .Quantity)
                    cmd.Parameters.AddWithValue("@UnitPrice", .UnitPrice)
                    cmd.Parameters.AddWithValue("@Amount", .Amount)
                    cmd.Parameters.AddWithValue("@TaxRate", .TaxRate)
                    cmd.Parameters.AddWithValue("@TaxAmount", .TaxAmount)
                    cmd.Parameters.AddWithValue("@ImportPrice", .ImportPrice)
                    cmd.Parameters.AddWithValue("@Note", .Note)
                    cmd.Parameters.AddWithValue("@UnitPriceNoneVAT", .UnitPriceNoneVAT)
                    cmd.Parameters.AddWithValue("@AmountNoneVAT", .AmountNoneVAT)
                    cmd.Parameters.AddWithValue("@UnitID2", .UnitID2)
                    cmd.Parameters.AddWithValue("@QuantityRate", .QuantityRate)
                    cmd.Parameters.AddWithValue("@Quantity2", .Quantity2)
                End With
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000 ' time out
            cmd.CommandText = "spQuoteDetail"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            ' Unlike GetActionByAr, this shows the full exception text with stack trace rather
            ' than only the message.
            MsgBox(ex.ToString)
            Return New DataSet

        End Try
    End Function
    Public Shared Function GetActionByAr(ByVal Action As String, Optional ByVal arrSql As ArrayList = Nothing) As DataSet
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            cmd.Connection = OpenConnection()
            cmd.Parameters.AddWithValue("@Action", Action)
            If arrSql IsNot Nothing Then
                ' Each list element is cast to SqlParamValueEntity as the loop reads it. A wrong
                ' element type throws, and the Catch below turns that into a message box and an
                ' empty DataSet.
                For Each p As SqlParamValueEntity In arrSql
                    cmd.Parameters.AddWithValue(p.Param, p.Value)
                Next
            End If
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 1000 ' time out
            cmd.CommandText = "spQuoteDetail"
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet

        End Try
    End Function
End Class
