' Lets the user pick a month, a year and any number of voucher types, then asks the business tier
' to renumber the vouchers of each ticked type for that period and the current store. On load, the
' form fills the month and year combos, defaulting to the working date, and binds a grid whose ID
' column holds the voucher-type keys. Accept walks the ticked grid rows and hands each key to
' SortVoucherNumber, which maps it to one business-tier call. The grid rows and the Case labels
' read their keys from the same fields.
Imports SMmodule.SMmodule
Imports EntityTier
Public Class frmSortVoucherNumber
    Private mItemID As String
    ''' <summary>
    ''' Field initializers run when the form is constructed, so these defaults reflect mDateWorking
    ''' at that moment, not at load time.
    ''' </summary>
    Private mCurrentMonth As Integer = mDateWorking.Month
    Private mCurrentYear As Integer = mDateWorking.Year
    
    ''' <summary>
    ''' These strings are both the ID values stored in the grid rows and the Case labels in
    ''' SortVoucherNumber, which is why a row's ID reaches the right call. If two of them held equal
    ''' text, Select Case would run only the first matching branch.
    ''' </summary>
    Private strReceipt As String = IDS_SReceipt
    Private strReceiptBank As String = IDS_SReceiptBank
    Private strPayment As String = IDS_SPayment
    Private strPaymentBank As String = IDS_SPaymentBank
    Private strImport As String = IDS_SImport
    Private strExport As String = IDS_SExport
    Private strExchange As String = IDS_SExportExchange
    Private strOrder As String = IDS_SOrder
    Private strOrderVendor As String = IDS_SOrderVendor
    Private strStockTransfer As String = IDS_SStockTransfer
    Private strInnerExport As String = IDS_SInnerExport
    Private strSaleReturn As String = IDS_SSaleReturn
    Private strExportVendor As String = IDS_SExportVendor
    Private strIncomeVoucher As String = IDS_SIncome
    Private strAddDebitVendor As String = IDS_SAddDebitVendor
    Private strAddDebitCustomer As String = IDS_SAddDebitCustomer
    Private strAdjustInventory As String = IDS_SAdjustInventory

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' The parameterless constructor leaves mItemID as Nothing, and that is what mSetRightForm then
    ''' receives on load.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        mItemID = _itemID
    End Sub

    ''' <summary>
    ''' Each Load routine catches its own exceptions, so a failure in one still lets the others run.
    ''' Only a failure in mSetRightForm or mFillTitleControl skips all three lists.
    ''' </summary>
    Private Sub frmSortVoucherNumber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mSetRightForm(Me, mItemID)
            mFillTitleControl(Me, mStrLang)
            LoadMonth()
            LoadYear()
            LoadVoucherType()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub LoadMonth()
        Try
            Dim intMonth As Integer = 1
            Dim strMonth As String = String.Empty
            Dim arrMonth As New ArrayList
            Dim objMonth As ObjectForComboBox
            For intMonth = 1 To 12
                ' Pads the month to two digits. For 3, "003" gives "03"; for 12, "0012" gives
                ' "12".
                strMonth = Strings.Right("00" & intMonth.ToString, 2)
                ' The first argument is the unpadded month number and the other two are the padded
                ' text. The default below is likewise set with the unpadded
                ' mCurrentMonth.ToString, for example "3".
                objMonth = New ObjectForComboBox(intMonth, strMonth.ToString, strMonth.ToString)
                arrMonth.Add(objMonth)
            Next
            mLoadComboBox(cboMonth, arrMonth, NAME_ID, NAME_CODE, NAME_ID)
            cboMonth.SelectedValue = mCurrentMonth.ToString
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub LoadYear()
        Try
            Dim intYear As Integer = 2009
            Dim arrYear As New ArrayList
            Dim objYear As ObjectForComboBox
            ' The range is inclusive at both ends. If mIntStartYearReport is greater than
            ' mIntEndYearReport, the loop body never runs and the combo gets no items.
            For intYear = mIntStartYearReport To mIntEndYearReport
                objYear = New ObjectForComboBox(intYear.ToString, intYear.ToString, intYear.ToString)
                arrYear.Add(objYear)
            Next
            mLoadComboBox(cboYear, arrYear, NAME_ID, NAME_CODE, NAME_ID)
            ' If the working year lies outside the report range, no item in the list matches this
            ' value.
            cboYear.SelectedValue = mCurrentYear.ToString
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an in-memory table with one row per supported voucher type. ID holds the key that
    ''' SortVoucherNumber switches on, and Description holds the display text. Rows are shown in the
    ''' order added here, which is also the order in which Accept processes ticked types.
    ''' </summary>
    Private Sub LoadVoucherType()
        Try
            Dim dt As New DataTable
            Dim col1 As New DataColumn("ID", GetType(System.String))
            Dim col2 As New DataColumn("Description", GetType(System.String))

            dt.Columns.Add(col1)
            dt.Columns.Add(col2)

            Dim r As DataRow

            r = dt.NewRow
            r("ID") = strReceipt
            r("Description") = IDS_SReceipt
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strReceiptBank
            r("Description") = IDS_SReceiptBank
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strPayment
            r("Description") = IDS_SPayment
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strPaymentBank
            r("Description") = IDS_SPaymentBank
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strImport
            r("Description") = IDS_SImport
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strExport
            r("Description") = IDS_SExport
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strExchange
            r("Description") = IDS_SExportExchange
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strOrder
            ' The display text here comes from IDS_SOrderCustomer while the key is strOrder, so
            ' the shown text and the key differ for this row.
            r("Description") = IDS_SOrderCustomer
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strOrderVendor
            r("Description") = IDS_SOrderVendor
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strSaleReturn
            r("Description") = IDS_SSaleReturn
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strExportVendor
            r("Description") = IDS_SExportVendor
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strStockTransfer
            r("Description") = IDS_SStockTransfer
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strInnerExport
            r("Description") = IDS_SInnerExport
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strIncomeVoucher
            r("Description") = IDS_SIncome
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strAddDebitVendor
            r("Description") = IDS_SAddDebitVendor
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strAddDebitCustomer
            r("Description") = IDS_SAddDebitCustomer
            dt.Rows.Add(r)

            r = dt.NewRow
            r("ID") = strAdjustInventory
            r("Description") = IDS_SAdjustInventory
            dt.Rows.Add(r)

            ' The grid keeps only its designed columns; Accept later reads the key from colID and
            ' the tick from colSelect.
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = dt

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            ' mFrmWaiting lives outside this form. It is created once, then reused and only hidden
            ' afterwards.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the sorting, which runs on the UI thread and
            ' blocks it until every ticked type is done.
            Application.DoEvents()
            Dim strVoucherType As String = String.Empty
            ' Month and year are read once, so every ticked voucher type is renumbered for the
            ' same period.
            Dim monthD As Integer = CInt(cboMonth.SelectedValue)
            Dim yearD As Integer = CInt(cboYear.SelectedValue)
            ' An exception from any business call ends the loop, leaves later ticked types
            ' unsorted and skips the success message.
            For Each drd As DataGridViewRow In dgDetail.Rows
                If drd.Cells(colSelect.Name).Value = True Then
                    strVoucherType = CStr(drd.Cells(colID.Name).Value)
                    SortVoucherNumber(strVoucherType, monthD, yearD, mStoreID)
                End If
            Next
            mShowMessage(IDS_SuccessAccept, String.Empty, IDS_SMessageBoxTitle1, String.Empty)
            Application.DoEvents()
        Catch ex As Exception
            mShowException(ex)
        Finally
            ' Finally runs on success and on failure, so the waiting form is hidden either way.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A key that matches no Case does nothing. The exchange key goes to SortExport2 rather than
    ''' SortExport.
    ''' </summary>
    Private Sub SortVoucherNumber(ByVal strVoucherType As String, ByVal monthD As Integer, ByVal yearD As Integer, ByVal storeID As String)
        Select Case strVoucherType
            Case strReceipt
                BussinessTier.SortVoucherNumberBus.SortReceipt(monthD, yearD, storeID)
            Case strReceiptBank
                BussinessTier.SortVoucherNumberBus.SortReceiptBank(monthD, yearD, storeID)
            Case strPayment
                BussinessTier.SortVoucherNumberBus.SortPayment(monthD, yearD, storeID)
            Case strPaymentBank
                BussinessTier.SortVoucherNumberBus.SortPaymentBank(monthD, yearD, storeID)
            Case strImport
                BussinessTier.SortVoucherNumberBus.SortImport(monthD, yearD, storeID)
            Case strExport
                BussinessTier.SortVoucherNumberBus.SortExport(monthD, yearD, storeID)
            Case strExchange
                BussinessTier.SortVoucherNumberBus.SortExport2(monthD, yearD, storeID)
            Case strIncomeVoucher
                BussinessTier.SortVoucherNumberBus.SortIncomeVoucher(monthD, yearD, storeID)
            Case strOrder
                BussinessTier.SortVoucherNumberBus.SortOrder(monthD, yearD, storeID)
            Case strOrderVendor
                BussinessTier.SortVoucherNumberBus.SortOrderVendor(monthD, yearD, storeID)
            Case strAddDebitCustomer
                BussinessTier.SortVoucherNumberBus.SortAddDebitCustomer(monthD, yearD, storeID)
            Case strAddDebitVendor
                BussinessTier.SortVoucherNumberBus.SortAddDebitVendor(monthD, yearD, storeID)
            Case strSaleReturn
                BussinessTier.SortVoucherNumberBus.SortSaleReturn(monthD, yearD, storeID)
            Case strExportVendor
                BussinessTier.SortVoucherNumberBus.SortExportVendor(monthD, yearD, storeID)
            Case strStockTransfer '--chuyen kho
                BussinessTier.SortVoucherNumberBus.SortStockTransfer(monthD, yearD, storeID)
            Case strInnerExport '-- xuat noi bo
                BussinessTier.SortVoucherNumberBus.SortInnerExport(monthD, yearD, storeID)
            Case strAdjustInventory
                BussinessTier.SortVoucherNumberBus.SortAdjustInventory(monthD, yearD, storeID)
        End Select
    End Sub
End Class
