' Implements a lookup window that lists sales data in the dgResult grid. When the form loads it
' sets the date pickers to the first and last day of the working month, makes the grid read-only
' and runs the report query in _Load, which filters by the date range and the two amount boxes. A
' second path, btnSearch_Click, uses the table key passed to the constructor to pick one of five
' business classes. For four of them it searches by the option chosen in cboSearch and the text in
' whichever search editor is visible. Every path replaces the shared tblResult and rebinds the
' grid to it.
Imports EntityTier
Imports BussinessTier
Imports SMmodule

''' <summary>
''' All query paths write their result into tblResult and bind the grid to it, so the grid always
''' shows the most recent query.
''' </summary>
Public Class frmLookupSale
    ''' <summary>
    ''' Public so the caller can read it after the form closes; btnExit_Click resets it to empty
    ''' before closing.
    ''' </summary>
    Public retID As String = String.Empty
    Private varMenuIndex As Integer
    ''' <summary>
    ''' Replaced as a whole by every query rather than merged, so the grid never keeps rows from an
    ''' earlier search.
    ''' </summary>
    Private tblResult As DataTable
    ''' <summary>
    ''' Chooses the business class in btnSearch_Click. The comparison lowercases both sides, so the
    ''' casing the caller uses does not matter.
    ''' </summary>
    Private _TableEnterKey As String = String.Empty
    ''' <summary>
    ''' Passed only to the ImportBus and ExportBus searches; the sale-return and vendor searches do
    ''' not take it.
    ''' </summary>
    Private _VoucherType As Integer
    ''' <summary>
    ''' These seven IDs are both the combo's ValueMember values and the Select Case labels in the
    ''' search methods, so renaming one here changes both together.
    ''' </summary>
    Private _searchOption1 As String = "SearchOption1"
    Private _searchOption2 As String = "SearchOption2"
    Private _searchOption3 As String = "SearchOption3"
    Private _searchOption4 As String = "SearchOption4"
    Private _searchOption5 As String = "SearchOption5"
    Private _searchOption6 As String = "SearchOption6"
    Private _searchOption7 As String = "SearchOption7"
    ''' <summary>
    ''' Guards cboSearch_SelectedIndexChanged so that binding the combo in FillSearchCombo does not
    ''' switch editors part-way through the load.
    ''' </summary>
    Private boolAllowSearch As Boolean = False
    ''' <summary>
    ''' The initializers read mDateWorking when the form is built; only the four-argument
    ''' constructor replaces these values. The tabular searches use them, but btnOrder_Click and
    ''' _Load do not.
    ''' </summary>
    Private _month As Integer = mDateWorking.Month
    Private _year As Integer = mDateWorking.Year
    ''' <summary>
    ''' Records the grid's default selection back colour at load, before anything else could change
    ''' it.
    ''' </summary>
    Private _backSelectionColor As Color
    Private _ResultText As String = String.Empty

    ''' <summary>
    ''' Each constructor calls InitializeComponent before mCloseOnEscape, because the form's
    ''' controls must exist before that helper runs.
    ''' </summary>
    Public Sub New()
        Call InitializeComponent()
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Stores the transaction type ID in varMenuIndex and leaves the table key unset, so
    ''' btnSearch_Click matches no table.
    ''' </summary>
    Public Sub New(ByVal TransTypeID As Integer)
        Call InitializeComponent()
        mCloseOnEscape(Me)
        varMenuIndex = TransTypeID
    End Sub

    ''' <summary>
    ''' Supplies the table key and voucher type for btnSearch_Click; the month and year keep the
    ''' defaults taken from mDateWorking.
    ''' </summary>
    Public Sub New(ByVal table As String, ByVal voucherType As Integer)
        Call InitializeComponent()
        mCloseOnEscape(Me)
        _TableEnterKey = table
        _VoucherType = voucherType
    End Sub

    ''' <summary>
    ''' The parameters _month and _year hide the fields of the same name, so the Me. qualifier is
    ''' needed. Without it, each assignment would only copy a parameter onto itself.
    ''' </summary>
    Public Sub New(ByVal table As String, ByVal voucherType As Integer, ByVal _month As Integer, ByVal _year As Integer)
        Call InitializeComponent()
        mCloseOnEscape(Me)
        _TableEnterKey = table
        _VoucherType = voucherType
        Me._month = _month
        Me._year = _year
    End Sub

    ''' <summary>
    ''' The order matters: the date pickers must hold the month range before btnExcute_Click runs,
    ''' because _Load reads them for the first query.
    ''' </summary>
    Private Sub frmLookupSale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mFillTitleControl(Me, mStrLang)
        ' For example, if mDateWorking falls in month 5, the pickers span day 1 through the last
        ' day of month 5 of the same year.
        dtpFromDate.Value = mFirstDateMonth(mDateWorking.Month, mDateWorking.Year)
        dtpToDate.Value = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)
        _backSelectionColor = dgResult.DefaultCellStyle.SelectionBackColor
        ' The grid is a result view only. Blocking add, delete and edit keeps the bound tblResult
        ' unchanged by the user.
        dgResult.AllowUserToAddRows = False
        dgResult.AllowUserToDeleteRows = False
        dgResult.ReadOnly = True
        ' Fills the grid at once, so the window opens with the working month's data for the
        ' current amount-box values.
        btnExcute_Click(sender, e)
        ' The menu is attached to the form but hidden and fully transparent, so its items stay
        ' tied to the form without showing a menu.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' Builds the seven search options in the same order as the option fields. Each
    ''' ObjectForComboBox takes the option ID, a display caption and a column name.
    ''' </summary>
    Private Sub FillSearchCombo()
        Dim _arr As New ArrayList
        ' Turned off before the combo is bound and back on afterward, so selection events raised
        ' while binding are ignored.
        boolAllowSearch = False
        Dim _ob As New ObjectForComboBox(_searchOption1, "Khách hàng", "ObjName")
        _arr.Add(_ob)
        _ob = New ObjectForComboBox(_searchOption2, "Ngày hóa đơn", "ToDate")
        _arr.Add(_ob)
        _ob = New ObjectForComboBox(_searchOption3, "Tên khách hàng", "Reference")
        _arr.Add(_ob)
        _ob = New ObjectForComboBox(_searchOption4, "Thành tiền", "Amount")
        _arr.Add(_ob)
        _ob = New ObjectForComboBox(_searchOption5, "Giá vốn", "CostAmount")
        _arr.Add(_ob)
        _ob = New ObjectForComboBox(_searchOption6, "Diễn giải", "Description")
        _arr.Add(_ob)
        _ob = New ObjectForComboBox(_searchOption7, "Diễn giải chi tiết", "DescriptDetail")
        _arr.Add(_ob)
        ' Binds the list with DisplayName as the shown text and ID as the selected value; ID is
        ' what the search methods compare against the option fields.
        mLoadComboBox(Me.cboSearch, _arr, "DisplayName", "ID", "ValueMember")
        boolAllowSearch = True
    End Sub

    ''' <summary>
    ''' Chooses the business class by comparing the table key with the five table-name constants. A
    ''' key that matches none of them leaves the grid unchanged. Any exception is shown instead of
    ''' being thrown to the caller.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim tableName As String = _TableEnterKey.ToLower
            Select Case tableName
                Case tblImportMaster.ToLower
                    btnImport_Click()
                Case tblExportMaster.ToLower
                    btnShipment_Click()
                Case tblOrderMaster.ToLower
                    btnOrder_Click()
                Case tblSaleReturnMaster.ToLower
                    btnReturn_Click()
                Case tblExportVendorMaster.ToLower
                    btnVendor_Click()
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles keys in txtFromAmount. Enter moves to the upper amount box,
    ''' and Up moves back to the previous control in tab order.
    ''' </summary>
    Private Sub txtSearch_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFromAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtToAmount.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            ' Suppressing the key press stops the Up key from also reaching the text box after
            ' focus has moved.
            e.SuppressKeyPress = True
            Call SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on either date picker moves forward in tab order, so the user can type a range without
    ''' the mouse.
    ''' </summary>
    Private Sub txtSearch_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpToDate.KeyDown, dtpFromDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Call SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Enter in txtToAmount, the last input box. It runs the report
    ''' load in _Load, not btnSearch_Click.
    ''' </summary>
    Private Sub btnSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtToAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnExcute_Click(sender, e)
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        MsgBox("Printing")
    End Sub

    ''' <summary>
    ''' Clears retID first, so a caller that reads it after an Exit never sees a stale value.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        retID = String.Empty
        Me.Close()
    End Sub

    Private Sub dgResult_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgResult.CellContentClick
    End Sub

    Private Sub dgResult_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgResult.CurrentCellChanged
    End Sub

    ''' <summary>
    ''' Enter moves focus to whichever of the three search editors cboSearch_SelectedIndexChanged
    ''' has made visible.
    ''' </summary>
    Private Sub cboSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSearch.Visible = True Then
                Call txtSearch.Focus()
            ElseIf txtSearchAmount.Visible = True Then
                Call txtSearchAmount.Focus()
            ElseIf txtSearchDate.Visible = True Then
                Call txtSearchDate.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows exactly one of three editors for the chosen option: free text for name and description
    ''' options, a date box for option 2, and an amount box for options 4 and 5.
    ''' </summary>
    Private Sub cboSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        If boolAllowSearch = False Then
            Exit Sub
        End If
        Try
            ' Concatenating with String.Empty turns a Nothing selection into a string, which
            ' matches none of the cases.
            Dim valueSelected As String = CStr(cboSearch.SelectedValue & String.Empty)

            Select Case valueSelected
                Case _searchOption1, _searchOption3, _searchOption6, _searchOption7
                    txtSearch.Visible = True
                    txtSearchDate.Visible = False
                    txtSearchAmount.Visible = False

                Case _searchOption2
                    ' The date and amount editors take txtSearch's size and location, so all three
                    ' share one spot on the form and only the visible one shows.
                    txtSearchDate.Size = txtSearch.Size
                    txtSearchDate.Location = txtSearch.Location
                    ' Pre-fills today's date, so switching to date search gives the user a valid
                    ' value to edit.
                    txtSearchDate.Text = Now.Date
                    txtSearchDate.Visible = True
                    txtSearch.Visible = False
                    txtSearchAmount.Visible = False

                Case _searchOption4, _searchOption5
                    txtSearchAmount.Size = txtSearch.Size
                    txtSearchAmount.Location = txtSearch.Location
                    ' Clears the amount box on every switch, so the search runs on all records
                    ' until an amount is typed.
                    txtSearchAmount.Text = String.Empty
                    txtSearchAmount.Visible = True
                    txtSearch.Visible = False
                    txtSearchDate.Visible = False
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches import vouchers for the form's voucher type, month and year. If the visible editor
    ''' is empty it loads everything. Otherwise the chosen option picks a filtered ImportBus search.
    ''' </summary>
    Private Sub btnImport_Click()
        Try
            Dim valueSelected As String = CStr(cboSearch.SelectedValue & String.Empty)
            ' VB's And evaluates both sides, which is harmless here because reading Text has no
            ' side effects. Each branch returns the unfiltered set when the visible editor holds
            ' only spaces.
            If txtSearch.Visible = True And txtSearch.Text.Trim = String.Empty Then
                tblResult = ImportBus.SearchAll(_VoucherType, _month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            ElseIf txtSearchAmount.Visible = True And txtSearchAmount.Text.Trim = String.Empty Then
                tblResult = ImportBus.SearchAll(_VoucherType, _month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub

            ElseIf txtSearchDate.Visible = True And txtSearchDate.Text.Trim = String.Empty Then
                tblResult = ImportBus.SearchAll(_VoucherType, _month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            End If

            ' If no editor is visible and no option is selected, valueSelected is empty, matches
            ' no case, and the grid keeps its previous data.
            Select Case valueSelected
                Case _searchOption1
                    Dim _tblResult As DataTable = ImportBus.SearchAll(_VoucherType, _month, _year, mUserID)
                    Dim rows As DataRow()
                    ' Option 1 filters on the client: Clone copies the columns without rows, then
                    ' ImportRow copies each match, keeping the row values.
                    tblResult = _tblResult.Clone
                    ' Doubling single quotes keeps the filter expression valid. For example,
                    ' typing ab'c produces ObjName Like '%ab''c%', which matches names that
                    ' contain ab'c.
                    rows = _tblResult.Select("ObjName Like '%" & txtSearch.Text.Trim.Replace("'", "''") & "%'")
                    For Each _row As DataRow In rows
                        tblResult.ImportRow(_row)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption2
                    ' Only text that VB can read as a date is searched. Otherwise this branch does
                    ' nothing and the grid keeps its current rows.
                    If IsDate(txtSearchDate.Text) Then
                        tblResult = ImportBus.SearchByDate(_VoucherType, _month, _year, mGetDateSQL(txtSearchDate.Text), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = tblResult
                    End If

                Case _searchOption3
                    tblResult = ImportBus.SearchByObjectName(_VoucherType, _month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption4
                    ' The amount text is converted by mGetNumBerSQL before the search, and options
                    ' 4 and 5 use the same conversion.
                    tblResult = ImportBus.SearchByTotalAmount(_VoucherType, _month, _year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption5
                    tblResult = ImportBus.SearchByDetailAmount(_VoucherType, _month, _year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption6
                    tblResult = ImportBus.SearchByDescription(_VoucherType, _month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption7
                    tblResult = ImportBus.SearchByDetailDescription(_VoucherType, _month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as btnImport_Click, but against ExportBus. It uses the same voucher type,
    ''' month and year, and the same client-side ObjName filter for option 1.
    ''' </summary>
    Private Sub btnShipment_Click()
        Try
            Dim valueSelected As String = CStr(cboSearch.SelectedValue & String.Empty)
            If txtSearch.Visible = True And txtSearch.Text.Trim = String.Empty Then
                tblResult = ExportBus.SearchAll(_VoucherType, _month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            ElseIf txtSearchAmount.Visible = True And txtSearchAmount.Text.Trim = String.Empty Then
                tblResult = ExportBus.SearchAll(_VoucherType, _month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub

            ElseIf txtSearchDate.Visible = True And txtSearchDate.Text.Trim = String.Empty Then
                tblResult = ExportBus.SearchAll(_VoucherType, _month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            End If

            Select Case valueSelected
                Case _searchOption1
                    Dim _tblResult As DataTable = ExportBus.SearchAll(_VoucherType, _month, _year, mUserID)
                    Dim rows As DataRow()
                    tblResult = _tblResult.Clone
                    ' The same quote doubling as the import path keeps a typed apostrophe from
                    ' breaking the DataTable filter.
                    rows = _tblResult.Select("ObjName Like '%" & txtSearch.Text.Trim.Replace("'", "''") & "%'")
                    For Each _row As DataRow In rows
                        tblResult.ImportRow(_row)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption2
                    If IsDate(txtSearchDate.Text) Then
                        tblResult = ExportBus.SearchByDate(_VoucherType, _month, _year, mGetDateSQL(txtSearchDate.Text), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = tblResult
                    End If

                Case _searchOption3
                    tblResult = ExportBus.SearchByObjectName(_VoucherType, _month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption4
                    tblResult = ExportBus.SearchByTotalAmount(_VoucherType, _month, _year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption5
                    tblResult = ExportBus.SearchByDetailAmount(_VoucherType, _month, _year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption6
                    tblResult = ExportBus.SearchByDescription(_VoucherType, _month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption7
                    tblResult = ExportBus.SearchByDetailDescription(_VoucherType, _month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Order lookup ignores the search combo and editors. It lists orders whose delivery date falls
    ''' between the two date pickers, with the time part dropped by Date.
    ''' </summary>
    Private Sub btnOrder_Click()
        Try
            tblResult = OrderBus.ListByDeliveryDate(dtpFromDate.Value.Date, dtpToDate.Value.Date)
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = tblResult
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as btnImport_Click against SaleReturnBus. These calls take only month,
    ''' year and user, with no voucher type.
    ''' </summary>
    Private Sub btnReturn_Click()
        Try
            Dim valueSelected As String = CStr(cboSearch.SelectedValue & String.Empty)
            If txtSearch.Visible = True And txtSearch.Text.Trim = String.Empty Then
                tblResult = SaleReturnBus.SearchAll(_month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            ElseIf txtSearchAmount.Visible = True And txtSearchAmount.Text.Trim = String.Empty Then
                tblResult = SaleReturnBus.SearchAll(_month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub

            ElseIf txtSearchDate.Visible = True And txtSearchDate.Text.Trim = String.Empty Then
                tblResult = SaleReturnBus.SearchAll(_month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            End If

            Select Case valueSelected
                Case _searchOption1
                    Dim _tblResult As DataTable = SaleReturnBus.SearchAll(_month, _year, mUserID)
                    Dim rows As DataRow()
                    tblResult = _tblResult.Clone
                    ' The sale-return result must contain an ObjName column, because option 1
                    ' filters on it by name on the client.
                    rows = _tblResult.Select("ObjName Like '%" & txtSearch.Text.Trim.Replace("'", "''") & "%'")
                    For Each _row As DataRow In rows
                        tblResult.ImportRow(_row)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption2
                    If IsDate(txtSearchDate.Text) Then
                        tblResult = SaleReturnBus.SearchByDate(_month, _year, mGetDateSQL(txtSearchDate.Text), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = tblResult
                    End If

                Case _searchOption3
                    tblResult = SaleReturnBus.SearchByObjectName(_month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption4
                    tblResult = SaleReturnBus.SearchByTotalAmount(_month, _year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption5
                    tblResult = SaleReturnBus.SearchByDetailAmount(_month, _year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption6
                    tblResult = SaleReturnBus.SearchByDescription(_month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption7
                    tblResult = SaleReturnBus.SearchByDetailDescription(_month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as btnReturn_Click against ExportVendorBus. The period comes from _month
    ''' and _year, and no voucher type is passed.
    ''' </summary>
    Private Sub btnVendor_Click()
        Try
            Dim valueSelected As String = CStr(cboSearch.SelectedValue & String.Empty)
            If txtSearch.Visible = True And txtSearch.Text.Trim = String.Empty Then
                tblResult = ExportVendorBus.SearchAll(_month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            ElseIf txtSearchAmount.Visible = True And txtSearchAmount.Text.Trim = String.Empty Then
                tblResult = ExportVendorBus.SearchAll(_month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            ElseIf txtSearchDate.Visible = True And txtSearchDate.Text.Trim = String.Empty Then
                tblResult = ExportVendorBus.SearchAll(_month, _year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = tblResult
                Exit Sub
            End If

            Select Case valueSelected
                Case _searchOption1
                    Dim _tblResult As DataTable = ExportVendorBus.SearchAll(_month, _year, mUserID)
                    Dim rows As DataRow()
                    tblResult = _tblResult.Clone
                    ' The LIKE filter wraps the text in percent signs, so a match can appear
                    ' anywhere in ObjName.
                    rows = _tblResult.Select("ObjName Like '%" & txtSearch.Text.Trim.Replace("'", "''") & "%'")
                    For Each _row As DataRow In rows
                        tblResult.ImportRow(_row)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption2
                    If IsDate(txtSearchDate.Text) Then
                        tblResult = ExportVendorBus.SearchByDate(_month, _year, mGetDateSQL(txtSearchDate.Text), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = tblResult
                    End If

                Case _searchOption3
                    tblResult = ExportVendorBus.SearchByObjectName(_month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption4
                    tblResult = ExportVendorBus.SearchByTotalAmount(_month, _year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption5
                    tblResult = ExportVendorBus.SearchByDetailAmount(_month, _year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption6
                    tblResult = ExportVendorBus.SearchByDescription(_month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult

                Case _searchOption7
                    tblResult = ExportVendorBus.SearchByDetailDescription(_month, _year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = tblResult
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
    End Sub

    Private Sub mnuShortKey_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Copy.Click
    End Sub

    Private Sub mnuShortKey_Pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Pre.Click
    End Sub

    Private Sub mnuShortKey_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Next.Click
    End Sub

    ''' <summary>
    ''' The menu's Search, Print and Exit items call the matching button handlers, so a menu item
    ''' and its button behave the same.
    ''' </summary>
    Private Sub mnuShortKey_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Search.Click
        Call btnSearch_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_App_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_App.Click
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        Call btnPrint_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        Call btnExit_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_OK.Click
    End Sub

    Private Sub mnuShortKey_AddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_AddDetail.Click
    End Sub

    Private Sub mnuShortKey_DeleteDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_DeleteDetail.Click
    End Sub

    ''' <summary>
    ''' The Execute button and Enter in txtToAmount both go through _Load, so the report query lives
    ''' in one place.
    ''' </summary>
    Private Sub btnExcute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcute.Click
        Call _Load()
    End Sub

    ''' <summary>
    ''' Runs the sales lookup report for the date range and the amount range read from the two
    ''' amount boxes. It does not use the table key, the combo or the month fields.
    ''' </summary>
    Private Sub _Load()
        Try
            ' Date drops each picker's time part, so the range covers whole days; the amount text
            ' is converted by mGetNumberDouble before the call.
            tblResult = ReportBus.TableRpt_LookupSale(dtpFromDate.Value.Date, dtpToDate.Value.Date, mGetNumberDouble(Me.txtFromAmount.Text), mGetNumberDouble(Me.txtToAmount.Text))
            Me.dgResult.AutoGenerateColumns = False
            Me.dgResult.DataSource = tblResult
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

End Class
