Imports SMmodule.SMmodule

''' <summary>
''' The rest of frmOrderVendor: the designer part (it builds the controls the form's code uses),
''' the print button the print code needs, the named values the code reads (modes, the detail
''' table's columns, the status of an older version), and the form's named texts
''' (cResourceManager).
''' </summary>
Partial Public Class frmOrderVendor
    Friend WithEvents btnPrint As System.Windows.Forms.Button

    ' The add mode of mTypeNumber (frmOrderVendor.Commands), as frmOrderVendor.RowTools names it.
    Private Const STATE_ADDNEW As String = "ADD"
    ' frmOrderVendor.LineEditing's own state marker; its mID is never set, so its look-ups always run.
    Private Const ConstNew As String = "NEW"

    ' Columns of the order's lines (OrderVendorDetail) as the save reads them.
    Private Const cProductID As String = "ProductID"
    Private Const cDescription As String = "Description"
    Private Const cDetailClassify As String = "Note"
    Private Const cDetailSpec As String = "Spec"
    Private Const cDetailQuantity1 As String = "Quantity"
    Private Const cDetailQuantity2 As String = "Quantity2"
    Private Const cDetailPrice As String = "UnitPrice"
    Private Const cDetailAmount As String = "Amount"
    Private Const cDetailTax As String = "TaxAmount"
    Private Const cDetailTaxRate As String = "TaxRate"
    Private Const cDetailUnit As String = "UnitID"
    Private Const cDetailUnit2 As String = "UnitID2"

    ' Status of a voucher's older version once an edit saves a new one.
    Private Enum OrderStatus
        VoucherEdit = 2
    End Enum

    Private Class InformationString
        Public Const mStrDefaultSplit As String = " - "
    End Class

    ''' <summary>The form's texts by name (captions, menu colours, the object and flag of the pickers).</summary>
    Private Class cResourceManager
        Private Shared ReadOnly texts As New Dictionary(Of String, String) From {
            {"SMs_frmOrderVendor_strCaption", "Nhà cung cấp"}, {"SMs_frmOrderVendor_strFlagCurrency", "VND"},
            {"SMs_frmOrderVendor_strmnuLightBlue", "LightBlue"}, {"SMs_frmOrderVendor_strmnuBlue", "Blue"},
            {"SMs_frmOrderVendor_strmnuLime", "Lime"}, {"SMs_frmOrderVendor_strmnuRose", "Rose"},
            {"SMs_frmOrderVendor_strmnuYellow", "Yellow"}, {"SMc_IV_ObjectID", "general"}, {"SMc_frmInDetails_Flag", ""}}

        Public Shared Function GetString(ByVal key As String) As String
            Return texts(key)
        End Function
    End Class

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        panTop = New Panel : lblOrderVendor = New Label : dtpMonth = New DateTimePicker
        panMaster = New Panel : lblNumber_ = New Label : txtNumber = New TextBox : txtDat = New UserCtr.DateTextBox
        lblVendor = New Label : txtObjectID = New UserCtr.ListTextBox : txtObjectName = New TextBox
        lblAddress = New Label : txtAddress = New TextBox : lblTaxCode = New Label : txtTaxCode = New TextBox
        lblContent = New Label : txtContent = New TextBox : lblDocument = New Label : txtDocument = New TextBox
        lblReceiver_ = New Label : txtReceiver = New TextBox : lblDeposit = New Label : txtDeposit = New UserCtr.NumBerTextBox
        lblExtras = New Label : txtExtras = New UserCtr.NumBerTextBox : lblDeliveryDate = New Label : txtDeliveryDate = New UserCtr.DateTextBox
        Label5 = New Label : txtDeliveryTime = New TextBox : Label6 = New Label : txtDeliveryAddress = New TextBox
        Label7 = New Label : txtReceverTel = New TextBox : Label8 = New Label : txtReceiverIDNumber = New TextBox
        Label9 = New Label : txtReceiverIDAddress = New TextBox : Label10 = New Label : txtReceiverIDDate = New TextBox
        Label11 = New Label : txtNoteOther = New TextBox : chkIsDelivery = New CheckBox
        lblStore = New Label : lblStoreName_value = New Label
        panDetail = New Panel : tabDetail = New TabControl : tabOrderDetail = New TabPage : dgDetail = New UserCtr.DataGridView
        colProductID = New DataGridViewTextBoxColumn : colProductName = New DataGridViewTextBoxColumn
        colDensity = New DataGridViewTextBoxColumn : colSpec = New DataGridViewTextBoxColumn : colUnit = New DataGridViewTextBoxColumn
        colSpecDetail = New DataGridViewButtonColumn : colQuantity = New UserCtr.NumberCol_Quantity : colUnitPrice = New UserCtr.NumberCol_Price
        colAmount = New UserCtr.NumberCol_Amount : colQuantity2 = New UserCtr.NumberCol_Quantity : colUnit2 = New DataGridViewTextBoxColumn
        colNote = New DataGridViewTextBoxColumn
        lblInformation = New Label : lblSumAmount = New Label : lblSumAmount_value = New Label : lblSumQty_value = New Label
        lblSumQty2_value = New Label : lblRemain = New Label : lblRemain_value = New Label
        btnAdd = New Button : btnCopy = New Button : btnEdit = New Button : btnDelete = New Button : btnPre = New Button
        btnNext = New Button : btnSearch = New Button : btnPrint = New Button : btnAddDetail1 = New Button : btnExit = New Button
        cMenu = New ContextMenuStrip(components) : mnuItem_Delete = New ToolStripMenuItem : mnuItem_CopyRow = New ToolStripMenuItem
        mnuItem_InsertRow = New ToolStripMenuItem : mnuItem_formula = New ToolStripMenuItem
        cMenuShortKey = New ContextMenuStrip(components) : mnuShortKey_Add = New ToolStripMenuItem : mnuShortKey_Edit = New ToolStripMenuItem
        SuspendLayout()

        ' Title bar with the working month, the voucher's fields in two columns, then the lines.
        panTop.Dock = DockStyle.Top : panTop.Height = 40
        lblOrderVendor.Location = New Point(8, 6) : lblOrderVendor.Size = New Size(400, 28) : lblOrderVendor.Text = "Purchase order"
        lblOrderVendor.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold)
        dtpMonth.Location = New Point(460, 8) : dtpMonth.Width = 90 : dtpMonth.Format = DateTimePickerFormat.Custom
        dtpMonth.CustomFormat = "MM/yyyy" : dtpMonth.ShowUpDown = True
        lblStore.Location = New Point(580, 12) : lblStore.Size = New Size(60, 20) : lblStore.Text = "Store"
        lblStoreName_value.Location = New Point(640, 12) : lblStoreName_value.Size = New Size(300, 20)
        panTop.Controls.AddRange(New Control() {lblOrderVendor, dtpMonth, lblStore, lblStoreName_value})

        panMaster.Location = New Point(0, 42) : panMaster.Size = New Size(1000, 200)
        Dim fields As Control()() = {
            New Control() {lblNumber_, txtNumber, lblDeliveryDate, txtDeliveryDate}, New Control() {lblVendor, txtObjectID, Label5, txtDeliveryTime},
            New Control() {Nothing, txtObjectName, Label6, txtDeliveryAddress}, New Control() {lblAddress, txtAddress, Label7, txtReceverTel},
            New Control() {lblTaxCode, txtTaxCode, Label8, txtReceiverIDNumber}, New Control() {lblContent, txtContent, Label9, txtReceiverIDAddress},
            New Control() {lblDocument, txtDocument, Label10, txtReceiverIDDate}, New Control() {lblReceiver_, txtReceiver, Label11, txtNoteOther},
            New Control() {lblDeposit, txtDeposit, lblExtras, txtExtras}}
        For intRow As Integer = 0 To fields.Length - 1
            For intCol As Integer = 0 To 3
                Dim ctl As Control = fields(intRow)(intCol)
                If ctl Is Nothing Then Continue For
                ctl.Location = New Point(10 + (intCol \ 2) * 500 + (intCol Mod 2) * 110, 4 + intRow * 22)
                ctl.Size = New Size(If(intCol Mod 2 = 0, 105, 370), 20)
                panMaster.Controls.Add(ctl)
            Next
        Next
        txtNumber.Width = 150 : txtObjectID.Width = 120 : txtDat.Location = New Point(270, 4) : txtDat.Width = 100
        chkIsDelivery.Location = New Point(400, 4) : chkIsDelivery.Text = "Delivered" : chkIsDelivery.AutoSize = True
        panMaster.Controls.AddRange(New Control() {txtDat, chkIsDelivery})
        lblNumber_.Text = "Number" : lblVendor.Text = "Vendor" : lblAddress.Text = "Address" : lblTaxCode.Text = "Tax code"
        lblContent.Text = "Note" : lblDocument.Text = "Document" : lblReceiver_.Text = "Receiver" : lblDeposit.Text = "Deposit"
        lblExtras.Text = "Extras" : lblDeliveryDate.Text = "Delivery date" : Label5.Text = "Delivery time" : Label6.Text = "Delivery to"
        Label7.Text = "Receiver tel" : Label8.Text = "ID number" : Label9.Text = "ID address" : Label10.Text = "ID date" : Label11.Text = "Other"

        ' The lines: columns in the declared order (SMmodule's price and amount column indexes count on it).
        Dim columns As DataGridViewColumn() = {colProductID, colProductName, colDensity, colSpec, colUnit, colSpecDetail, colQuantity,
            colUnitPrice, colAmount, colQuantity2, colUnit2, colNote}
        Dim names As String() = {"colProductID", "colProductName", "colDensity", "colSpec", "colUnit", "colSpecDetail", "colQuantity",
            "colUnitPrice", "colAmount", "colQuantity2", "colUnit2", "colNote"}
        Dim properties As String() = {"ProductID", "Description", "", "Spec", "UnitID", "", "Quantity", "UnitPrice", "Amount", "Quantity2", "UnitID2", "Note"}
        For intCol As Integer = 0 To columns.Length - 1
            columns(intCol).Name = names(intCol) : columns(intCol).DataPropertyName = properties(intCol)
            columns(intCol).HeaderText = If(properties(intCol) = String.Empty, names(intCol).Substring(3), properties(intCol))
        Next
        colProductName.Width = 220
        dgDetail.Columns.AddRange(columns)
        dgDetail.Name = "dgDetail" : dgDetail.Dock = DockStyle.Fill : dgDetail.AllowUserToAddRows = False : dgDetail.ContextMenuStrip = cMenu
        tabOrderDetail.Name = "tabOrderDetail" : tabOrderDetail.Text = "Lines" : tabOrderDetail.Controls.Add(dgDetail)
        tabDetail.Name = "tabDetail" : tabDetail.Location = New Point(4, 4) : tabDetail.Size = New Size(990, 260)
        tabDetail.Controls.Add(tabOrderDetail)
        lblInformation.Location = New Point(4, 268) : lblInformation.Size = New Size(500, 20)
        lblSumAmount.Location = New Point(520, 268) : lblSumAmount.Size = New Size(60, 20) : lblSumAmount.Text = "Total"
        lblSumQty_value.Location = New Point(580, 268) : lblSumQty_value.Size = New Size(80, 20)
        lblSumQty2_value.Location = New Point(660, 268) : lblSumQty2_value.Size = New Size(80, 20)
        lblSumAmount_value.Location = New Point(740, 268) : lblSumAmount_value.Size = New Size(120, 20)
        lblRemain.Location = New Point(860, 268) : lblRemain.Size = New Size(40, 20) : lblRemain.Text = "Rest"
        lblRemain_value.Location = New Point(900, 268) : lblRemain_value.Size = New Size(94, 20)
        panDetail.Location = New Point(0, 244) : panDetail.Size = New Size(1000, 330)
        panDetail.Controls.AddRange(New Control() {tabDetail, lblInformation, lblSumAmount, lblSumQty_value, lblSumQty2_value,
            lblSumAmount_value, lblRemain, lblRemain_value})
        Dim buttons As Button() = {btnAdd, btnCopy, btnEdit, btnDelete, btnPre, btnNext, btnSearch, btnPrint, btnAddDetail1, btnExit}
        Dim captions As String() = {"Add", "Copy", "Edit", "Delete", "Previous", "Next", "Search", "Print", "Add line", "Close"}
        Dim tags As String() = {"Add", "Add", "Edit", "Delete", "", "", "", "Print", "", ""}
        For intCol As Integer = 0 To buttons.Length - 1
            buttons(intCol).Location = New Point(10 + intCol * 95, 296) : buttons(intCol).Size = New Size(90, 26)
            buttons(intCol).Text = captions(intCol) : buttons(intCol).Tag = tags(intCol) : buttons(intCol).TabIndex = 100 + intCol
            panDetail.Controls.Add(buttons(intCol))
        Next

        mnuItem_Delete.Text = "Delete line" : mnuItem_CopyRow.Text = "Copy line" : mnuItem_InsertRow.Text = "Insert line"
        mnuItem_formula.Text = "Price formula"
        cMenu.Items.AddRange(New ToolStripItem() {mnuItem_Delete, mnuItem_CopyRow, mnuItem_InsertRow, mnuItem_formula})
        mnuShortKey_Add.Text = "Add" : mnuShortKey_Edit.Text = "Edit"
        cMenuShortKey.Items.AddRange(New ToolStripItem() {mnuShortKey_Add, mnuShortKey_Edit})

        ' Each control is named as its field, for mFillTitleControl and the rights by Tag.
        For Each ctl As Control In New Control() {txtNumber, txtDat, txtObjectID, txtObjectName, txtAddress, txtTaxCode, txtContent,
                txtDocument, txtReceiver, txtDeposit, txtExtras, txtDeliveryDate, txtDeliveryTime, txtDeliveryAddress, txtReceverTel,
                txtReceiverIDNumber, txtReceiverIDAddress, txtReceiverIDDate, txtNoteOther, chkIsDelivery, dtpMonth, lblStoreName_value,
                lblInformation, lblSumAmount_value, lblSumQty_value, lblSumQty2_value, lblRemain_value, btnAdd, btnCopy, btnEdit, btnDelete,
                btnPre, btnNext, btnSearch, btnPrint, btnAddDetail1, btnExit}
            ctl.Name = Array.Find(Of Reflection.PropertyInfo)(Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic),
                Function(p) p.PropertyType.IsInstanceOfType(ctl) AndAlso p.GetValue(Me) Is ctl).Name
        Next
        ClientSize = New Size(1000, 580)
        Controls.AddRange(New Control() {panDetail, panMaster, panTop})
        Name = "frmOrderVendor"
        Text = "frmOrderVendor"
        ResumeLayout(False)
    End Sub
End Class
