Option Explicit On
Imports DataAccessTier
Imports EntityTier

''' <summary>
''' Static entry points for report data. Each method builds a list of named SqlParamValueEntity
''' values, passes it with a report name to ReportDataAccess.GetTableForReport, and returns that
''' DataTable. No argument is checked, trimmed or defaulted here. Nothing, empty strings,
''' reversed date ranges and odd numbers all go through unchanged. Every Catch rethrows, so
''' failures reach the caller and are never turned into an empty table.
''' </summary>
Public Class ReportBus
    Private Shared strAction As String = String.Empty

#Region "Report"
    Public Shared Function TableRpt_CompanyInfo(ByVal ngay_in As DateTime, Optional ByVal tu_ngay As DateTime = Nothing, Optional ByVal den_ngay As DateTime = Nothing) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            ' A new ArrayList is made on each call, so no list is shared between calls or between
            ' methods. Each method owns the list it builds and hands it to GetTableForReport once.
            arrSqlParamValue = New ArrayList()
            ' @Ngay_In is always required and always sent. Only the two range dates can be
            ' left out by the caller.
            arrSqlParamValue.Add(New SqlParamValueEntity("@Ngay_In", ngay_in))
            ' The two range entries are added even when the caller left them out, so the list that
            ' reaches the report has three entries on every call.
            arrSqlParamValue.Add(New SqlParamValueEntity("@Tu_Ngay", tu_ngay))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Den_Ngay", den_ngay))

            ' The report is picked by this string alone. The class keeps no list of valid report
            ' names, so the text must match what GetTableForReport expects, letter for letter.
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_CompanyInfo", arrSqlParamValue)

            ' The caller receives the object GetTableForReport returned. The empty DataTable
            ' created at the top of the method has been replaced by this point, so that initial
            ' table is not what comes back.
            Return dtbResult
        Catch ex As Exception
            ' This rethrow makes the method end in either the report's table or an exception,
            ' and every method in the class does the same.
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' get table for Receipt by cash
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_Receipt(ByVal ID As String) As DataTable
        ' Fetches one voucher selected by the ID string. The ID is sent as given, so a Nothing
        ' or empty ID is not rejected here.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' Seven methods here share the key name @ID: Receipt, ReceiptBank, Payment,
            ' PaymentBank, AddDebitCustomer, AddDebitVendor and IncomeVoucher. Because the name is
            ' the same, the report name on the next call is the only thing that decides which kind
            ' of voucher the ID is looked up as.
            arrSqlParamValue.Add(New SqlParamValueEntity("@ID", ID))

            ' The list sent here has one entry. Swapping this report name for Rpt_ReceiptBank
            ' gives exactly the call TableRpt_ReceiptBank makes, so the two methods can only
            ' diverge through the report text.
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_Receipt", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' get table for Receipt by bank
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_ReceiptBank(ByVal ID As String) As DataTable
        ' Same single @ID argument as TableRpt_Receipt, sent to Rpt_ReceiptBank.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' This list is built on its own, not shared with TableRpt_Receipt's. Renaming @ID in
            ' one method leaves the other unchanged, so both have to be edited if the report
            ' parameter is ever renamed.
            arrSqlParamValue.Add(New SqlParamValueEntity("@ID", ID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_ReceiptBank", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' get table for Payment
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_Payment(ByVal ID As String) As DataTable
        ' One payment voucher by @ID. The bank variant, TableRpt_PaymentBank, takes the same
        ' argument.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@ID", ID))

            ' Rpt_Payment and Rpt_PaymentBank receive identical one-entry lists. Nothing here
            ' checks whether an ID belongs to a cash or a bank payment, so the caller selects the
            ' report by choosing the method.
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_Payment", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_PaymentBank(ByVal ID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@ID", ID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_PaymentBank", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' get table for Import
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_Import(ByVal importID As String) As DataTable
        ' The argument is named @ImportID, not @ID. The voucher methods do not share one
        ' parameter name, so each must match its own report.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@ImportID", importID))

            ' importID reaches Rpt_Import under @ImportID. The string carries no marker of its
            ' voucher kind, so an ID taken from another document type is sent in the same way.
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_Import", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************** Export
    Public Shared Function TableRpt_Export(ByVal exportID As String) As DataTable
        ' Sends only @ExportID, with no @type. TableRpt_ExportCost reaches the same Rpt_Export
        ' and adds @type.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@ExportID", exportID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_Export", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_ExportCost(ByVal exportID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' The value sits in a local here, not in strAction, so this method leaves the
            ' shared field untouched.
            Dim action_type As String = "ExportCost"
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", action_type))
            arrSqlParamValue.Add(New SqlParamValueEntity("@ExportID", exportID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_Export", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_ImExportDirect(ByVal imExportDirectID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@ImExportDirectID", imExportDirectID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_ImExportDirect", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Shared Function TableRpt_AddDebitCustomer(ByVal ID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@ID", ID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_AddDebitCustomer", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Vendor twin of TableRpt_AddDebitCustomer, with an identical list and the report name
    ''' Rpt_AddDebitVendor. The ID is not checked against either party type here.
    ''' </summary>
    Public Shared Function TableRpt_AddDebitVendor(ByVal ID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@ID", ID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_AddDebitVendor", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '*********************************************************************************
    'Order
    Public Shared Function TableRpt_Order(ByVal orderID As String) As DataTable
        ' One order, keyed by @OrderID.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' @OrderID is specific to Rpt_Order. TableRpt_OrderVendor uses @OrderVendorID, so the
            ' two order methods cannot share a list even though each holds a single ID.
            arrSqlParamValue.Add(New SqlParamValueEntity("@OrderID", orderID))
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_Order", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'rptPayableBalance
    Public Shared Function TableRpt_PayableBalance(ByVal year As Integer, ByVal userID As String) As DataTable
        ' Takes a whole year as an Integer rather than a date range, plus @User_ID. No store
        ' argument is sent.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' year is an Integer, so it cannot be Nothing. Passing Nothing from a caller gives 0,
            ' and 0 or a negative number is wrapped as it is. @year is the only key here spelled
            ' in lower case, and it is sent exactly as written.
            arrSqlParamValue.Add(New SqlParamValueEntity("@year", year))
            arrSqlParamValue.Add(New SqlParamValueEntity("@User_ID", userID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_PayableBalance", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'rptReceivableBalance
    Public Shared Function TableRpt_ReceivableBalance(ByVal year As Integer, ByVal userID As String) As DataTable
        ' Same year and @User_ID pair as TableRpt_PayableBalance, sent to
        ' Rpt_ReceivableBalance.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' Same two entries in the same order as TableRpt_PayableBalance. A change to either
            ' key name has to be made in both methods to keep the pair alike.
            arrSqlParamValue.Add(New SqlParamValueEntity("@year", year))
            arrSqlParamValue.Add(New SqlParamValueEntity("@User_ID", userID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_ReceivableBalance", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'SaleReturn
    Public Shared Function TableRpt_SaleReturn(ByVal saleReturnID As String) As DataTable
        ' One sale return, keyed by @SaleReturnID.
        Try
            ' From here down to TableRpt_AdjustInventory, each method has one shape: a fresh list,
            ' one Add with a key name specific to its report, one call to GetTableForReport, and
            ' the result returned. The key names all differ (@SaleReturnID, @ExportVendorID,
            ' @StockTransferID, @QuotationID, @InnerExportID, @OrderVendorID, @AdjustInventoryID),
            ' so a new method of this kind must use the name its own report expects.
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@SaleReturnID", saleReturnID))
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_SaleReturn", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'ExportVendor
    Public Shared Function TableRpt_ExportVendor(ByVal exportVendorID As String) As DataTable
        ' One vendor export, keyed by @ExportVendorID.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' @ExportVendorID is a separate name from the @ExportID used by TableRpt_Export, so
            ' the two export reports cannot be fed the same list.
            arrSqlParamValue.Add(New SqlParamValueEntity("@ExportVendorID", exportVendorID))
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_ExportVendor", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'StockTransfer
    Public Shared Function TableRpt_StockTransfer(ByVal stockTransferID As String) As DataTable
        ' One stock transfer, keyed by @StockTransferID.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' The transfer is identified only by its ID. No source or target store is sent from
            ' here, so anything store-related in the result comes from Rpt_StockTransfer.
            arrSqlParamValue.Add(New SqlParamValueEntity("@StockTransferID", stockTransferID))
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_StockTransfer", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'Quotation
    Public Shared Function TableRpt_Quotation(ByVal quotationID As String) As DataTable
        ' One quotation, keyed by @QuotationID.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' Rpt_Quotation receives quotationID under @QuotationID and nothing else. No date or
            ' customer is added.
            arrSqlParamValue.Add(New SqlParamValueEntity("@QuotationID", quotationID))
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_Quotation", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'InnerExport
    Public Shared Function TableRpt_InnerExport(ByVal innerExportID As String) As DataTable
        ' One inner export, keyed by @InnerExportID.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' @InnerExportID is the only entry. Like the other single-key methods, an empty string
            ' is wrapped and sent rather than stopped here.
            arrSqlParamValue.Add(New SqlParamValueEntity("@InnerExportID", innerExportID))
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InnerExport", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'OrderVendor
    Public Shared Function TableRpt_OrderVendor(ByVal orderVendorID As String) As DataTable
        ' One vendor order, keyed by @OrderVendorID.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' @OrderVendorID is distinct from TableRpt_Order's @OrderID. Passing a customer
            ' order's ID here sends it under the vendor name, and the class does nothing to
            ' prevent it.
            arrSqlParamValue.Add(New SqlParamValueEntity("@OrderVendorID", orderVendorID))
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_OrderVendor", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'AdjustInventory
    Public Shared Function TableRpt_AdjustInventory(ByVal adjustInventoryID As String) As DataTable
        ' One inventory adjustment, keyed by @AdjustInventoryID.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' One adjustment ID under @AdjustInventoryID. This is the last of the single-key
            ' methods with a report-specific key name.
            arrSqlParamValue.Add(New SqlParamValueEntity("@AdjustInventoryID", adjustInventoryID))
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_AdjustInventory", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    '*********************************************************************************
    'IncomeVoucher
    Public Shared Function TableRpt_IncomeVoucher(ByVal ID As String) As DataTable
        ' One income voucher, keyed by the plain @ID.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' Below the order group, this method goes back to the plain @ID key. It matches the
            ' receipt and payment methods rather than its immediate neighbours.
            arrSqlParamValue.Add(New SqlParamValueEntity("@ID", ID))

            dtbResult = ReportDataAccess.GetTableForReport("Rpt_IncomeVoucher", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Passes Nothing instead of a parameter list. The report takes no arguments from this
    ''' layer, so nothing filters the product table here.
    ''' </summary>
    Public Shared Function TableRpt_Product() As DataTable
        ' The only method here that sends no parameter list; each other method builds an ArrayList
        ' first. With Nothing as the list, the call site has no argument names to keep in step
        ' with the report.
        Try
            Dim dtbResult As New DataTable
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_Product", Nothing)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventorySummary_Store_All(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            ' TableRpt_InventoryDetail_Store_All sends the same @type text to
            ' Rpt_InventoryDetail. The summary and detail families reuse each other's texts
            ' one for one.
            strAction = "nhom_theo_cua_hang_het"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' In each inventory method, summary and detail alike, @type is added first and the two
            ' dates next. Only the entries after the dates change from one method to another.
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventorySummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventorySummary_Store_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_chi_mot_cua_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' The store is the fourth and last entry. Nothing or an empty string here is wrapped
            ' just like a store code.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventorySummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventorySummary_Category_All(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_loai_het"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            ' The store entry follows the blank line but is still part of the same list; it goes
            ' out fourth, after the dates.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventorySummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventorySummary_Category_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCategory As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_chi_mot_loai"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' @St_Cat goes in before @St_CH here. TableRpt_SaleDetailBook_Categories instead adds
            ' @St_Cat straight after @type, so list order differs between report families even for
            ' the same key names.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_Cat", strCategory))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventorySummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventorySummary_Product_All(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_san_pham_het"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventorySummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' nhom_theo_tot is sent by this method only, and it goes to Rpt_InventorySummary, not to a
    ''' query-specific report. The method name does not carry the InventorySummary prefix of its
    ''' neighbours, so a search by that prefix misses it.
    ''' </summary>
    Public Shared Function TableRpt_QueryInventory(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_tot"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventorySummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventorySummary_Product_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strProduct As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_chi_mot_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            ' @St_SP and @St_CH follow the dates in the same order as the method's strProduct and
            ' strStore parameters.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventorySummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventorySummary_SummaryStore(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "tat_ca_cac_cua_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventorySummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventoryDetail_Store_All(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            strAction = "nhom_theo_cua_hang_het"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventoryDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same four entries and text as TableRpt_InventorySummary_Store_Some. Only the report name,
    ''' Rpt_InventoryDetail, separates the two calls.
    ''' </summary>
    Public Shared Function TableRpt_InventoryDetail_Store_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_chi_mot_cua_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventoryDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventoryDetail_Category_All(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_loai_het"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventoryDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventoryDetail_Category_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCategory As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_chi_mot_loai"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_Cat", strCategory))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventoryDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Four entries, matching TableRpt_InventorySummary_Product_All. On the detail side,
    ''' TableRpt_InventoryDetail_Product_Code_All has the same shape with a different text.
    ''' </summary>
    Public Shared Function TableRpt_InventoryDetail_Product_All(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_san_pham_het"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventoryDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InventoryDetail_Product_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strProduct As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_chi_mot_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventoryDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' nhom_theo_ma_san_pham_het appears only here, with no summary counterpart. The list shape
    ''' matches TableRpt_InventoryDetail_Product_All, so those two detail calls differ only in that
    ''' text.
    ''' </summary>
    Public Shared Function TableRpt_InventoryDetail_Product_Code_All(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_ma_san_pham_het"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventoryDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' nhom_theo_ma_chi_mot_san_pham is also used only here. The five-entry shape matches
    ''' TableRpt_InventoryDetail_Product_Some, so again the text alone separates the two calls.
    ''' </summary>
    Public Shared Function TableRpt_InventoryDetail_Product_Code_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strProduct As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_ma_chi_mot_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("Rpt_InventoryDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#Region "IV. BussinessTier railing - rptPayableDetailBook"
    Public Shared Function TableRpt_PayableDetailBook_All(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal userID As String, ByVal storeID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@User_ID", userID))
            ' @Store_ID is added last, after @User_ID. TableRpt_PayableSummaryBook adds these two
            ' the other way round.
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            dtbResult = ReportDataAccess.GetTableForReport("rptPayableDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_PayableDetailBook_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strObject As String, ByVal userID As String, ByVal storeID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strObject))
            arrSqlParamValue.Add(New SqlParamValueEntity("@User_ID", userID))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            dtbResult = ReportDataAccess.GetTableForReport("rptPayableDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "V. BussinessTier railing - ReceivableDetailBook"
    ''' <summary>
    ''' Same four entries as TableRpt_PayableDetailBook_All, sent to rptReceivableDetailBook. The
    ''' payable and receivable books share every key name, so only the report name tells them apart.
    ''' </summary>
    Public Shared Function TableRpt_ReceivableDetailBook_All(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal userID As String, ByVal storeID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@User_ID", userID))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            dtbResult = ReportDataAccess.GetTableForReport("rptReceivableDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_ReceivableDetailBook_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strObject As String, ByVal userID As String, ByVal storeID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strObject))
            arrSqlParamValue.Add(New SqlParamValueEntity("@User_ID", userID))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            dtbResult = ReportDataAccess.GetTableForReport("rptReceivableDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "VI.  BussinessTier railing - rptPayableSummaryBook"
    Public Shared Function TableRpt_PayableSummaryBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal userID As String, ByVal storeID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))
            arrSqlParamValue.Add(New SqlParamValueEntity("@User_ID", userID))

            dtbResult = ReportDataAccess.GetTableForReport("rptPayableSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "VII. BussinessTier railing - rptReceivableSummaryBook"
    Public Shared Function TableRpt_ReceivableSummaryBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal Action As String, ByVal userID As String, ByVal storeID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", Action))
            arrSqlParamValue.Add(New SqlParamValueEntity("@User_ID", userID))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            dtbResult = ReportDataAccess.GetTableForReport("rptReceivableSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XII. BussinessTier railing - rptJournalBook"
    ''' <summary>
    ''' Thủ quỹ ghi theo ngày
    ''' </summary>
    ''' <param name="fromDate"></param>
    ''' <param name="toDate"></param>
    ''' <param name="strStore"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_JournalBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        ' Takes a store filter as @St_CH and no @type.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' The store goes out as @St_CH here, while the income statement and cash book methods
            ' send a store as @Store_ID. The key name follows the report, not the kind of value.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            dtbResult = ReportDataAccess.GetTableForReport("rptJournalBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same three arguments as TableRpt_JournalBook, sent to rptJournalBook2. The report name
    ''' is the only difference.
    ''' </summary>
    Public Shared Function TableRpt_JournalBook2(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            dtbResult = ReportDataAccess.GetTableForReport("rptJournalBook2", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXII. BussinessTier railing - rptProfitLossBook"
    Public Shared Function TableRpt_IncomeStatement(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal storeID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            dtbResult = ReportDataAccess.GetTableForReport("rptIncomeStatement", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same arguments as TableRpt_IncomeStatement, sent to rptIncomeStatement_Date.
    ''' </summary>
    Public Shared Function TableRpt_IncomeStatement_Date(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal storeID As String) As DataTable

        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            dtbResult = ReportDataAccess.GetTableForReport("rptIncomeStatement_Date", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIII...BussinessTier Railng- ReportOldDebit"

    Public Shared Function TableRpt_OldDebt(ByVal toDate As DateTime, ByVal strObject As String, ByVal objectType As Integer) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strObject))
            ' @object_type is added last. As an Integer it cannot be Nothing, so omitting a real
            ' value from a caller sends 0.
            arrSqlParamValue.Add(New SqlParamValueEntity("@object_type", objectType))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptOldDebt", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try


    End Function

    ''' <summary>
    ''' bao cao nhac nho nhap hang
    ''' </summary>
    ''' <param name="fromDate"></param>
    ''' <param name="toDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_RemindImport(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        ' Takes a date range only, with no store, product or vendor filter.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList
            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' The list has two entries only. TableRpt_RemindImport_View builds the same pair and
            ' changes only the report name.
            dtbResult = ReportDataAccess.GetTableForReport("rptRemindImport", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' bao cao nhac nho nhap hang, form viewbill
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_RemindImport_View(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        ' Same two dates as TableRpt_RemindImport, sent to rptRemindImport_View.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList
            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            dtbResult = ReportDataAccess.GetTableForReport("rptRemindImport_View", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' bao cao san pham ban cham
    ''' </summary>
    ''' <param name="toDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_ProductSaleSlow(ByVal QuantityDay As Integer, ByVal toDate As DateTime) As DataTable
        ' No start date is sent. QuantityDay and toDate are the only inputs, and neither is
        ' range-checked here, so a zero or negative day count reaches the report as given.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList
            arrSqlParamValue = New ArrayList()
            ' @QuantityDay is added before @To_Date. As an Integer it cannot be Nothing, so a
            ' caller passing Nothing sends 0.
            arrSqlParamValue.Add(New SqlParamValueEntity("@QuantityDay", QuantityDay))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            dtbResult = ReportDataAccess.GetTableForReport("rptProductSaleSlow", arrSqlParamValue)
            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region


#Region "XXV. ReportBus- rptReceivableCustomerRetailBook"
    Public Shared Function TableRpt_ReceivableCustomerRetailBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal action As String, ByVal storeID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", action))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            dtbResult = ReportDataAccess.GetTableForReport("rptReceivableCustomerRetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXVIII. BussinessTier railing - SaleSummaryBook"
    Public Shared Function TableRpt_SaleSummaryBook_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' The store is the fourth entry, named @St_CH. The import books send a store as
            ' @Store_ID instead.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InnerSaleSummaryBook_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            strAction = "nhom_theo_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sends nhom_theo_khach_hang_san_pham with the store to rptSaleSummaryBook.
    ''' TableRpt_SaleSummaryBook2 sends the identical list to rptSaleSummaryBook2.
    ''' </summary>
    Public Shared Function TableRpt_SaleSummaryBook_Customer_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' A copy of TableRpt_SaleSummaryBook_Customer_Product's list with a different report name.
    ''' Changing one method does not change the other.
    ''' </summary>
    Public Shared Function TableRpt_SaleSummaryBook2(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleSummaryBook2", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleSummaryBook_Customer(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_InnerSaleSummaryBook_Customer(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            strAction = "nhom_theo_khach_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleSummaryBook_Employee(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_nhan_vien"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sends three entries with employee grouping. The inner summary has no employee filter either.
    ''' </summary>
    Public Shared Function TableRpt_InnerSaleSummaryBook_Employee(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            strAction = "nhom_theo_nhan_vien"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Shared Function TableRpt_SaleSummaryBook_Store(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "tat_ca_cac_cua_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleSummaryBook_Categories(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_loai"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleSummaryBook", arrSqlParamValue)

            Return dtbResult

        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIX. ReportBus- rptSaleDetailBook ---------------------------------------------"

    ''' <summary>
    ''' Same four entries and text as TableRpt_SaleSummaryBook_Product, sent to rptSaleDetailBook
    ''' instead.
    ''' </summary>
    Public Shared Function TableRpt_SaleDetailBook_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleDetailBook_Product_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strProduct As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_san_pham"
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleDetailBook_Customer(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleDetailBook_Customer_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCustomer As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strCustomer))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sends nhom_theo_khach_hang_san_pham with only the store filter. No customer or product
    ''' filter is sent from this method.
    ''' </summary>
    Public Shared Function TableRpt_SaleDetailBook_Customer_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleDetailBook_Customer_Product_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCustomer As String, ByVal strProduct As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strCustomer))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sits among the sale detail methods but calls rptInnerSaleSummaryBook with the three-entry
    ''' inner list. It is the fourth InnerSaleSummaryBook method, not a detail one.
    ''' </summary>
    Public Shared Function TableRpt_InnerSaleSummaryBook_Customer_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            strAction = "nhom_theo_khach_hang_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleDetailBook_Employee(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_nhan_vien"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleDetailBook_Employee_Some(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strEmployee As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_nhan_vien"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NV", strEmployee))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleDetailBook_All(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "tra_cac_chung_tu_goc_phat_sinh"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sends tat_ca_cac_cua_hang to rptSaleDetailBook, the same text TableRpt_SaleSummaryBook_Store
    ''' sends to the summary book.
    ''' </summary>
    Public Shared Function TableRpt_SaleDetailBook_Store(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String) As DataTable
        Try
            strAction = "tat_ca_cac_cua_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_SaleDetailBook_Categories(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCategories As String, ByVal strStore As String) As DataTable
        Try
            strAction = "nhom_theo_loai"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_Cat", strCategories))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptSaleDetailBook", arrSqlParamValue)

            Return dtbResult

        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region
#Region "XXX. BussinessTier railing -Test Lookup Sale"
    ''' <summary>
    ''' The amounts are Doubles sent as given. Nothing checks that fromAmount is at most
    ''' toAmount, or that fromDate is before toDate.
    ''' </summary>
    Public Shared Function TableRpt_LookupSale(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal fromAmount As Double, ByVal toAmount As Double) As DataTable
        Try
            ' Assigning the empty string here, rather than skipping the assignment, means
            ' @type is always sent. It also keeps @type from carrying whatever text an earlier
            ' call left in the shared strAction.
            strAction = ""
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList
            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' The amounts are Doubles, so fractions pass through as they are; this layer does no
            ' rounding. @From_Amount is added before @To_Amount, in the same order as the dates.
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Amount", fromAmount))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Amount", toAmount))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptLookupSale", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXV. BussinessTier railing - CashBook"
    ''' <summary>
    ''' The method name and the report name differ: this calls rptTreasurerBook. A search by
    ''' report name will not find the method name.
    ''' </summary>
    Public Shared Function TableRpt_CashBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal storeID As String) As DataTable
        Try
            ' Reset for the same reason as in TableRpt_LookupSale. Without this line, @type
            ' would send the value the previous caller left in strAction.
            strAction = ""

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' @Store_ID is the last of four entries. The report name rptTreasurerBook is used by
            ' this method only.
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", storeID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptTreasurerBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_CashInBank(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strObjectID As String) As DataTable
        Try
            ' Reset before the Add so @type never repeats the previous call's text.
            strAction = ""

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' The object filter is the fourth entry, after the empty @type and the dates.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_ThuKho", strObjectID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptBankBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIX-1. BussinessTier railing TableRpt_InnerSaleDetailBook_All "
    Public Shared Function TableRpt_InnerSaleDetailBook_All(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            strAction = "tra_cac_chung_tu_goc_phat_sinh"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIX-2. BussinessTier railing TableRpt_InnerSaleDetailBook_Employee "
    Public Shared Function TableRpt_InnerSaleDetailBook_Employee(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strEmployee As String) As DataTable
        Try
            strAction = "nhom_theo_nhan_vien"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NV", strEmployee))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIX-2. BussinessTier railing TableRpt_InnerSaleDetailBook_Employee "
    ''' <summary>
    ''' Identical list to TableRpt_InnerSaleDetailBook_Employee except for the text
    ''' nhom_theo_nhan_vien2. Both methods sit under the same region title, so they can only be told
    ''' apart by name.
    ''' </summary>
    Public Shared Function TableRpt_InnerSaleDetailBook_Employee2(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strEmployee As String) As DataTable
        Try
            strAction = "nhom_theo_nhan_vien2"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NV", strEmployee))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIX-3. BussinessTier railing TableRpt_InnerSaleDetailBook_Customer_Product"
    Public Shared Function TableRpt_InnerSaleDetailBook_Customer_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCustomer As String, ByVal strProduct As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strCustomer))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIX-4.  BussinessTier railing TableRpt_InnerSaleDetailBook_Customer "
    Public Shared Function TableRpt_InnerSaleDetailBook_Customer(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCustomer As String) As DataTable
        Try
            strAction = "nhom_theo_khach_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strCustomer))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIX-4. BussinessTier railing TableRpt_InnerSaleDetailBook_Customer2 "
    ''' <summary>
    ''' Dung cho form orderEx
    ''' </summary>
    ''' <param name="fromDate"></param>
    ''' <param name="toDate"></param>
    ''' <param name="strCustomer"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_InnerSaleDetailBook_Customer2(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCustomer As String) As DataTable
        ' Same arguments as TableRpt_InnerSaleDetailBook_Customer, told apart only by the "_2"
        ' @type text.
        Try
            strAction = "nhom_theo_khach_hang_2"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            ' @St_KH takes the same position as in TableRpt_InnerSaleDetailBook_Customer, so that
            ' method's list and this one match apart from @type.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strCustomer))

            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXIX-5. BussinessTier railing TableRpt_InnerSaleDetailBook_Product "
    Public Shared Function TableRpt_InnerSaleDetailBook_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strProduct As String) As DataTable
        Try
            strAction = "nhom_theo_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptInnerSaleDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "XXX. BussinessTier railing - ImportDetailBook"
    Public Shared Function TableRpt_ImportDetailBook_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strProduct As String, ByVal strStoreID As String) As DataTable
        Try
            strAction = "nhom_theo_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            ' @Store_ID comes last, after @St_SP, following the method's strProduct then
            ' strStoreID order.
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_ImportDetailBook_Categories(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCategories As String, ByVal strStoreID As String) As DataTable
        Try
            strAction = "nhom_theo_loai"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_Cat", strCategories))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_ImportDetailBook_Vendor(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strVendor As String, ByVal strStoreID As String) As DataTable
        Try
            strAction = "nhom_theo_nha_cung_cap"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NCC", strVendor))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The text nhom_theo_Vendor_san_pham contains a capital V, and it is sent exactly as spelled.
    ''' The import summary Vendor_Product method uses the same spelling.
    ''' </summary>
    Public Shared Function TableRpt_ImportDetailBook_Vendor_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strVendor As String, ByVal strProduct As String, ByVal strStoreID As String) As DataTable
        Try
            strAction = "nhom_theo_Vendor_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' @St_NCC precedes @St_SP, matching the strVendor then strProduct parameter order.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NCC", strVendor))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_ImportDetailBook_Store(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStoreID As String) As DataTable
        Try
            strAction = "tat_ca_cac_cua_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))
            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXXI. BussinessTier railing - ImportSummaryBook"
    ''' <summary>
    ''' Summary counterpart of TableRpt_ImportDetailBook_Product, with the same five entries in the
    ''' same order, sent to rptImportSummaryBook.
    ''' </summary>
    Public Shared Function TableRpt_ImportSummaryBook_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strProduct As String, ByVal strStoreID As String) As DataTable
        Try
            strAction = "nhom_theo_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Summary counterpart of TableRpt_ImportDetailBook_Categories, with the same arguments.
    ''' </summary>
    Public Shared Function TableRpt_ImportSummaryBook_Categories(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strCategories As String, ByVal strStoreID As String) As DataTable
        Try
            strAction = "nhom_theo_loai"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_Cat", strCategories))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Summary counterpart of TableRpt_ImportDetailBook_Vendor, with the same arguments.
    ''' </summary>
    Public Shared Function TableRpt_ImportSummaryBook_Vendor(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strVendor As String, ByVal strStoreID As String) As DataTable
        Try
            strAction = "nhom_theo_nha_cung_cap"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NCC", strVendor))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same list and capitalised text as TableRpt_ImportDetailBook_Vendor_Product. Only the report
    ''' name differs.
    ''' </summary>
    Public Shared Function TableRpt_ImportSummaryBook_Vendor_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strVendor As String, ByVal strProduct As String, ByVal strStoreID As String) As DataTable
        Try
            strAction = "nhom_theo_Vendor_san_pham"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NCC", strVendor))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same four entries as TableRpt_ImportDetailBook_Store, sent to rptImportSummaryBook.
    ''' </summary>
    Public Shared Function TableRpt_ImportSummaryBook_Store(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStoreID As String) As DataTable
        Try
            strAction = "tat_ca_cac_cua_hang"

            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptImportSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XXXI. BussinessTier railing - rptExpenseDetailBook"
    Public Shared Function TableRpt_ApportionCostDetailBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strProduct As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptApportionCostDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_ApportionCostDetailBook_Product(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStore As String, ByVal strProduct As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CH", strStore))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_SP", strProduct))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptApportionCostDetailBook_Product", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region
#Region "XXIII. BussinessTier railing - rptApportionCostSummaryBook"
    ''' <summary>
    ''' Sends a date range only.
    ''' </summary>
    Public Shared Function TableRpt_ApportionCostSummaryBook(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            dtbResult = ReportDataAccess.GetTableForReport("rptApportionCostSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region
#Region "XI. BussinessTier railing - rptExpenseDetailBook"
    ''' <summary>
    ''' Takes strExpense first, while TableRpt_ExpenseSummaryBook takes it third, after the
    ''' dates. Positional calls must follow each method's own order.
    ''' </summary>
    Public Shared Function TableRpt_ExpenseDetail(ByVal strExpense As String, ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strStoreID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' @St_CPC is the first entry, matching this method's parameter order.
            ' TableRpt_ExpenseSummaryBook adds the same key third.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CPC", strExpense))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptExpenseDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same four values as TableRpt_ExpenseDetail, in a different parameter order, sent to
    ''' rptExpenseSummaryBook.
    ''' </summary>
    Public Shared Function TableRpt_ExpenseSummaryBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strExpense As String, ByVal strStoreID As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' Here @St_CPC follows the dates. The key name and value are the same as in
            ' TableRpt_ExpenseDetail; only the position differs.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_CPC", strExpense))
            arrSqlParamValue.Add(New SqlParamValueEntity("@Store_ID", strStoreID))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptExpenseSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XIII. BussinessTier railing - rptAdvanceDetailBook"
    Public Shared Function TableRpt_AdvanceDetailBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strEmployee As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NV", strEmployee))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptAdvanceDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' bao cao tam ung v2
    ''' </summary>
    ''' <param name="fromDate"></param>
    ''' <param name="toDate"></param>
    ''' <param name="strEmployee"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_AdvanceSummaryBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strEmployee As String) As DataTable
        ' Same three arguments as TableRpt_AdvanceDetailBook, sent to rptAdvanceSummaryBook.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NV", strEmployee))

            dtbResult = ReportDataAccess.GetTableForReport("rptAdvanceSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region
#Region "XIV. BussinessTier railing - rptIncomeVoucherSummary"
    ''' <summary>
    ''' Sends a date range only, with no store or customer filter.
    ''' </summary>
    Public Shared Function TableRpt_IncomeVoucherSummary(ByVal fromDate As DateTime, ByVal toDate As DateTime) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptIncomeVoucherSummary", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region
#Region "XVI. BussinessTier railing - rptIncomeVoucherDetail_Customer"
    Public Shared Function TableRpt_IncomeVoucherDetail_Customer(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strObject As String) As DataTable
        Try
            ' Shares rptIncomeVoucherDetail with TableRpt_IncomeVoucherDetail_Income. The two
            ' differ in @type text and in the filter key, @St_KH here and @St_Inc there.
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' Assigned after the list is created but before the Add that reads it. Only that
            ' order matters.
            strAction = "nhom_theo_khach_hang"
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' strObject goes out as @St_KH, the last entry, after the dates.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_KH", strObject))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptIncomeVoucherDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function TableRpt_IncomeVoucherDetail_Income(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strIncome As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            ' As in the customer variant, the field is set after the list exists but before the
            ' Add that reads it.
            strAction = "nhom_theo_doanh_thu_khac"
            arrSqlParamValue.Add(New SqlParamValueEntity("@type", strAction))
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_Inc", strIncome))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptIncomeVoucherDetail", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XVII. BussinessTier Railing -  rptContractorPaidDetailBook"
    Public Shared Function TableRpt_ContractorPaidDetailBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strContractor As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' strContractor is the third and last entry. Nothing or an empty string is wrapped
            ' just like a contractor code.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NVBH", strContractor))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptContractorPaidDetailBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' bao cao tra tien theo nguoi giao hang v2
    ''' </summary>
    ''' <param name="fromDate"></param>
    ''' <param name="toDate"></param>
    ''' <param name="strContractor"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function TableRpt_ContractorPaidSummaryBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strContractor As String) As DataTable
        ' Same three arguments as TableRpt_ContractorPaidDetailBook, sent to
        ' rptContractorPaidSummaryBook.
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NVBH", strContractor))

            dtbResult = ReportDataAccess.GetTableForReport("rptContractorPaidSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "XVIII. BussinessTier railing - rptSaleSummaryBook by Contractor"
    ''' <summary>
    ''' Same three entries as the two contractor paid books but sent to
    ''' rptContractorSaleSummaryBook. It sits in its own region, separate from the other sale
    ''' summary methods.
    ''' </summary>
    Public Shared Function TableRpt_ContractorSaleSummaryBook(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal strContractor As String) As DataTable
        Try
            Dim dtbResult As New DataTable
            Dim arrSqlParamValue As ArrayList

            arrSqlParamValue = New ArrayList()
            arrSqlParamValue.Add(New SqlParamValueEntity("@From_Date", fromDate))
            arrSqlParamValue.Add(New SqlParamValueEntity("@To_Date", toDate))
            ' @St_NVBH closes the list, in the same position as in both contractor paid methods.
            arrSqlParamValue.Add(New SqlParamValueEntity("@St_NVBH", strContractor))

            '***** Get data *****
            dtbResult = ReportDataAccess.GetTableForReport("rptContractorSaleSummaryBook", arrSqlParamValue)

            Return dtbResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#End Region

End Class
