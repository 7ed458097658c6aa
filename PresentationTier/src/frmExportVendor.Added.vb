Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule

''' <summary>
''' The rest of frmExportVendor: the designer part that builds the controls the form declares
''' (InitializeComponent), the opening of the month's list, and the helpers the voucher code calls
''' (mode switch, grid set-up, list of the vendor's vouchers to return goods from, blank line, line
''' totals).
''' </summary>
Partial Public Class frmExportVendor
    ' Modes the save compares with the upper-cased strMode.
    Private Class common
        Public Const ADD_STATE As String = "ADD"
        Public Const EDIT_STATE As String = "EDIT"
        Public Const VIEW_STATE As String = "VIEW"
    End Class

    ' Line fields the save writes that the declared columns lack, and the voucher note the
    ' reset writes.
    Friend WithEvents colTaxRate As UserCtr.NumberCol
    Friend WithEvents colTaxAmount As UserCtr.NumberCol_Amount
    Friend WithEvents txtNote As System.Windows.Forms.TextBox

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Label4 = New Label : Label3 = New Label : Label2 = New Label : Label1 = New Label
        panTop = New Panel : PictureBox1 = New PictureBox : lblExportVendor = New Label : dtpMonth = New DateTimePicker
        panMaster = New Panel : lblNumber = New Label : txtNumber = New TextBox : lblVendor = New Label
        txtObjectID = New UserCtr.ListTextBox : txtObjectName = New TextBox : lblAddress = New Label : txtAddress = New TextBox
        lblDeliverer = New Label : txtDeliverer = New TextBox : lblContent = New Label : txtContent = New TextBox
        lblDocument = New Label : txtDocument = New TextBox : txtDat = New UserCtr.DateTextBox : lblByImport = New Label
        cboImport = New ComboBox : lblStore = New Label : lblStoreName_value = New Label : txtNote = New TextBox
        panDetail = New Panel : tabDetail = New TabControl : tabExportDetail = New TabPage : dgDetail = New UserCtr.DataGridView
        lblInformation = New Label : lblSumAmount = New Label : lblProAmount_value = New Label
        btnAdd = New Button : btnCopy = New Button : btnEdit = New Button : btnDelete = New Button : btnExit = New Button
        btnPre = New Button : btnNext = New Button : btnSearch = New Button : btnPrint = New Button
        colProductID = New DataGridViewTextBoxColumn : colCode = New DataGridViewTextBoxColumn
        colProductName = New DataGridViewTextBoxColumn : colUnit = New DataGridViewTextBoxColumn
        colStoreID = New DataGridViewTextBoxColumn : colQuantity = New UserCtr.NumberCol_Quantity
        colUnitPrice = New UserCtr.NumberCol_Price : colAmount = New UserCtr.NumberCol_Amount
        colQtyInven = New DataGridViewTextBoxColumn : colQuantity2 = New UserCtr.NumberCol_Quantity
        colUnit2 = New DataGridViewTextBoxColumn : colNote = New DataGridViewTextBoxColumn
        colTaxRate = New UserCtr.NumberCol : colTaxAmount = New UserCtr.NumberCol_Amount
        cMenu = New ContextMenuStrip(components) : mnuItem_Delete = New ToolStripMenuItem
        mnuItem_CopyRow = New ToolStripMenuItem : mnuItem_InsertRow = New ToolStripMenuItem
        cMenuShortKey = New ContextMenuStrip(components)
        mnuShortKey_Add = New ToolStripMenuItem : mnuShortKey_Edit = New ToolStripMenuItem : mnuShortKey_Delete = New ToolStripMenuItem
        mnuShortKey_Copy = New ToolStripMenuItem : mnuShortKey_Pre = New ToolStripMenuItem : mnuShortKey_Next = New ToolStripMenuItem
        mnuShortKey_Search = New ToolStripMenuItem : mnuShortKey_App = New ToolStripMenuItem : mnuShortKey_Print = New ToolStripMenuItem
        mnuShortKey_Save = New ToolStripMenuItem : mnuShortKey_Cancel = New ToolStripMenuItem : mnuShortKey_Exit = New ToolStripMenuItem
        mnuShortKey_OK = New ToolStripMenuItem : mnuShortKey_AddDetail = New ToolStripMenuItem : mnuShortKey_DeleteDetail = New ToolStripMenuItem
        SuspendLayout()

        ' Frame: four thin bars on the edges, the title bar, the voucher fields, then the lines.
        For Each bar As Label In New Label() {Label4, Label3, Label2, Label1}
            bar.BackColor = Color.LightBlue : bar.Size = New Size(6, 6)
        Next
        Label4.Dock = DockStyle.Right : Label3.Dock = DockStyle.Left : Label2.Dock = DockStyle.Bottom : Label1.Dock = DockStyle.Top
        panTop.Dock = DockStyle.Top : panTop.Height = 40
        lblExportVendor.Location = New Point(2, 1) : lblExportVendor.Size = New Size(400, 30) : lblExportVendor.Text = "Return to vendor"
        lblExportVendor.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold)
        dtpMonth.Location = New Point(477, 7) : dtpMonth.Format = DateTimePickerFormat.Custom : dtpMonth.CustomFormat = "MM/yyyy"
        dtpMonth.ShowUpDown = True : dtpMonth.Width = 90
        PictureBox1.Location = New Point(1, 34) : PictureBox1.Size = New Size(990, 3)
        panTop.Controls.AddRange(New Control() {lblExportVendor, dtpMonth, PictureBox1})

        panMaster.Location = New Point(8, 48) : panMaster.Size = New Size(993, 140)
        Dim fields As Control()() = { _
            New Control() {lblNumber, txtNumber, lblVendor, txtObjectID}, New Control() {lblContent, txtContent, Nothing, txtObjectName}, _
            New Control() {lblDocument, txtDocument, lblAddress, txtAddress}, New Control() {lblByImport, cboImport, lblDeliverer, txtDeliverer}, _
            New Control() {lblStore, lblStoreName_value, Nothing, txtDat}}
        For intRow As Integer = 0 To fields.Length - 1
            For intCol As Integer = 0 To 3
                Dim ctl As Control = fields(intRow)(intCol)
                If ctl Is Nothing Then Continue For
                ctl.Location = New Point(10 + (intCol \ 2) * 480 + (intCol Mod 2) * 110, 8 + intRow * 25)
                ctl.Size = New Size(IIf(intCol Mod 2 = 0, 105, 350), 21)
                panMaster.Controls.Add(ctl)
            Next
        Next
        txtObjectName.Location = New Point(720, 33) : txtObjectName.Width = 230 : txtObjectID.Width = 120
        txtDat.Location = New Point(600, 108) : txtDat.Width = 100
        txtNumber.ReadOnly = True : txtNumber.TabStop = False
        cboImport.DropDownStyle = ComboBoxStyle.DropDownList
        txtNote.Visible = False : panMaster.Controls.Add(txtNote)
        lblNumber.Text = "Number" : lblVendor.Text = "Vendor" : lblContent.Text = "Description" : lblDocument.Text = "Document"
        lblAddress.Text = "Address" : lblByImport.Text = "Bought by" : lblDeliverer.Text = "Deliverer" : lblStore.Text = "Store"

        colProductID.DataPropertyName = "ProductID" : colCode.DataPropertyName = "Code"
        colProductName.DataPropertyName = "Description" : colUnit.DataPropertyName = "UnitID"
        colStoreID.DataPropertyName = "StoreID" : colQuantity.DataPropertyName = "Quantity"
        colUnitPrice.DataPropertyName = "UnitPrice" : colAmount.DataPropertyName = "Amount"
        colQtyInven.DataPropertyName = "QtyInven" : colQuantity2.DataPropertyName = "Quantity2"
        colUnit2.DataPropertyName = "UnitID2" : colNote.DataPropertyName = "Note"
        colTaxRate.DataPropertyName = "TaxRate" : colTaxAmount.DataPropertyName = "TaxAmount"
        Dim columns As DataGridViewColumn() = {colProductID, colCode, colProductName, colUnit, colStoreID, colQuantity, _
            colUnitPrice, colAmount, colQtyInven, colQuantity2, colUnit2, colNote, colTaxRate, colTaxAmount}
        Dim names As String() = {"colProductID", "colCode", "colProductName", "colUnit", "colStoreID", "colQuantity", _
            "colUnitPrice", "colAmount", "colQtyInven", "colQuantity2", "colUnit2", "colNote", "colTaxRate", "colTaxAmount"}
        For intCol As Integer = 0 To columns.Length - 1
            columns(intCol).Name = names(intCol) : columns(intCol).HeaderText = columns(intCol).DataPropertyName
        Next
        colProductName.Width = 200
        dgDetail.Columns.AddRange(columns)
        dgDetail.Dock = DockStyle.Fill : dgDetail.ContextMenuStrip = cMenu
        tabExportDetail.Controls.Add(dgDetail) : tabExportDetail.Text = "Lines"
        tabDetail.Controls.Add(tabExportDetail) : tabDetail.Location = New Point(7, 6) : tabDetail.Size = New Size(980, 200)
        panDetail.Location = New Point(8, 192) : panDetail.Size = New Size(993, 270)
        panDetail.Controls.Add(tabDetail)
        Dim buttons As Button() = {btnAdd, btnCopy, btnEdit, btnDelete, btnPre, btnNext, btnSearch, btnPrint, btnExit}
        Dim captions As String() = {"Add", "Copy", "Edit", "Delete", "Previous", "Next", "Search", "Print", "Close"}
        For intCol As Integer = 0 To buttons.Length - 1
            buttons(intCol).Location = New Point(125 + intCol * 80, 237) : buttons(intCol).Size = New Size(78, 24)
            buttons(intCol).Text = captions(intCol) : buttons(intCol).TabIndex = intCol
            panDetail.Controls.Add(buttons(intCol))
        Next
        lblInformation.Location = New Point(7, 212) : lblInformation.Size = New Size(600, 20)
        lblSumAmount.Location = New Point(700, 212) : lblSumAmount.Size = New Size(100, 20) : lblSumAmount.Text = "Total"
        lblProAmount_value.Location = New Point(800, 212) : lblProAmount_value.Size = New Size(180, 20)
        lblProAmount_value.TextAlign = ContentAlignment.MiddleRight
        panDetail.Controls.AddRange(New Control() {lblInformation, lblSumAmount, lblProAmount_value})

        cMenu.Items.AddRange(New ToolStripItem() {mnuItem_Delete, mnuItem_CopyRow, mnuItem_InsertRow})
        mnuItem_Delete.ShortcutKeys = Keys.F8 : mnuItem_CopyRow.ShortcutKeys = Keys.F3 : mnuItem_InsertRow.ShortcutKeys = Keys.F6
        Dim shortKeys As ToolStripMenuItem() = {mnuShortKey_Add, mnuShortKey_Edit, mnuShortKey_Delete, mnuShortKey_Copy, _
            mnuShortKey_Pre, mnuShortKey_Next, mnuShortKey_Search, mnuShortKey_App, mnuShortKey_Print, mnuShortKey_Save, _
            mnuShortKey_Cancel, mnuShortKey_Exit, mnuShortKey_OK, mnuShortKey_AddDetail, mnuShortKey_DeleteDetail}
        Dim shortcuts As Keys() = {Keys.N, Keys.M, Keys.D, Keys.Y, Keys.Left, Keys.Right, Keys.F, Keys.A, Keys.P, Keys.S, _
            Keys.Z, Keys.Q, Keys.K, Keys.F4, Keys.F8}
        For intItem As Integer = 0 To shortKeys.Length - 1
            shortKeys(intItem).ShortcutKeys = Keys.Control Or shortcuts(intItem)
        Next
        cMenuShortKey.Items.AddRange(shortKeys)

        ' Each control is named after its field, as the designer would name it.
        For Each fld As Reflection.FieldInfo In GetType(frmExportVendor).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim obj As Object = fld.GetValue(Me)
            If TypeOf obj Is Control Then CType(obj, Control).Name = fld.Name.TrimStart("_"c)
            If TypeOf obj Is ToolStripItem Then CType(obj, ToolStripItem).Name = fld.Name.TrimStart("_"c)
            If TypeOf obj Is DataGridViewColumn AndAlso CType(obj, DataGridViewColumn).Name = String.Empty Then CType(obj, DataGridViewColumn).Name = fld.Name.TrimStart("_"c)
        Next
        ClientSize = New Size(1008, 469)
        Controls.AddRange(New Control() {panDetail, panMaster, panTop, Label4, Label3, Label2, Label1})
        Font = New Font("Microsoft Sans Serif", 9.0!)
        FormBorderStyle = FormBorderStyle.FixedDialog : MaximizeBox = False
        Name = "frmExportVendor" : Text = "frmExportVendor"
        ResumeLayout(False)
    End Sub

    ''' <summary>Opens on the last return of the month, or on an empty voucher.</summary>
    Private Sub frmExportVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        If mStoreID <> String.Empty Then lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
        Dim arrVendor As New ArrayList
        For Each objVendor As VendorEntity In VendorBus.GetListArrByUserID(mUserID)
            arrVendor.Add(New UserCtr.ObjectForListBox(objVendor.ID, objVendor.ID & " - " & objVendor.Name))
        Next
        txtObjectID.SetArrSoucre = arrVendor
        intMonth = dtpMonth.Value.Month
        intYear = dtpMonth.Value.Year
        intIndex = -1
        Try
            arrListExportVendor = ExportVendorBus.ListBy_Month_Year(intMonth, intYear, mUserID)
        Catch ex As Exception
            mShowException(ex)
            arrListExportVendor = New ArrayList
        End Try
        SetControlsByMode(strMode)
        If arrListExportVendor.Count > 0 Then
            intIndex = arrListExportVendor.Count - 1
            LoadInfo(CType(arrListExportVendor(intIndex), ExportVendorEntity).ID)
        Else
            tbl = ExportVendorDetailBus.ListByExportVendorID(String.Empty)
            SetDataGridView()
        End If
        btnDisable()
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>View locks the voucher fields and the lines; adding or editing opens them.</summary>
    Private Sub SetControlsByMode(ByVal strAction As String)
        Dim blnView As Boolean = (strAction & String.Empty).ToUpper = common.VIEW_STATE
        For Each txt As TextBox In New TextBox() {txtDat, txtObjectID, txtObjectName, txtAddress, txtDeliverer, txtContent, txtDocument}
            txt.ReadOnly = blnView
            txt.BackColor = IIf(blnView, mColorDisable, mColorEnable)
        Next
        cboImport.Enabled = Not blnView
        If blnView Then dgDetail.ReadOnly = True
        btnAdd.Enabled = blnView : btnCopy.Enabled = blnView : btnDelete.Enabled = blnView
        btnPre.Enabled = blnView : btnNext.Enabled = blnView : btnPrint.Enabled = blnView
        dtpMonth.Enabled = blnView
    End Sub

    Private Sub SetDataGridView()
        dgDetail.AutoGenerateColumns = False
        dgDetail.DataSource = tbl
        ShowTotal()
    End Sub

    ''' <summary>The vendor's direct purchases up to the voucher date, which goods are returned from.</summary>
    Private Sub LoadImportOrder(ByVal dtmDate As Date, ByVal strVendorID As String)
        cboImport.DisplayMember = "Number"
        cboImport.ValueMember = "ID"
        cboImport.DataSource = ImExportDirectBus.ListForExportVendor(dtmDate, strVendorID & String.Empty)
    End Sub

    ''' <summary>The vendor typed in fills its name and address and the purchases to return goods from.</summary>
    Private Sub txtObjectID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.TextChanged
        If strMode = common.VIEW_STATE Then Exit Sub
        cboVendor_SelectedIndexChanged(txtObjectID.Text)
        LoadImportOrder(CDate(txtDat.Text), txtObjectID.Text)
    End Sub

    Private Sub NewRow()
        tbl.Rows.Add(tbl.NewRow)
    End Sub

    ''' <summary>A product typed in a line fills its name and units; quantity and price give the amount.</summary>
    Private Sub CellEndEditCommon(ByVal strColumnName As String)
        Dim row As DataGridViewRow = dgDetail.CurrentRow
        If row Is Nothing Then Exit Sub
        If strColumnName = colProductID.Name Then
            Dim objProduct As ProductEntity = ProductBus.GetItemByKey(row.Cells(colProductID.Name).Value & String.Empty)
            If objProduct Is Nothing Then Exit Sub
            row.Cells(colProductName.Name).Value = objProduct.Name
            row.Cells(colUnit.Name).Value = objProduct.UnitID
            row.Cells(colUnit2.Name).Value = objProduct.UnitID2
        ElseIf strColumnName = colQuantity.Name OrElse strColumnName = colUnitPrice.Name Then
            row.Cells(colAmount.Name).Value = mGetNumberDouble(row.Cells(colQuantity.Name).Value) * mGetNumberDouble(row.Cells(colUnitPrice.Name).Value)
            ShowTotal()
        End If
    End Sub

    Private Sub ShowTotal()
        Dim dblSum As Double = 0
        For Each row As DataGridViewRow In dgDetail.Rows
            dblSum += mGetNumberDouble(row.Cells(colAmount.Name).Value)
        Next
        lblProAmount_value.Text = mFormatNumber(dblSum, mIntDigit_Amount)
    End Sub
End Class
