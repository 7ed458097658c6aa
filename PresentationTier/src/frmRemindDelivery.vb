' Lists orders by delivery date in a grid and lets the user open any listed order in the order
' form. It also holds criterion-based searches over import, export, sale-return and vendor-export
' vouchers for one month and year. Loading the form and pressing the execute button both call
' SearchOrder, which fills dgResult from OrderBus for the from/to date range. The search button
' instead dispatches on the table name given to the constructor. Each branch reads the combo's
' selected key and whichever of three input boxes the combo made visible, stores the rows in
' dtResult and binds them to dgResult.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Partial Public Class frmRemindDelivery

    ''' <summary>
    ''' Holds the first cell of the order row whose number was clicked, and is reset to empty by the
    ''' exit button, so code reading it after the form closes can tell a pick from a plain exit.
    ''' </summary>
    Public retID As String = String.Empty
    Private TransTypeID As Integer
    ''' <summary>
    ''' Chooses the search branch in btnSearch_Click; it is compared lower-cased, so "Import" and
    ''' "import" behave alike. When a constructor leaves it empty, the search button does nothing.
    ''' </summary>
    Private tableName As String = String.Empty
    ''' <summary>
    ''' Passed only to the import and export searches; the sale-return and vendor-export searches
    ''' take no voucher type.
    ''' </summary>
    Private VoucherTypeID As Integer
    ''' <summary>
    ''' Latest result table bound to dgResult; each successful search replaces it rather than
    ''' merging.
    ''' </summary>
    Private dtResult As DataTable
    'Tìm kiếm
    Private SearchODN As String = "OderNumber"
    Private SearchDate As String = "MeDate"
    Private SearchObjectName As String = "MeObjectName"
    Private SearchTotalAmount As String = "TotalReturnValue"
    Private SearchDetailAmount As String = "DetailReturnValue"
    Private SearchDescription As String = "Description"
    Private SearchDetailDescription As String = "DetailDescription"
    ''' <summary>
    ''' False while cboSearch_Load fills the combo, so selection-change events raised during binding
    ''' do not rearrange the input boxes.
    ''' </summary>
    Private CanLoad As Boolean = False
    ''' <summary>
    ''' Month and year default to those of mDateWorking when the form is built; only the
    ''' four-argument constructor overrides them. They bound every voucher search, e.g. month 3 and
    ''' year 2012 limit results to that period.
    ''' </summary>
    Dim month As Integer = mDateWorking.Month
    Dim year As Integer = mDateWorking.Year
    ''' <summary>
    ''' Grid selection colour captured at load, restored whenever the current cell leaves the
    ''' order-number column.
    ''' </summary>
    Private oldColor As Color
    Private OtherTransID As String = String.Empty
    'UPdate 17/08/2011
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call mCloseOnEscape(Me)
    End Sub
    'Update 12/07/2012
    Public Sub New(ByVal TransTypeID As Integer)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call mCloseOnEscape(Me)
        ' Stored for use by the form; the grid search path shown does not read it.
        Me.TransTypeID = TransTypeID
    End Sub
    ''' <summary>
    ''' With this overload tableName and voucherType pick what btnSearch_Click searches, while month
    ''' and year keep the working-date defaults.
    ''' </summary>
    Public Sub New(ByVal table As String, ByVal voucherType As Integer)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call mCloseOnEscape(Me)
        tableName = table
        VoucherTypeID = voucherType
    End Sub
    'Update 24/01/2012
    Public Sub New(ByVal table As String, ByVal voucherType As Integer, ByVal _month As Integer, ByVal _year As Integer)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call mCloseOnEscape(Me)
        ' Same as the two-argument constructor, but the voucher searches run over the given month
        ' and year instead of the working date's.
        tableName = table
        VoucherTypeID = voucherType
        month = _month
        year = _year
    End Sub

    Private Sub frmRemindDelivery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the form's captions for the current language before anything is shown.
        mFillTitleControl(Me, mStrLang)
        ' Must run before any cell change, because dgResult_CurrentCellChanged overwrites
        ' SelectionBackColor and needs this value to put back.
        oldColor = dgResult.DefaultCellStyle.SelectionBackColor
        ' The grid is a read-only result list; rows come only from the bound DataTable.
        dgResult.AllowUserToAddRows = False
        dgResult.AllowUserToDeleteRows = False
        dgResult.ReadOnly = True
        ' The first fill goes through the execute button, so the form opens already listing orders
        ' for the date range, whatever tableName was passed.
        Call btnExcute_Click(sender, e)
        ' Assigning the hidden, fully transparent strip to the form lets its items' shortcut keys
        ' reach the mnuShortKey handlers below without the menu appearing.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

#Region "Process"

    ''' <summary>
    ''' Builds the seven search criteria, each pairing a key constant with a label and a hint, and
    ''' binds them to cboSearch with Name shown and Value returned as SelectedValue.
    ''' </summary>
    Private Sub cboSearch_Load()
        Dim arr As New ArrayList
        ' Lowered first so the SelectedIndexChanged events raised by mLoadComboBox are ignored;
        ' raised again only after binding ends.
        CanLoad = False
        Dim SearchNumber As New ObjectForComboBox(SearchODN, "Số đơn hàng", "Tìm theo số đơn hàng")
        arr.Add(SearchNumber)
        Dim SearchByDate As New ObjectForComboBox(SearchDate, "Ngày chứng từ", "Tìm theo ngày chứng từ")
        arr.Add(SearchByDate)
        Dim SearchByObjectName As New ObjectForComboBox(SearchObjectName, "Tên đối tượng", "Tìm theo tên đối tượng")
        arr.Add(SearchByObjectName)
        Dim SearchByTotalAmount As New ObjectForComboBox(SearchTotalAmount, "Tổng tiền", "Tìm theo tổng tiền")
        arr.Add(SearchByTotalAmount)
        Dim SearchByDetailAmount As New ObjectForComboBox(SearchDetailAmount, "Tiền chi tiết", "Tìm theo tiền chi tiết")
        arr.Add(SearchByDetailAmount)
        Dim SearchByDescription As New ObjectForComboBox(SearchDescription, "Nội dung", "Tìm theo diễn giải")
        arr.Add(SearchByDescription)
        Dim searchByDetailDescription As New ObjectForComboBox(SearchDetailDescription, "Diễn giải chi tiết", "Tìm theo diễn giải chi tiết")
        arr.Add(searchByDetailDescription)

        Call mLoadComboBox(cboSearch, arr, "Chọn tiêu chí tìm kiếm", "Name", "Value")
        CanLoad = True
    End Sub

    ''' <summary>
    ''' Shared by all three input boxes. Enter runs the same search as the search button, and the Up
    ''' arrow returns focus to the criterion combo.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown, txtSearchAmount.KeyDown, txtSearchDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            cboSearch.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reached from the print button and the Print shortcut; it only shows a notice.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        MsgBox("Chức năng đang được cập nhật.", MsgBoxStyle.OkOnly, Nothing)
    End Sub

#End Region
#Region "Process Event"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Cleared before closing so a caller does not read an order ID picked earlier in the same
        ' session.
        retID = String.Empty
        Me.Close()
    End Sub

    ''' <summary>
    ''' Dispatches to one search by tableName. An unknown or empty name matches no case and leaves
    ''' the grid as it is. Each Search method catches its own exceptions, so this handler's Catch
    ''' mainly covers tableName being Nothing.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Select Case tableName.ToLower()
                Case "import"
                    Call SearchImport()
                Case "export"
                    Call SearchExport()
                Case "order"
                    Call SearchOrder()
                Case "salereturn"
                    Call SearchSaleReturn()
                Case "exportvendor"
                    Call SearchExportVendor()
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only a click on the order-number column opens an order; clicks elsewhere are ignored.
    ''' </summary>
    Private Sub dgResult_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgResult.CellContentClick
        Dim tableColumn As String = dgResult.Columns(e.ColumnIndex).Name
        If tableColumn.ToLower() = colOderNumber.Name.ToLower() Then
            Dim drSelect As DataGridViewRow
            ' The row is taken from CurrentRow, which a content click has already moved to the
            ' clicked row.
            drSelect = dgResult.CurrentRow

            ' The date cell must hold text CDate can parse; an empty cell becomes an empty string
            ' and makes CDate raise.
            Dim dateUpdateTime As Date = CDate(drSelect.Cells(colDate2.Name).Value & String.Empty)
            ' The order ID is read from the first grid column, so that column's position must not
            ' change.
            retID = drSelect.Cells(0).Value & String.Empty
            Dim bgrCommand As String = "frmOrder"
            ' The order form is built with the menu item found for the "frmOrder" command, so that
            ' entry must exist for the form to open.
            Dim itemMenu As MenuEntity = MenuBus.GetItemByCommand(bgrCommand)
            Dim orderForm As New frmOrder(itemMenu.itemID & String.Empty)
            mShowMDI(orderForm, ParentForm)
            ' The month picker is set to the row's date before LoadInfo runs, so the order loads
            ' with the picker already on its own period.
            orderForm.dtpMonth.Value = dateUpdateTime
            orderForm.LoadInfo(retID)
        End If
    End Sub
    ''' <summary>
    ''' Paints the selection light gray while the current cell is in the order-number column,
    ''' hinting that it can be clicked, and restores the saved colour on other columns. A Nothing
    ''' current cell, as during rebinding, is skipped.
    ''' </summary>
    Private Sub dgResult_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgResult.CurrentCellChanged
        If dgResult.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Dim tableColumn As String = dgResult.Columns(dgResult.CurrentCell.ColumnIndex).Name
        If tableColumn.ToLower() = colOderNumber.Name.ToLower() Then
            dgResult.DefaultCellStyle.SelectionBackColor = Color.LightGray
        Else
            dgResult.DefaultCellStyle.SelectionBackColor = oldColor
        End If
    End Sub

    ''' <summary>
    ''' Shows exactly one input box for the chosen criterion. Text criteria use txtSearch. Date and
    ''' amount boxes are moved and sized onto txtSearch's spot so all three occupy the same place. A
    ''' key matching no case, such as the placeholder, leaves visibility unchanged.
    ''' </summary>
    Private Sub cboSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        If Not CanLoad Then
            Exit Sub
        End If
        Dim strSearchKey As String
        Try

            strSearchKey = cboSearch.SelectedValue & String.Empty

            Select Case strSearchKey
                Case SearchODN, SearchObjectName, SearchDescription, SearchDetailDescription
                    txtSearch.Visible = True
                    txtSearchDate.Visible = False
                    txtSearchAmount.Visible = False
                Case SearchDate
                    txtSearchDate.Size = txtSearch.Size
                    txtSearchDate.Location = txtSearch.Location
                    ' Prefilled with today's date as text, so a date search can run at once; its
                    ' format follows the current culture.
                    txtSearchDate.Text = CStr(Now.Date)
                    txtSearchDate.Visible = True
                    txtSearch.Visible = False
                    txtSearchAmount.Visible = False
                Case SearchTotalAmount, SearchDetailAmount
                    txtSearchAmount.Size = txtSearch.Size
                    txtSearchAmount.Location = txtSearch.Location
                    ' Cleared so a previous amount never carries over into a new amount search.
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
    ''' Enter in the combo moves focus to whichever input is visible, checking the text box first,
    ''' then amount, then date.
    ''' </summary>
    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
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
    ''' Searches import vouchers of VoucherTypeID for month, year and the current user. An empty
    ''' visible input returns every voucher of the period instead of filtering, whatever criterion
    ''' is chosen.
    ''' </summary>
    Private Sub SearchImport()
        Dim dr As DataRow
        Dim arrRows() As DataRow
        Dim strSearchKey As String
        Dim dtAll As DataTable
        Try
            strSearchKey = cboSearch.SelectedValue & String.Empty
            ' Each of the three guards tests only the box that is showing, so a hidden box's
            ' leftover text cannot trigger or block a search.
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
                dtResult = ImportBus.SearchAll(VoucherTypeID, month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If
            If txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                dtResult = ImportBus.SearchAll(VoucherTypeID, month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If
            If txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                dtResult = ImportBus.SearchAll(VoucherTypeID, month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If

            Select Case strSearchKey
                Case SearchODN
                    ' The order number is filtered in memory. All vouchers of the period are
                    ' fetched, and matching rows are copied into a schema-only clone, so dtResult
                    ' keeps every column.
                    dtAll = ImportBus.SearchAll(VoucherTypeID, month, year, mUserID)
                    dtResult = dtAll.Clone()
                    ' Single quotes are doubled before LIKE escaping, so the pattern is a legal
                    ' filter literal. E.g. input "01" gives OderNumber LIKE '%01%', which matches
                    ' "PN0123" anywhere in the number.
                    arrRows = dtAll.Select("OderNumber LIKE '%" & mEscapeLikeText(txtSearch.Text.Trim.Replace("'", "''")) & "%'")
                    For Each dr In arrRows
                        dtResult.ImportRow(dr)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDate
                    ' Text that IsDate rejects runs no query, and the grid keeps its previous
                    ' result with no message.
                    If IsDate(txtSearchDate.Text) Then
                        dtResult = ImportBus.SearchByDate(VoucherTypeID, month, year, CDate(mGetDateSQL(txtSearchDate.Text)), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtResult
                    End If
                Case SearchObjectName
                    dtResult = ImportBus.SearchByObjectName(VoucherTypeID, month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchTotalAmount
                    ' The amount text goes through mGetNumBerSQL before the query, so the input
                    ' may carry the formatting that function accepts.
                    dtResult = ImportBus.SearchByTotalAmount(VoucherTypeID, month, year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDetailAmount
                    dtResult = ImportBus.SearchByDetailAmount(VoucherTypeID, month, year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDescription
                    dtResult = ImportBus.SearchByDescription(VoucherTypeID, month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDetailDescription
                    dtResult = ImportBus.SearchByDetailDescription(VoucherTypeID, month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors SearchImport against ExportBus. It has the same empty-input guards that return the
    ''' whole period, and the same in-memory order-number filter. Date, amount, name and description
    ''' criteria are queried with VoucherTypeID, month, year and the current user.
    ''' </summary>
    Private Sub SearchExport()
        Dim dr As DataRow
        Dim arrRows() As DataRow
        Dim strSearchKey As String
        Dim dtAll As DataTable
        Try
            strSearchKey = cboSearch.SelectedValue & String.Empty
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
                dtResult = ExportBus.SearchAll(VoucherTypeID, month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If
            If txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                dtResult = ExportBus.SearchAll(VoucherTypeID, month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If
            If txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                dtResult = ExportBus.SearchAll(VoucherTypeID, month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If

            Select Case strSearchKey
                Case SearchODN
                    dtAll = ExportBus.SearchAll(VoucherTypeID, month, year, mUserID)
                    dtResult = dtAll.Clone()
                    ' The order-number filter is built the same way as in SearchImport: quotes
                    ' doubled, then LIKE-escaped, then wrapped in % on both sides.
                    arrRows = dtAll.Select("OderNumber LIKE '%" & mEscapeLikeText(txtSearch.Text.Trim.Replace("'", "''")) & "%'")
                    For Each dr In arrRows
                        dtResult.ImportRow(dr)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDate
                    ' An unparseable date leaves the grid unchanged.
                    If IsDate(txtSearchDate.Text) Then
                        dtResult = ExportBus.SearchByDate(VoucherTypeID, month, year, CDate(mGetDateSQL(txtSearchDate.Text)), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtResult
                    End If
                Case SearchObjectName
                    dtResult = ExportBus.SearchByObjectName(VoucherTypeID, month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchTotalAmount
                    dtResult = ExportBus.SearchByTotalAmount(VoucherTypeID, month, year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDetailAmount
                    dtResult = ExportBus.SearchByDetailAmount(VoucherTypeID, month, year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDescription
                    dtResult = ExportBus.SearchByDescription(VoucherTypeID, month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDetailDescription
                    dtResult = ExportBus.SearchByDetailDescription(VoucherTypeID, month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists orders whose delivery date falls between the two pickers. Times are stripped with
    ''' .Date, so only calendar days are compared. It ignores tableName, month, year and the search
    ''' combo.
    ''' </summary>
    Private Sub SearchOrder()
        Try
            dtResult = OrderBus.ListByDeliveryDate(dtpFromDate.Value.Date, dtpToDate.Value.Date)
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = dtResult
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors SearchImport for sale returns through SaleReturnBus. None of its queries take a
    ''' voucher type, only month, year and the current user.
    ''' </summary>
    Private Sub SearchSaleReturn()
        Dim dr As DataRow
        Dim arrRows() As DataRow
        Dim strSearchKey As String
        Dim dtAll As DataTable
        Try
            strSearchKey = cboSearch.SelectedValue & String.Empty
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
                dtResult = SaleReturnBus.SearchAll(month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If
            If txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                dtResult = SaleReturnBus.SearchAll(month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If
            If txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                dtResult = SaleReturnBus.SearchAll(month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If

            Select Case strSearchKey
                Case SearchODN
                    dtAll = SaleReturnBus.SearchAll(month, year, mUserID)
                    dtResult = dtAll.Clone()
                    ' Copies only rows whose OderNumber contains the trimmed, escaped input; an
                    ' input matching nothing leaves an empty table with full columns.
                    arrRows = dtAll.Select("OderNumber LIKE '%" & mEscapeLikeText(txtSearch.Text.Trim.Replace("'", "''")) & "%'")
                    For Each dr In arrRows
                        dtResult.ImportRow(dr)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDate
                    ' As in the other searches, an invalid date text runs nothing and keeps the
                    ' last result.
                    If IsDate(txtSearchDate.Text) Then
                        dtResult = SaleReturnBus.SearchByDate(month, year, CDate(mGetDateSQL(txtSearchDate.Text)), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtResult
                    End If
                Case SearchObjectName
                    dtResult = SaleReturnBus.SearchByObjectName(month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchTotalAmount
                    dtResult = SaleReturnBus.SearchByTotalAmount(month, year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDetailAmount
                    dtResult = SaleReturnBus.SearchByDetailAmount(month, year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDescription
                    dtResult = SaleReturnBus.SearchByDescription(month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDetailDescription
                    dtResult = SaleReturnBus.SearchByDetailDescription(month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors SearchSaleReturn for vendor exports through ExportVendorBus. Its guards, in-memory
    ''' order-number filter and per-criterion queries follow the same rules, again with no voucher
    ''' type.
    ''' </summary>
    Private Sub SearchExportVendor()
        Dim dr As DataRow
        Dim arrRows() As DataRow
        Dim strSearchKey As String
        Dim dtAll As DataTable
        Try
            strSearchKey = cboSearch.SelectedValue & String.Empty
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
                dtResult = ExportVendorBus.SearchAll(month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If
            If txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                dtResult = ExportVendorBus.SearchAll(month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If
            If txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                dtResult = ExportVendorBus.SearchAll(month, year, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtResult
                Exit Sub
            End If

            Select Case strSearchKey
                Case SearchODN
                    dtAll = ExportVendorBus.SearchAll(month, year, mUserID)
                    dtResult = dtAll.Clone()
                    ' The pattern is built as in the other order-number filters, so % and other
                    ' LIKE wildcards typed by the user are escaped before matching.
                    arrRows = dtAll.Select("OderNumber LIKE '%" & mEscapeLikeText(txtSearch.Text.Trim.Replace("'", "''")) & "%'")
                    For Each dr In arrRows
                        dtResult.ImportRow(dr)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDate
                    ' No query runs for text IsDate rejects, and the previous rows stay bound.
                    If IsDate(txtSearchDate.Text) Then
                        dtResult = ExportVendorBus.SearchByDate(month, year, CDate(mGetDateSQL(txtSearchDate.Text)), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtResult
                    End If
                Case SearchObjectName
                    dtResult = ExportVendorBus.SearchByObjectName(month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchTotalAmount
                    dtResult = ExportVendorBus.SearchByTotalAmount(month, year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDetailAmount
                    dtResult = ExportVendorBus.SearchByDetailAmount(month, year, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDescription
                    dtResult = ExportVendorBus.SearchByDescription(month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
                Case SearchDetailDescription
                    dtResult = ExportVendorBus.SearchByDetailDescription(month, year, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtResult
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click 'Thêm

    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click 'Sửa

    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click 'Xóa

    End Sub

    Private Sub mnuShortKey_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Copy.Click 'Sao chép

    End Sub

    Private Sub mnuShortKey_Pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Pre.Click 'Trước đó

    End Sub

    Private Sub mnuShortKey_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Next.Click 'Sau đó

    End Sub

    ''' <summary>
    ''' The Search shortcut does the same as the search button, including its tableName dispatch.
    ''' </summary>
    Private Sub mnuShortKey_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Search.Click 'Tìm kiếm
        Call btnSearch_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_App_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_App.Click 'Duyệt

    End Sub

    ''' <summary>
    ''' The Print shortcut routes to the print button's handler.
    ''' </summary>
    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click 'In
        Call btnPrint_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click 'Lưu

    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click 'Bỏ qua

    End Sub

    ''' <summary>
    ''' The Exit shortcut clears retID and closes, as the exit button does.
    ''' </summary>
    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click 'Thoát
        Call btnExit_Click(sender, e)
    End Sub

    Private Sub mnuShortKey_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_OK.Click 'Đồng ý

    End Sub

    Private Sub mnuShortKey_AddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_AddDetail.Click

    End Sub

    Private Sub mnuShortKey_DeleteDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_DeleteDetail.Click

    End Sub

    ''' <summary>
    ''' Always runs the delivery-date order listing, whatever tableName the form was built with; it
    ''' is also the form's first fill at load.
    ''' </summary>
    Private Sub btnExcute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcute.Click
        Call SearchOrder()
    End Sub

End Class
