' Shows a receivable detail ledger for a date range in a grid, one object at a time, with opening,
' arising and closing totals. The caller passes in the full report table. On load, the object
' combo is filled from rows marked IsTypeCode '0'. Selecting an object copies that object's rows
' into a per-object table, which drives the grid and the totals. A search box then filters that
' per-object table into a third table by code, description, date or amount. Clicking a number cell
' opens the source document's own form, Reload fetches the report again, and Print sends the whole
' report table to a Crystal report viewer.
Imports BussinessTier
Imports BussinessTier.ReportBus
Imports BussinessTier.GlobalBus
Imports EntityTier
Imports EntityTier.ReportEntity
Imports SMmodule.SMmodule
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmReceivableDetailBook_View
    ''' <summary>
    ''' Cleared when Exit is pressed; nothing shown here sets it to any other value.
    ''' </summary>
    Public retID As String = String.Empty
    ''' <summary>
    ''' Full report table for every object. It comes from the constructor or from LoadDataResult and
    ''' is never filtered in place.
    ''' </summary>
    Private dtResult As DataTable
    ''' <summary>
    ''' Rows of the object selected in cboObject, rebuilt by MergerTable. An empty search puts the
    ''' grid back on this table.
    ''' </summary>
    Private dtSearch As New DataTable
    Private dtTmp As New DataTable ' su dung trong qua trinh filter
    ''' <summary>
    ''' Original grid selection color, saved on load so CurrentCellChanged can restore it after
    ''' highlighting the number column.
    ''' </summary>
    Private cboItemBack As System.Drawing.Color
    ''' <summary>
    ''' Type codes used as values in cboSearch. cboSearch_SelectedIndexChanged and BtnSearch_Click
    ''' switch on them to pick the input box and the filter.
    ''' </summary>
    Private strTypeM As String = "Export"
    Private strTypeT As String = "Import"
    Private strTypeP As String = "Receipt"
    Private strTypeG As String = "PaymentCash"
    Private strTypeC As String = "IncurredVendor"
    Private strTypeR As String = "SaleReturn"
    Private strTypeV As String = "ImportVendor"
    ''' <summary>
    ''' Guard flags: bLoad1 for cboSearch and bLoad2 for cboObject stay False while their combo is
    ''' being filled, so the change handlers ignore the events raised during loading.
    ''' </summary>
    Private bLoad1 As Boolean = False
    Private bLoad2 As Boolean = False
    Private strType As String = String.Empty
    Private strPrint As String = String.Empty
    Private dFromDate As DateTime
    Private dToDate As DateTime
    Private strLang As String = String.Empty
    ''' <summary>
    ''' Object and store filters, passed back to the report query on Reload.
    ''' </summary>
    Public strObject As String = String.Empty
    Public strAccDt1 As String = String.Empty
    Public strStoreID As String = String.Empty
    Private strAccType As String = String.Empty
    ''' <summary>
    ''' With this constructor dtResult stays Nothing, so SetupVisiStyle and MergerTable return at
    ''' once and the grid has no data.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Stores the prepared report table and its parameters; nothing is bound to the grid until Load
    ''' runs.
    ''' </summary>
    Public Sub New(ByVal _tb As DataTable, ByVal _fromDate As DateTime, ByVal _toDate As DateTime, ByVal _sType As String, ByVal _lang As String, ByVal _strObject As String, ByVal _strStoreID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)

        dtResult = _tb
        dFromDate = _fromDate
        dToDate = _toDate
        strType = _sType
        strLang = _lang

        strObject = _strObject
        strStoreID = _strStoreID


    End Sub
    Private Sub ReceivableDetailBook_View_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resets the shared working date to server time, replacing the accounting date the grid
        ' click set when it opened a source document.
        mDateWorking = getServerDatetime()
    End Sub
    Private Sub frmReceivableDetailBook_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The full table is bound first. SetupVisiStyle then selects the first object, which
        ' rebinds the grid to that object's rows, so the full table stays visible only when there
        ' are no object rows.
        mFillTitleControl(Me, mStrLang)
        cboItemBack = dgResult.DefaultCellStyle.SelectionBackColor
        dgResult.ReadOnly = True
        dgResult.AutoGenerateColumns = False
        dgResult.DataSource = dtResult
        ' Gan bien tong hop
        lblFromDate_value.Text = dFromDate.ToString(FormatDateReturnToForm)
        lblToDate_value.Text = dToDate.ToString(FormatDateReturnToForm)
        LoadCboSearch()
        SetupVisiStyle()
        ' The shortcut menu is attached to the form but drawn with zero opacity, so it does not
        ' show when it opens.
        Me.ContextMenuStrip = cMenuShortKey
        Me.cMenuShortKey.Opacity = 0
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        retID = String.Empty
        Me.Close()

    End Sub
    Private Sub dgResult_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgResult.CellContentClick
        ' Header clicks arrive with RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim sColName As String = dgResult.Columns(e.ColumnIndex).Name
        Dim frm As Form
        Dim objMName As String = String.Empty
        Dim objMenu As MenuEntity
        Dim tb As DataTable
        Dim strID As String = String.Empty
        ' Only the number column acts as a link to the source document.
        If sColName.ToLower = colNumber.Name.ToLower Then
            tb = dgResult.DataSource

            ' The clicked grid row's bound data row is used, so this holds in any sort order.
            Dim r As DataRow = CType(dgResult.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            strID = r.Item(ReportBus.colRpt_ReceivableDetailBook_ID) & String.Empty
            ' The shared working date becomes the row's accounting date before the document form
            ' opens; FormClosing sets it back to server time.
            mDateWorking = r.Item(ReportBus.colRpt_ReceivableDetailBook_AccDate)

            ' The ID is tried against each document kind in turn, and the first lookup that finds
            ' it decides which form opens, so the order matters if an ID exists in more than one
            ' kind. Example: an ID found by ImportBus but not by ExportBus opens frmImport.
            If ExportBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.ExportEntity = ExportBus.GetItemByKey(strID)

                objMName = "Export"
                objMenu = MenuBus.GetItemByCommand(objMName)
                ' The menu item ID for the command name is passed to the form. Document forms
                ' receive the ID twice: strIDMaster before mShowMDI shows them under this form's
                ' MDI parent, then LoadInfo afterwards.
                Dim frm1 As New frmExport(objMenu.itemID & String.Empty)
                frm1.strIDMaster = strID


                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.LoadInfo(strID)

                Exit Sub


            ElseIf ImportBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.ImportEntity = ImportBus.GetItemByKey(strID)

                objMName = "Import"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmImport(objMenu.itemID & String.Empty)
                frm1.strIDMaster = strID

                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.LoadInfo(strID)
                Exit Sub


            ElseIf OrderBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.OrderEntity = OrderBus.GetItemByKey(strID)

                objMName = "Order"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmOrder(objMenu.itemID & String.Empty)
                frm1.strIDMaster = strID


                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.LoadInfo(strID)

                Exit Sub

            ElseIf SaleReturnBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.SaleReturnEntity = SaleReturnBus.GetItemByKey(strID)

                objMName = "SaleReturn"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmSaleReturn(objMenu.itemID & String.Empty)
                frm1.strIDMaster = strID


                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.LoadInfo(strID)

                Exit Sub

            ElseIf ExportVendorBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.ExportVendorEntity = ExportVendorBus.GetItemByKey(strID)

                objMName = "ExportVendor"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmExportVendor(objMenu.itemID & String.Empty)
                frm1.strIDMaster = strID


                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.LoadInfo(strID)

                Exit Sub

            ElseIf ReceiptBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.ReceiptEntity = ReceiptBus.GetItemByKey(strID)

                objMName = "Receipt"
                objMenu = MenuBus.GetItemByCommand(objMName)
                ' Voucher forms (receipts, payments and debit entries) open on their list, and the
                ' voucher is chosen with SelectListViewItem instead of LoadInfo.
                Dim frm1 As New frmReceipt(objMenu.itemID & String.Empty)

                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.SelectListViewItem(strID)

                Exit Sub
            ElseIf ReceiptBankBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.ReceiptBankEntity = ReceiptBankBus.GetItemByKey(strID)

                objMName = "ReceiptBank"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmReceiptBank(objMenu.itemID & String.Empty)

                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.SelectListViewItem(strID)

                Exit Sub

            ElseIf PaymentBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.PaymentEntity = PaymentBus.GetItemByKey(strID)

                objMName = "PaymentCash"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmPayment(objMenu.itemID & String.Empty)

                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.SelectListViewItem(strID)

                Exit Sub

            ElseIf PaymentBankBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.PaymentBankEntity = PaymentBankBus.GetItemByKey(strID)

                objMName = "PaymentBank"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmPaymentBank(objMenu.itemID & String.Empty)

                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.SelectListViewItem(strID)

                Exit Sub
            ElseIf AddDebitCustomerBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.AddDebitCustomerEntity = AddDebitCustomerBus.GetItemByKey(strID)

                objMName = "CreateDebit"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmAddDebitCustomer(objMenu.itemID & String.Empty)

                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.SelectListViewItem(strID)

                Exit Sub

            ElseIf AddDebitVendorBus.GetItemByKey(strID) IsNot Nothing Then
                Dim obj As EntityTier.AddDebitVendorEntity = AddDebitVendorBus.GetItemByKey(strID)

                objMName = "IncurredVendor"
                objMenu = MenuBus.GetItemByCommand(objMName)
                Dim frm1 As New frmAddDebitVendor(objMenu.itemID & String.Empty)

                frm = frm1
                mShowMDI(frm, Me.ParentForm)
                frm1 = frm
                frm1.SelectListViewItem(strID)

                Exit Sub

            End If


        End If
    End Sub
    Private Sub dgResult_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgResult.CurrentCellChanged
        If dgResult.CurrentCell Is Nothing Then Exit Sub
        Dim sColName As String = dgResult.Columns(dgResult.CurrentCell.ColumnIndex).Name
        ' A light gray selection sets the number column apart from other cells; any other column
        ' gets the saved color back.
        If sColName.ToLower = colNumber.Name.ToLower Then
            dgResult.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightGray
        Else
            dgResult.DefaultCellStyle.SelectionBackColor = cboItemBack
        End If
    End Sub
    ''' <summary>
    ''' Fills the search-type combo with four entries. bLoad1 stays False meanwhile, so filling the
    ''' combo does not run the change handler.
    ''' </summary>
    Private Sub LoadCboSearch()
        Dim lst As New ArrayList
        bLoad1 = False
        Dim item As ObjectForComboBox
        item = New ObjectForComboBox(strTypeM, "Phiếu nhập kho", "Export") : lst.Add(item)
        item = New ObjectForComboBox(strTypeT, "Phiếu xuất kho", "Import") : lst.Add(item)
        item = New ObjectForComboBox(strTypeC, "Công nợ chi tiền", "CreateDebit") : lst.Add(item)
        item = New ObjectForComboBox(strTypeV, "Phiếu trả tiền", "ExportVendor") : lst.Add(item)
        mLoadComboBox(cboSearch, lst, colComboBox_ID, colComboBox_Display, colComboBox_Display)
        bLoad1 = True
    End Sub
    Private Sub cboSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        ' Enter moves focus to whichever input box the chosen search type made visible, checked in
        ' text, amount, date order.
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
    Private Sub cboSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        If bLoad1 = False Then Exit Sub
        Try
            Dim id As String = cboSearch.SelectedValue & String.Empty
            ' The date and amount boxes take the text box's position and size, so each case leaves
            ' one input showing in that spot.
            Select Case id
                Case strTypeM, strTypeP, strTypeR, strTypeV
                    txtSearch.Visible = True
                    txtSearchDate.Visible = False
                    txtSearchAmount.Visible = False
                Case strTypeT
                    txtSearchDate.Size = txtSearch.Size
                    txtSearchDate.Location = txtSearch.Location
                    ' The date box starts at today's date, while the amount box below is cleared.
                    txtSearchDate.Text = Now.Date
                    txtSearchDate.Visible = True
                    txtSearch.Visible = False
                    txtSearchAmount.Visible = False
                Case strTypeG, strTypeC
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
    Private Sub SetupVisiStyle()
        If dtResult Is Nothing Then Exit Sub
        bLoad2 = False
        Dim lst As New ArrayList
        ' Rows whose IsTypeCode is '0' supply the object list. Each item's value is the object
        ' code and its text is "code-name"; code C1 with name North gives C1-North.
        Dim sFilter As String = "IsTypeCode ='0'"
        Dim rows As DataRow() = dtResult.Select(sFilter)
        Dim obj As ObjectForComboBox
        Dim sDisplay As String = String.Empty
        For Each r As DataRow In rows
            sDisplay = r(ObjectBus.colObject_IDCode) & "-" & r(ObjectBus.colObject_Name)
            obj = New ObjectForComboBox(r(ObjectBus.colObject_IDCode) & String.Empty, sDisplay, sDisplay)
            lst.Add(obj)
        Next
        If lst.Count > 0 Then
            mLoadComboBox(cboObject, lst, colComboBox_ID, colComboBox_Display, colComboBox_Display)

        End If
        ' The index is cleared while bLoad2 is False, so no merge runs. The guard is then lifted
        ' and setting index 0 raises SelectedIndexChanged, which merges the first object. With no
        ' object rows the combo is not refilled and no merge happens.
        cboObject.SelectedIndex = -1
        bLoad2 = True
        If lst.Count > 0 Then
            cboObject.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Builds dtSearch from the chosen object's rows and fills the balance labels.
    ''' </summary>
    Private Sub MergerTable(ByVal _objID As String)
        If dtResult Is Nothing Then Exit Sub
        Dim dOpenDebit, dOpenCredit, dSubTotalDebit, dSubTotalCredit, dSubBalDebit, dSubBalCredit As Double
        dOpenDebit = 0
        dOpenCredit = 0
        dSubTotalDebit = 0
        dSubTotalCredit = 0
        dSubBalDebit = 0
        dSubBalCredit = 0
        ' Init table
        dtSearch = dtResult.Clone

        Dim row As DataRow
        Dim rows As DataRow()
        ' Rows are matched on the ObjectName column and ordered by accounting date. Quotes are
        ' doubled so that a value containing an apostrophe still parses in the filter.
        rows = dtResult.Select("ObjectName ='" & _objID.Replace("'", "''") & "'", colRpt_ReceivableDetailBook_AccDate)
        For Each row In rows

            dtSearch.ImportRow(row)
            ' Arising debit and credit count only rows whose IsTypeCode is true; other imported
            ' rows appear in the grid but are left out of the sums.
            If CBool(row.Item(ReportBus.colRpt_ReceivableDetailBook_IsTypeCode)) Then
                dSubTotalDebit += row.Item(ReportBus.colRpt_ReceivableDetailBook_Debit)
                dSubTotalCredit += row.Item(ReportBus.colRpt_ReceivableDetailBook_Credit)
            End If
        Next
        dgResult.AutoGenerateColumns = False
        dgResult.DataSource = dtSearch
        Dim r1 As DataRow
        ' After the loop, row still holds the last row iterated, the latest by accounting date, so
        ' the opening and closing balances come from it. With no matches row is Nothing and the
        ' fallback select runs; if that also finds nothing, all balances stay zero.
        If row IsNot Nothing Then
            dOpenDebit = row.Item(ReportBus.colRpt_ReceivableDetailBook_OpenDebit)
            dOpenCredit = row.Item(ReportBus.colRpt_ReceivableDetailBook_OpenCredit)
            dSubBalDebit = row.Item(ReportBus.colRpt_ReceivableDetailBook_CloseDebit)
            dSubBalCredit = row.Item(ReportBus.colRpt_ReceivableDetailBook_CloseCredit)
        Else
            rows = dtResult.Select("ObjectName ='" & _objID.Replace("'", "''") & "'")
            If rows.Length > 0 Then
                r1 = rows(0)
                dOpenDebit = r1.Item(ReportBus.colRpt_ReceivableDetailBook_OpenDebit)
                dOpenCredit = r1.Item(ReportBus.colRpt_ReceivableDetailBook_OpenCredit)
                dSubBalDebit = r1.Item(ReportBus.colRpt_ReceivableDetailBook_CloseDebit)
                dSubBalCredit = r1.Item(ReportBus.colRpt_ReceivableDetailBook_CloseCredit)

            End If
        End If
        lblOpenDebit_value.Text = mFormatNumber(dOpenDebit, 0)
        lblOpenCredit_value.Text = mFormatNumber(dOpenCredit, 0)
        lblArisingDebit_value.Text = mFormatNumber(dSubTotalDebit, 0)
        lblArisingCredit_value.Text = mFormatNumber(dSubTotalCredit, 0)

        lblCloseDebit_value.Text = mFormatNumber(dSubBalDebit, 0)
        lblCloseCredit_value.Text = mFormatNumber(dSubBalCredit, 0)
        ' Remaining balance is closing debit minus closing credit. A closing debit of 1,500,000
        ' and a credit of 400,000 give 1,100,000 before formatting, and a negative result means
        ' credit exceeds debit.
        lblRemain_value.Text = mFormatNumber(dSubBalDebit - dSubBalCredit, 0)
    End Sub


    Private Sub cboObject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboObject.SelectedIndexChanged
        ' Ignored while SetupVisiStyle refills the combo. The selected value is the object code
        ' from the combo item.
        If bLoad2 = False Then Exit Sub

        Try
            Dim _ObjID As String = cboObject.SelectedValue & String.Empty

            MergerTable(_ObjID)
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim row As DataRow
        Dim strSearchType As String = cboSearch.SelectedValue & String.Empty
        ' An empty visible input clears the search by rebinding the grid to the whole
        ' selected-object table.
        If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then

            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = dtSearch
            Exit Sub
        ElseIf txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then

            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = dtSearch
            Exit Sub
        ElseIf txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then

            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = dtSearch
            Exit Sub
        End If
        If dtSearch.Rows.Count = 0 Then Exit Sub
        ' Init table
        dtTmp = dtSearch.Clone

        Select Case strSearchType
            Case strTypeM
                ' Substring match on the document code: typing 01 matches every code that contains
                ' 01 anywhere.
                Dim rows As DataRow() = dtSearch.Select(colRpt_ReceivableDetailBook_IDCode & " like '%" & txtSearch.Text.Replace("'", "''") & "%'")
                For Each row In rows
                    dtTmp.ImportRow(row)
                Next


                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtTmp
            Case strTypeV
                Dim rows As DataRow() = dtSearch.Select("Description like '%" & txtSearch.Text.Replace("'", "''") & "%'")
                For Each row In rows
                    dtTmp.ImportRow(row)
                Next

                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtTmp
            Case strTypeT
                ' The date type compares the accounting date for equality with the text in the
                ' date box.
                Dim rows As DataRow() = dtSearch.Select(colRpt_ReceivableDetailBook_AccDate & "='" & txtSearchDate.Text.Replace("'", "''") & "'")
                For Each row In rows
                    dtTmp.ImportRow(row)
                Next

                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtTmp
            Case strTypeC
                ' The amount type matches rows whose debit or credit equals the entered amount, so
                ' 500000 finds both a 500000 debit and a 500000 credit.
                Dim rows As DataRow() = dtSearch.Select(colRpt_ReceivableDetailBook_Debit & "='" & txtSearchAmount.Text.Replace("'", "''") & "' or " & colRpt_ReceivableDetailBook_Credit & "='" & txtSearchAmount.Text.Replace("'", "''") & "'")
                For Each row In rows
                    dtTmp.ImportRow(row)
                Next

                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtTmp

        End Select
    End Sub
    ''' <summary>
    ''' Shared by all three input boxes: Enter runs the search, and the Up arrow returns focus to
    ''' the search-type combo.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown, txtSearchDate.KeyDown, txtSearchAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            cboSearch.Focus()
        End If
    End Sub
    Private Sub PrintToExcelFile()
        Dim rpt As ReportDocument = Nothing
        Dim frm As frmReportViewer = Nothing
        Try
            ' The shared waiting form is created on first use and reused afterwards. DoEvents lets
            ' it paint before the slow report work starts.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            Dim ds As DataSet
            Dim strTitle As String = "Sổ chi tiết công nợ phải thu"
            Dim strFileName As String
            rpt = New ReportDocument
            frm = New frmReportViewer
            ds = New DataSet
            strFileName = String.Empty
            ds.Tables.Add(mTable_CompanyInfo.Copy)
            ' The report receives the company info table and a copy of the full report table for
            ' all objects, not the grid's filtered rows.
            ds.Tables.Add(dtResult.Copy)
            strFileName = "rptReceivableDetailBook.rpt"
            ' The .rpt file is loaded from the report folder; if the load throws, control lands in
            ' the Catch.
            rpt.Load(mStrReportFolder & "\" & strFileName)
            rpt.SetDataSource(ds)
            frm.CrystalReportViewer1.ReportSource = rpt
            mShowReportViewer(rpt, "screen", frm)
        Catch ex As Exception
            ' On failure the viewer and report are released here; on success they are left to the
            ' viewer.
            If frm IsNot Nothing Then frm.Dispose()
            If rpt IsNot Nothing Then rpt.Close() : rpt.Dispose()
            mShowException(ex)
        Finally
            ' The waiting form is hidden rather than disposed, so the next call reuses it.
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintToExcelFile()

    End Sub
    Private Sub LoadDataResult()
        ' Fetches the report again with the same dates, object and store, scoped to the current
        ' user.
        dtResult = ReportBus.TableRpt_ReceivableDetailBook_Some(dFromDate, dToDate, strObject, mUserID, strStoreID)
    End Sub
    Private Sub btnReload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Try
            ' ---------- Before -----------------
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            ' ------------ Handle here --------------
            LoadDataResult()
            ' Merges the selected object again against the new data. The object list itself is not
            ' rebuilt, so only objects already in the combo can be shown.
            cboObject_SelectedIndexChanged(sender, e)
            ' ------------ After -------------
        Catch ex As Exception
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
End Class
