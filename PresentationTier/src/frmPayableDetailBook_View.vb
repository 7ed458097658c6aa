' Shows a payable detail ledger built from a report DataTable that the caller passes to the
' constructor, and lets the user drill into the source vouchers. On load the whole table is bound
' to the grid, and the object combo is filled from rows with a fixed debit account. Picking an
' object runs ClearControl, which copies that code's rows into mDtb, sums the history amounts and
' fills the balance labels. btnSearch filters mDtb into mDtbCut by the chosen search type. Reload
' re-queries through ReportBus and re-runs the object selection; Print sends the full master table
' to a Crystal report.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Public Class frmPayableDetailBook_View
    ''' <summary>
    ''' Cleared to an empty string when the form is closed with the exit button; nothing here sets
    ''' it to a value.
    ''' </summary>
    Public retID As String = String.Empty
    ''' <summary>
    ''' Full report table, set by the constructor or replaced by LoadMaster. The per-object and
    ''' search tables are cloned from its schema.
    ''' </summary>
    Private mDtbMaster As DataTable
    ''' <summary>
    ''' Rows of mDtbMaster for the object chosen in cboObject, sorted by sign date. Every search
    ''' starts from this table.
    ''' </summary>
    Private mDtb As New DataTable
    ''' <summary>
    ''' Search result, rebuilt from mDtb on each search, so searches never narrow a previous result.
    ''' </summary>
    Private mDtbCut As New DataTable
    ''' <summary>
    ''' The grid's original selection color, saved on load so dgResult_CurrentCellChanged can
    ''' restore it.
    ''' </summary>
    Private mBackColorResult As Color
    ''' <summary>
    ''' Search-type codes used as combo values and Select Case labels. strType_Export_1 holds the
    ''' same constant as strType_Export.
    ''' </summary>
    Private strType_Export As String = gc_AC_Export_01
    Private strType_Receipt As String = gc_AC_Receipt_11
    Private strType_Import As String = gc_AC_Import_02
    Private strType_Payment As String = gc_AC_Payment_12
    Private strType_AddDebit As String = gc_GD_AddDebit_13
    Private strType_Export_1 As String = gc_AC_Export_01
    Private strType_ExportVendor As String = gc_AC_ExportVendor_03
    ''' <summary>
    ''' Stays False while cboSearch is being filled, so cboSearch_SelectedIndexChanged ignores the
    ''' events that loading fires.
    ''' </summary>
    Dim blnLoadCbo As Boolean = False
    ''' <summary>
    ''' Same guard for cboObject, so that only the final selection in CreateCboSearch triggers
    ''' ClearControl.
    ''' </summary>
    Dim isDebitLoaded As Boolean = False
    ''' <summary>
    ''' Picks which ReportBus query LoadMaster runs on reload.
    ''' </summary>
    Private mstrReportType As String = String.Empty
    Dim mstrID As String = String.Empty
    Private mdateFromDate As Date
    Private mdateToDate As Date
    Private mstrLanguage As String = String.Empty
    Dim mstrItemName As String = String.Empty
    Private mstrObjectID As String = String.Empty
    Private mstrObjectType As String = String.Empty
    Private mstrObjectName As String = String.Empty
    Public strStoreID As String = String.Empty
    ''' <summary>
    '''  Hàm khởi tạo của Form
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Only stores the arguments. The table must already be loaded by the caller, and mstrObjectID
    ''' is used later only by the "some objects" query in LoadMaster.
    ''' </summary>
    Public Sub New(ByVal _tb As DataTable, _
                   ByVal _fromDate As Date, _
                   ByVal _toDate As Date, _
                   ByVal _sType As String, _
                   ByVal _lang As String, _
                   ByVal _strObject As String, _
                   ByVal _strStore As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        mDtbMaster = _tb
        mdateFromDate = _fromDate
        mdateToDate = _toDate
        mstrReportType = _sType
        mstrLanguage = _lang
        mstrObjectID = _strObject
        strStoreID = _strStore
    End Sub

    ''' <summary>
    ''' dgResult_CellContentClick overwrites the shared mDateWorking with a voucher's sign date, so
    ''' closing the form puts it back to the server's current time.
    ''' </summary>
    Private Sub frmPriceBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mDateWorking = GlobalBus.getServerDatetime()
    End Sub
    ''' <summary>
    ''' Hàm sự kiện xử lý form load
    ''' </summary>
    ''' <param name="sender">đối tượng gọi hàm</param>
    ''' <param name="e">tham số của sự kiện</param>
    ''' <remarks></remarks>
    Private Sub frmPriceBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        ' Saved before anything changes the selection color, so it holds the grid's default.
        mBackColorResult = dgResult.DefaultCellStyle.SelectionBackColor
        dgResult.ReadOnly = True
        dgResult.AutoGenerateColumns = False
        ' The whole master table is shown at first. CreateCboSearch below usually replaces it with
        ' one object's rows by selecting the first entry.
        dgResult.DataSource = mDtbMaster

        lblFromDate_value.Text = mdateFromDate.ToString("dd/MM/yyyy")
        lblToDate_value.Text = mdateToDate.ToString("dd/MM/yyyy")

        ' CreateCboOject fills the search-type combo (cboSearch), and CreateCboSearch fills the
        ' object combo (cboObject) and triggers the first ClearControl.
        CreateCboOject()
        CreateCboSearch()
        ContextMenuStrip = cMenuShortKey
        ' The context menu is attached to the form but drawn fully transparent when it opens.
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' Hàm sự kiện khi nhấn nút kết thúc
    ''' </summary>
    ''' <param name="sender">đối tượng gọi hàm</param>
    ''' <param name="e">tham số của sự kiện</param>
    ''' <remarks></remarks>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        retID = String.Empty
        Close()
    End Sub
    ''' <summary>
    ''' Hàm sự kiện khi click vào số chứng từ
    ''' </summary>
    ''' <param name="sender">đối tượng gọi hàm</param>
    ''' <param name="e">tham số của sự kiện</param>
    ''' <remarks></remarks>
    Private Sub dgResult_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgResult.CellContentClick
        Dim colName As String = dgResult.Columns(e.ColumnIndex).Name
        Dim strTypeID As String = String.Empty

        ' Reacts only to the number column. RowIndex -1 is the header row, which has no bound
        ' item.
        If colName.ToLower = colNumber.Name.ToLower AndAlso e.RowIndex >= 0 Then
            ' DataBoundItem is a DataRowView because the grid is always bound to a DataTable:
            ' mDtbMaster, mDtb or mDtbCut.
            Dim drrResult As DataRow = CType(dgResult.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            ' Concatenating with an empty string turns a DBNull ID into "" instead of failing.
            Dim strID As String = CStr(drrResult(gc_FieldID) & String.Empty)
            ' Sets the shared working date to the voucher's sign date before the target form
            ' opens; FormClosing resets it.
            mDateWorking = drrResult(gc_FieldSignDate)
            Dim dateCheck As Date = CType(drrResult(gc_FieldSignDate), Date)
            ' The ID is probed against eleven business lookups in a fixed order, and the first
            ' that returns an item decides which form opens. For example, an ID known only to
            ' ReceiptBus misses five lookups and then opens frmReceipt. If no lookup matches,
            ' nothing happens.
            If Not ExportBus.GetItemByKey(strID) Is Nothing Then
                Dim dbObject As ExportEntity = ExportBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_Export
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                ' The form is built with the menu item ID found for its command code, marked with
                ' the voucher ID, shown as an MDI child of this form's parent, and only then
                ' loaded.
                Dim frmExport As New frmExport(String.Concat(menu.itemID, String.Empty))
                frmExport.strIDMaster = strID
                mShowMDI(frmExport, Me.ParentForm)
                frmExport.LoadInfo(strID)
                Return
            ElseIf Not ImportBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As ImportEntity = ImportBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_Import
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frmImport As New frmImport(String.Concat(menu.itemID, String.Empty))
                frmImport.strIDMaster = strID
                mShowMDI(frmImport, Me.ParentForm)
                frmImport.LoadInfo(strID)
                Return
            ElseIf Not OrderBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As OrderEntity = OrderBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_Order
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frmOrder As New frmOrder(String.Concat(menu.itemID, String.Empty))
                frmOrder.strIDMaster = strID
                mShowMDI(frmOrder, Me.ParentForm)
                frmOrder.LoadInfo(strID)
                Return
            ElseIf Not SaleReturnBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As SaleReturnEntity = SaleReturnBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_SaleReturn
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frmSaleReturn As New frmSaleReturn(String.Concat(menu.itemID, String.Empty))
                frmSaleReturn.strIDMaster = strID
                mShowMDI(frmSaleReturn, Me.ParentForm)
                frmSaleReturn.LoadInfo(strID)
                Return
            ElseIf Not ExportVendorBus.GetItemByKey(strID) Is Nothing Then
                Dim dbExportVendor As ExportVendorEntity = ExportVendorBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_ExportVendor
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frmExportVendor As New frmExportVendor(String.Concat(menu.itemID, String.Empty))
                frmExportVendor.strIDMaster = strID
                mShowMDI(frmExportVendor, Me.ParentForm)
                frmExportVendor.LoadInfo(strID)
                Return
            ElseIf Not ReceiptBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As ReceiptEntity = ReceiptBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_Receipt
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                ' Receipt, bank, payment and add-debit forms are given the month and year of the
                ' sign date before being shown. The voucher is then picked with SelectListViewItem
                ' instead of LoadInfo.
                Dim frm As New frmReceipt(String.Concat(menu.itemID, String.Empty))
                frm.month = dateCheck.Month
                frm.year = dateCheck.Year
                mShowMDI(frm, Me.ParentForm)
                frm.SelectListViewItem(strID)
                Return
            ElseIf Not ReceiptBankBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As ReceiptBankEntity = ReceiptBankBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_ReceiptBank
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frm As New frmReceiptBank(String.Concat(menu.itemID, String.Empty))
                frm.month = dateCheck.Month
                frm.year = dateCheck.Year
                mShowMDI(frm, Me.ParentForm)
                frm.SelectListViewItem(strID)
                Return
            ElseIf Not PaymentBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As PaymentEntity = PaymentBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_Payment
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frm As New frmPayment(String.Concat(menu.itemID, String.Empty))
                frm.month = dateCheck.Month
                frm.year = dateCheck.Year
                mShowMDI(frm, Me.ParentForm)
                frm.SelectListViewItem(strID)
                Return
            ElseIf Not PaymentBankBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As PaymentBankEntity = PaymentBankBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_PaymentBank
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frm As New frmPaymentBank(String.Concat(menu.itemID, String.Empty))
                frm.month = dateCheck.Month
                frm.year = dateCheck.Year
                mShowMDI(frm, Me.ParentForm)
                frm.SelectListViewItem(strID)
                Return
            ElseIf Not AddDebitCustomerBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As AddDebitCustomerEntity = AddDebitCustomerBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_AddDebitCustomer
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frm As New frmAddDebitCustomer(String.Concat(menu.itemID, String.Empty))
                frm.month = dateCheck.Month
                frm.year = dateCheck.Year
                mShowMDI(frm, Me.ParentForm)
                frm.SelectListViewItem(strID)
                Return
            ElseIf Not AddDebitVendorBus.GetItemByKey(strID) Is Nothing Then
                Dim dbItem As AddDebitVendorEntity = AddDebitVendorBus.GetItemByKey(strID)
                strTypeID = gc_FORMCODE_AddDebitVendor
                Dim menu As MenuEntity = MenuBus.GetItemByCommand(strTypeID)
                Dim frm As New frmAddDebitVendor(String.Concat(menu.itemID, String.Empty))
                frm.month = dateCheck.Month
                frm.year = dateCheck.Year
                mShowMDI(frm, Me.ParentForm)
                frm.SelectListViewItem(strID)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hàm sự kiện khi đổi ô hiện hành trên lưới
    ''' </summary>
    ''' <param name="sender">đối tượng gọi hàm</param>
    ''' <param name="e">tham số của sự kiện</param>
    ''' <remarks></remarks>
    Private Sub dgResult_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgResult.CurrentCellChanged
        ' CurrentCell is Nothing while the grid is being rebound or emptied.
        If dgResult.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Dim colName As String = dgResult.Columns(dgResult.CurrentCell.ColumnIndex).Name
        ' Only the column name is lowercased, so this matches only when gc_FieldIDForm is itself
        ' lowercase. That column is highlighted in light gray; every other column gets the saved
        ' color back.
        If colName.ToLower = gc_FieldIDForm Then
            dgResult.DefaultCellStyle.SelectionBackColor = Color.LightGray
        Else
            dgResult.DefaultCellStyle.SelectionBackColor = mBackColorResult
        End If
    End Sub
#Region "Load combo Object Type"
    ''' <summary>
    ''' Fills cboSearch with four search types (export, receipt, add-debit and vendor export), with
    ''' the guard off during the load.
    ''' </summary>
    Private Sub CreateCboOject()
        Dim arlData As New ArrayList
        Dim itm As ObjectForComboBox
        blnLoadCbo = False
        itm = New ObjectForComboBox(strType_Export, mc_ReceiptMode_MD, mc_ReceiptMode_MD)
        arlData.Add(itm)
        itm = New ObjectForComboBox(strType_Receipt, mc_ReceiptMode_TT, mc_ReceiptMode_TT)
        arlData.Add(itm)
        itm = New ObjectForComboBox(strType_AddDebit, mc_ReceiptMode_KHAC, mc_ReceiptMode_GTKH)
        arlData.Add(itm)
        itm = New ObjectForComboBox(strType_ExportVendor, mc_ReceiptMode_GTKH2, mc_ReceiptMode_GTKH2)
        arlData.Add(itm)
        mLoadComboBox(cboSearch, arlData, Determine, mDefaultValue_CboObjectToReportPayableDetailBook, DisplayMember)
        blnLoadCbo = True
    End Sub
#End Region
    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to whichever search box is visible, checked in the order text,
            ' amount, date.
            If txtSearch.Visible Then
                txtSearch.Focus()
            ElseIf txtSearchAmount.Visible Then
                txtSearchAmount.Focus()
            ElseIf txtSearchDate.Visible Then
                txtSearchDate.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' hien thi loai Doi tuong Sử dụng
    ''' </summary>        
    ''' <remarks></remarks>
    Private Sub cboSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        If blnLoadCbo = False Then
            Exit Sub
        End If
        Try
            ' Appending an empty string turns a Nothing SelectedValue into "", which matches no
            ' case and leaves the boxes as they are.
            Dim itemChange As String = CStr(cboSearch.SelectedValue & String.Empty)
            Select Case itemChange
                ' Text search: only txtSearch stays visible.
                Case strType_Export, strType_Import, strType_Export_1, strType_ExportVendor
                    txtSearch.Visible = True
                    txtSearchDate.Visible = False
                    txtSearchAmount.Visible = False
                Case strType_Receipt
                    ' The date box is moved onto txtSearch's place and size, so the three boxes
                    ' share one spot. It is prefilled with today's date.
                    txtSearchDate.Size = txtSearch.Size
                    txtSearchDate.Location = txtSearch.Location
                    txtSearchDate.Text = Now.Date
                    txtSearchDate.Visible = True
                    txtSearch.Visible = False
                    txtSearchAmount.Visible = False
                Case strType_Payment, strType_AddDebit
                    ' The amount box takes the same spot and starts empty.
                    txtSearchAmount.Size = txtSearch.Size
                    txtSearchAmount.Location = txtSearch.Location
                    txtSearchAmount.Text = String.Empty
                    txtSearchAmount.Visible = True
                    txtSearch.Visible = False
                    txtSearchDate.Visible = False
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub CreateCboSearch()
        ' Without a master table the object combo stays empty and the grid keeps its binding.
        If mDtbMaster Is Nothing Then Exit Sub
        isDebitLoaded = False
        Dim arlResult As New ArrayList
        ' Only rows whose debit account equals the fixed value become objects. One item is added
        ' per matching row, so a code found in several such rows is listed several times.
        Dim drrResult() As DataRow = mDtbMaster.Select(gc_FieldDebitAccount & gc_equal & "1111")
        Dim itm As ObjectForComboBox
        Dim Name As String = String.Empty
        For Each drr As DataRow In drrResult
            ' Display text is the code, the dash constant and the account name; the item's value
            ' is the bare code, which ClearControl filters on.
            Name = CType(drr(gc_FieldCode) & gc_dash & drr(gc_FieldAccountName), String)
            itm = New ObjectForComboBox(CType(drr(gc_FieldCode) & String.Empty, String), Name, Name)
            arlResult.Add(itm)
        Next
        If arlResult.Count > 0 Then
            mLoadComboBox(cboObject, arlResult, Determine, mDefaultValue_CboObjectToReportPayableDetailBook, DisplayMember)
        End If
        ' Reset while isDebitLoaded is still False, so this change is ignored. Setting index 0
        ' after the guard is on then fires ClearControl once for the first code. With no matching
        ' rows the grid keeps showing the whole master table.
        cboObject.SelectedIndex = -1
        isDebitLoaded = True
        If arlResult.Count > 0 Then
            cboObject.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds mDtb and the balance labels for one object code.
    ''' </summary>
    Private Sub ClearControl(ByVal strID As String)
        If mDtbMaster Is Nothing Then Exit Sub
        Dim debitOpen, creditOpen, debitClose, creditClose, debit, credit As Double
        Dim dbrNew As DataRow
        Dim drrResult() As DataRow
        debitOpen = 0 : creditOpen = 0
        debit = 0 : credit = 0
        debitClose = 0 : creditClose = 0
        mDtb = mDtbMaster.Clone
        ' The rows are sorted by ascending sign date, so after the loop dbrNew holds the
        ' latest-dated row.
        drrResult = mDtbMaster.Select(gc_FieldCode & gc_equal & gc_sq & strID & gc_sq, gc_FieldSignDate & gc_space & gc_ASC)
        For Each dbrNew In drrResult
            mDtb.ImportRow(dbrNew)
            'Tong no
            If CType(dbrNew(gc_FieldIsHistory), Boolean) Then
                debit = debit + CType(dbrNew(gc_FieldDebit), Double)
                credit = credit + CType(dbrNew(gc_FieldCredit), Double)
            End If
        Next
        dgResult.AutoGenerateColumns = False
        dgResult.DataSource = mDtb
        ' The loop variable is declared outside the loop, so it keeps the last row. It stays
        ' Nothing when no row matched. Opening and closing balances are read from that latest row.
        If (Not dbrNew Is Nothing) Then
            debitOpen = CType(dbrNew(gc_FieldDebitOpen), Double)
            creditOpen = CType(dbrNew(gc_FieldCreditOpen), Double)
            debitClose = CType(dbrNew(gc_FieldDebitClose), Double)
            creditClose = CType(dbrNew(gc_FieldCreditClose), Double)
        Else
            drrResult = mDtbMaster.Select(gc_FieldCode & gc_equal & gc_sq & strID & gc_sq)
            If drrResult.Length > 0 Then
                dbrNew = drrResult(0)
                debitOpen = CType(dbrNew(gc_FieldDebitOpen), Double)
                creditOpen = CType(dbrNew(gc_FieldCreditOpen), Double)
                debitClose = CType(dbrNew(gc_FieldDebitClose), Double)
                creditClose = CType(dbrNew(gc_FieldCreditClose), Double)
            End If
        End If
        lblOpenDebit_value.Text = mFormatNumber(debitOpen, 0)
        lblOpenCredit_value.Text = mFormatNumber(creditOpen, 0)
        lblArisingDebit_value.Text = mFormatNumber(debit, 0)
        lblArisingCredit_value.Text = mFormatNumber(credit, 0)
        lblCloseDebit_value.Text = mFormatNumber(debitClose, 0)
        lblCloseCredit_value.Text = mFormatNumber(creditClose, 0)
        ' Remainder is closing credit minus closing debit. For example, credit 5,000,000 and debit
        ' 2,000,000 show 3,000,000.
        lblRemain_value.Text = mFormatNumber(creditClose - debitClose, 0)

    End Sub

    Private Sub cboObject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboObject.SelectedIndexChanged
        If isDebitLoaded = False Then
            Exit Sub
        End If
        Try
            ' SelectedValue is the code stored by CreateCboSearch. btnReload_Click also calls this
            ' handler to refresh after re-querying.
            Dim itemChange As String = CStr(cboObject.SelectedValue & String.Empty)
            ClearControl(itemChange)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim drrResult As DataRow
        Dim strType As String = CStr(cboSearch.SelectedValue & String.Empty)
        ' An empty visible search box restores the full per-object table instead of filtering.
        If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = mDtb
            Exit Sub
        ElseIf txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = mDtb
            Exit Sub
        ElseIf txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = mDtb
            Exit Sub
        End If
        ' With no rows for the object there is nothing to filter, and the grid keeps its current
        ' binding.
        If mDtb.Rows.Count = 0 Then Exit Sub
        mDtbCut = mDtb.Clone
        Select Case strType
            Case strType_Export
                ' Single quotes are doubled so the typed text stays a string literal in the
                ' DataTable.Select expression.
                For Each drrResult In mDtb.Select(gc_FieldUseExport & gc_equal & gc_sq & txtSearch.Text.Replace("'", "''") & gc_sq)
                    mDtbCut.ImportRow(drrResult)
                Next
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = mDtbCut
            Case strType_ExportVendor
                For Each drrResult In mDtb.Select(gc_FieldUseExportVendor & gc_equal & gc_sq & txtSearch.Text.Replace("'", "''") & gc_sq)
                    mDtbCut.ImportRow(drrResult)
                Next
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = mDtbCut
            Case strType_Receipt
                ' The date text is compared as a quoted literal, so it must match the stored
                ' date's form.
                For Each drrResult In mDtb.Select(gc_FieldDate & gc_equal & gc_sq & txtSearchDate.Text.Replace("'", "''") & gc_sq)
                    mDtbCut.ImportRow(drrResult)
                Next
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = mDtbCut
            Case strType_AddDebit
                ' The amount text goes into the expression as a bare number, and the rows must
                ' also have the add-debit voucher type. Any type not listed in this Select Case
                ' leaves the grid unchanged.
                For Each drrResult In mDtb.Select(gc_FieldAmount & gc_equal & txtSearchAmount.Text & gc_AND & gc_FieldVoucherType & gc_equal & gc_sq & gc_VoucherType_AddDebit & gc_sq)
                    mDtbCut.ImportRow(drrResult)
                Next
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = mDtbCut
        End Select
    End Sub
    ''' <summary>
    ''' One handler serves all three search boxes: Enter runs the search and the Up arrow returns
    ''' focus to the search-type combo.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown, txtSearchAmount.KeyDown, txtSearchDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            cboSearch.Focus()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        frmPayableDetailBook_Report()
    End Sub
    Private Sub frmPayableDetailBook_Report()
        Dim reportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frm As frmReportViewer = Nothing
        Try
            ' The shared waiting form is created once and reused. DoEvents lets it paint before
            ' the slow report work.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            Dim myDataSet As DataSet
            Dim strTitle As String = "Sổ chi tiết tài khoản"
            Dim strRPTName As String
            reportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frm = New frmReportViewer
            myDataSet = New DataSet
            strRPTName = String.Empty
            'Tao dataset-----------
            myDataSet.Tables.Add(mTable_CompanyInfo.Copy())
            ' The report always gets a copy of the whole master table, not the object or search
            ' subset shown in the grid.
            myDataSet.Tables.Add(mDtbMaster.Copy())
            'End tao dataset-------
            '' Nap report
            strRPTName = gc_Report_ExportDetailBook_01
            ' The report file is loaded from the report folder joined with the accounting file
            ' prefix and the report name.
            reportDocument.Load(mStrReportFolder & "\" & gc_Report_File_Accounting & strRPTName)
            '' Day du lieu vao report
            reportDocument.SetDataSource(myDataSet)

            '' Gan report vao viewer
            frm.CrystalReportViewer1.ReportSource = reportDocument

            mShowReportViewer(reportDocument, "screen", frm)

        Catch ex As Exception
            ' On failure the viewer and report are released here; on success mShowReportViewer
            ' holds them.
            If frm IsNot Nothing Then frm.Dispose()
            If reportDocument IsNot Nothing Then reportDocument.Close() : reportDocument.Dispose()
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Sub LoadMaster()
        ' The query depends on the report type passed to the constructor. If it matches neither
        ' value, mDtbMaster is left as it was.
        If mstrReportType = mc_Report_PayableDetailBook_SELECT_ALL Then
            mDtbMaster = ReportBus.TableRpt_PayableDetailBook_All(mdateFromDate, mdateToDate, mUserID, strStoreID)
        ElseIf mstrReportType = mc_Report_PayableDetailBook_SELECT_SOM Then
            mDtbMaster = ReportBus.TableRpt_PayableDetailBook_Some(mdateFromDate, mdateToDate, mstrObjectID, mUserID, strStoreID)
        End If
    End Sub

    ''' <summary>
    ''' Waiting form handling is the same as in printing.
    ''' </summary>
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            ' Only the master table is replaced; the object combo is not rebuilt. Re-running the
            ' selection handler rebuilds mDtb and the labels from the new data for the code that
            ' is still selected.
            LoadMaster()
            cboObject_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
End Class
