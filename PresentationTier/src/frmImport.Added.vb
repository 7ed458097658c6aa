Imports SMmodule.SMmodule

''' <summary>
''' The rest of frmImport: the designer part (it builds the controls the form's code uses), the
''' named values the code reads (the states as the code names them, number parts, message texts and
''' kinds, the import lines' columns, the print key of an import in frmPrintGeneral), and the month
''' picker's handler that lists the month's imports.
''' </summary>
Partial Public Class frmImport
    ' The form's states; the code compares them upper-cased (StateEnum names).
    Private Enum StateEnum
        CheckView
        CheckAdd
        CheckEdit
        CheckCopy
    End Enum
    Private Const ACTION_VIEW As String = "CHECKVIEW"
    Private Const ACTION_ADD As String = "CHECKADD"
    Private Const ACTION_EDIT As String = "CHECKEDIT"
    Private Const gS_Command_View As String = ACTION_VIEW
    Private Const gS_Command_AddNew As String = ACTION_ADD
    Private Const gS_Command_Edit As String = ACTION_EDIT

    Private Class CommonConstants
        Public Const DDLBTNMODE_CANCEL As String = ACTION_VIEW
        Public Const DDLBTNMODE_ADD As String = ACTION_ADD
        Public Const DDLBTNMODE_EDIT As String = ACTION_EDIT
    End Class

    Private Class CommonConst
        Public Const MENU_CODE_ADD_EDIT As String = "ADD_EDIT"
    End Class

    ' The number: type name, separator, store sign and separator, day and month, sequence.
    Private Const strSink As String = "/"
    Private Const VARIOUS_SYMBOLS As String = "/"
    Private Const FORMAT_DDMM As String = "dd/MM"
    Private Const FORMAT_MMYYYY As String = "MM/yyyy"
    Private Const strNull As String = ""
    ' The setting whose value 1 puts the store's sign in the number (as the load reads it).
    Private Const KEY_IMA As String = "IsSignStore"
    Private Const VALUE_IMA As String = "1"

    ' mShowMessage(id, kind, text, caption): ids are texts; kinds are SMmodule's.
    Private Const MSG_DATE_IS_CLOSED As String = "The day is closed: "
    Private Const MSG_CANNOT_FIX_NHAP_STORE As String = "An import of another store cannot be edited."
    Private Const MSG_CANNOT_DELETE_IMPORT_OF_ANOTHER_STORE As String = "An import of another store cannot be deleted."
    Private Const MSG_ASK_DATE_DIFFER_SELECTED_MONTH As String = "The date is not in the working month."
    Private Const MSG_CAPTION_ASK As String = mCONST_YESNO
    Private Const MSG_EXIST_INFO As String = "The number exists."
    Private Const MSG_CAPTION_ERROR As String = mCONST_ERROR
    Private Const OBJECT_NOT_ACTIVED As String = "The purchase order is not approved."
    Private Const OBJECT_NOT_NULL As String = "Must not be empty: "
    Private Const TAB_IMPORT_PRODUCT As String = mCONST_WARN
    Private Const mStrQuantityInStock As String = "In stock: "

    Private Class SysMessage
        Public Const Delete_Confirm As String = "DELETE"
        Public Const Question_Delete As String = "Delete the line?"
    End Class

    Private Class SysMessageLabel
        Public Const Immediately_Info As String = mCONST_YESNO
    End Class

    ' The import lines (ImportDetail) as the check before saving reads them.
    Private Const COLUMN_PRODUCT_NAME_VN As String = "Description"
    Private Const COLUMN_QUANTITY_GRID As String = "Quantity"
    Private Const COLUMN_COMPLETED_GRID As String = "Quantity2"

    ' frmPrintGeneral prints an import as its "sale" voucher (Rpt_Import); the vendor list's menu item.
    Private Const RPT_IMPORT_DETAIL As String = "sale"
    Private Class DialogAction
        Public Const PrintDocument As String = "sale"
    End Class
    Private Const COMMAND_VENDOR_CONFIG As String = "frmVendorList"

    ''' <summary>The month's imports, as the month picker is set (the load sets it to the working month).</summary>
    Private Sub dtpMonth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpMonth.ValueChanged
        mPrepareData()
    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        panTop = New Panel : lblImport = New Label : dtpMonth = New DateTimePicker : lblStore = New Label : lblStoreName_value = New Label
        panMaster = New Panel : lblNumber = New Label : txtNumber = New TextBox : lblDate = New Label : txtDat = New UserCtr.DateTextBox
        lblVendor = New Label : txtObjectID = New UserCtr.ListTextBox : txtObjectName = New TextBox : lblAddress = New Label : txtAddress = New TextBox
        lblTaxCode = New Label : txtTaxCode = New TextBox : lblContent = New Label : txtContent = New TextBox
        lblDocument = New Label : txtDocument = New TextBox : lblDeliverer = New Label : txtDeliverer = New TextBox
        lblDueDayQuantity = New Label : txtDueDayQuantity = New UserCtr.NumBerTextBox : lblOrder = New Label : cboOrderVendor = New ComboBox
        chkIsDelivery = New CheckBox
        panDetail = New Panel : tabDetail = New TabControl : tabImportDetail = New TabPage : dgDetail = New UserCtr.DataGridView
        colProductID = New DataGridViewTextBoxColumn : colCode = New DataGridViewTextBoxColumn : colProductName = New DataGridViewTextBoxColumn
        colSpec = New DataGridViewTextBoxColumn : colStoreID = New DataGridViewTextBoxColumn : colUnit = New DataGridViewTextBoxColumn
        colQuantity = New UserCtr.NumberCol_Quantity : colUnitPrice = New UserCtr.NumberCol_Price : colAmount = New UserCtr.NumberCol_Amount
        colQuantity2 = New UserCtr.NumberCol_Quantity : colUnit2 = New DataGridViewTextBoxColumn : colNote = New DataGridViewTextBoxColumn
        lblInformation = New Label : lblSumAmount = New Label : lblSumAmount_value = New Label : lblSumQty2 = New Label : lblSumQty2_value = New Label
        btnAdd = New Button : btnCopy = New Button : btnEdit = New Button : btnDelete = New Button : btnPre = New Button : btnNext = New Button
        btnSearch = New Button : btnPrint = New Button : btnAddDetail1 = New Button : btnApportion = New Button : btnExit = New Button
        cMenu = New ContextMenuStrip(components) : mnuItem_Delete = New ToolStripMenuItem : mnuItem_CopyRow = New ToolStripMenuItem
        mnuItem_InsertRow = New ToolStripMenuItem : mnuItem_Formula = New ToolStripMenuItem
        cMenuShortKey = New ContextMenuStrip(components) : mnuShortKey_Add = New ToolStripMenuItem : mnuShortKey_Edit = New ToolStripMenuItem
        mnuShortKey_Delete = New ToolStripMenuItem : mnuShortKey_Copy = New ToolStripMenuItem : mnuShortKey_Search = New ToolStripMenuItem
        mnuShortKey_Print = New ToolStripMenuItem : mnuShortKey_Save = New ToolStripMenuItem : mnuShortKey_Cancel = New ToolStripMenuItem
        mnuShortKey_Exit = New ToolStripMenuItem
        SuspendLayout()

        ' Title bar with the working month, the voucher's fields in two columns, then the lines.
        panTop.Dock = DockStyle.Top : panTop.Height = 40
        lblImport.Location = New Point(8, 6) : lblImport.Size = New Size(400, 28) : lblImport.Text = "Goods receipt"
        lblImport.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold)
        dtpMonth.Location = New Point(460, 8) : dtpMonth.Width = 90 : dtpMonth.Format = DateTimePickerFormat.Custom
        dtpMonth.CustomFormat = "MM/yyyy" : dtpMonth.ShowUpDown = True
        lblStore.Location = New Point(580, 12) : lblStore.Size = New Size(60, 20) : lblStore.Text = "Store"
        lblStoreName_value.Location = New Point(640, 12) : lblStoreName_value.Size = New Size(300, 20)
        panTop.Controls.AddRange(New Control() {lblImport, dtpMonth, lblStore, lblStoreName_value})

        panMaster.Location = New Point(0, 42) : panMaster.Size = New Size(1000, 120)
        Dim fields As Control()() = {
            New Control() {lblNumber, txtNumber, lblDate, txtDat}, New Control() {lblVendor, txtObjectID, lblOrder, cboOrderVendor},
            New Control() {Nothing, txtObjectName, lblDeliverer, txtDeliverer}, New Control() {lblAddress, txtAddress, lblDocument, txtDocument},
            New Control() {lblTaxCode, txtTaxCode, lblDueDayQuantity, txtDueDayQuantity}, New Control() {lblContent, txtContent, Nothing, chkIsDelivery}}
        For intRow As Integer = 0 To fields.Length - 1
            For intCol As Integer = 0 To 3
                Dim ctl As Control = fields(intRow)(intCol)
                If ctl Is Nothing Then Continue For
                ctl.Location = New Point(10 + (intCol \ 2) * 500 + (intCol Mod 2) * 110, 4 + intRow * 22)
                ctl.Size = New Size(If(intCol Mod 2 = 0, 105, 370), 20)
                panMaster.Controls.Add(ctl)
            Next
        Next
        cboOrderVendor.DropDownStyle = ComboBoxStyle.DropDownList : chkIsDelivery.Text = "Delivered in full"
        lblNumber.Text = "Number" : lblDate.Text = "Date" : lblVendor.Text = "Vendor" : lblOrder.Text = "Order" : lblDeliverer.Text = "Deliverer"
        lblAddress.Text = "Address" : lblDocument.Text = "Document" : lblTaxCode.Text = "Tax code" : lblDueDayQuantity.Text = "Days to pay"
        lblContent.Text = "Description"

        ' The lines: columns in the declared order.
        Dim columns As DataGridViewColumn() = {colProductID, colCode, colProductName, colSpec, colStoreID, colUnit, colQuantity, colUnitPrice,
            colAmount, colQuantity2, colUnit2, colNote}
        Dim names As String() = {"colProductID", "colCode", "colProductName", "colSpec", "colStoreID", "colUnit", "colQuantity", "colUnitPrice",
            "colAmount", "colQuantity2", "colUnit2", "colNote"}
        Dim properties As String() = {"ProductID", "Code", "Description", "Spec", "StoreID", "UnitID", "Quantity", "UnitPrice", "Amount",
            "Quantity2", "UnitID2", "Note"}
        For intCol As Integer = 0 To columns.Length - 1
            columns(intCol).Name = names(intCol) : columns(intCol).DataPropertyName = properties(intCol) : columns(intCol).HeaderText = properties(intCol)
        Next
        colProductName.Width = 220
        dgDetail.Columns.AddRange(columns)
        dgDetail.Name = "dgDetail" : dgDetail.Dock = DockStyle.Fill : dgDetail.AllowUserToAddRows = False : dgDetail.ContextMenuStrip = cMenu
        tabImportDetail.Name = "tabImportDetail" : tabImportDetail.Text = "Lines" : tabImportDetail.Controls.Add(dgDetail)
        tabDetail.Name = "tabDetail" : tabDetail.Location = New Point(4, 4) : tabDetail.Size = New Size(990, 300)
        tabDetail.Controls.Add(tabImportDetail)
        lblInformation.Location = New Point(4, 308) : lblInformation.Size = New Size(500, 20)
        lblSumQty2.Location = New Point(520, 308) : lblSumQty2.Size = New Size(80, 20) : lblSumQty2.Text = "Quantity"
        lblSumQty2_value.Location = New Point(600, 308) : lblSumQty2_value.Size = New Size(100, 20)
        lblSumAmount.Location = New Point(720, 308) : lblSumAmount.Size = New Size(60, 20) : lblSumAmount.Text = "Total"
        lblSumAmount_value.Location = New Point(780, 308) : lblSumAmount_value.Size = New Size(210, 20)
        panDetail.Location = New Point(0, 164) : panDetail.Size = New Size(1000, 370)
        panDetail.Controls.AddRange(New Control() {tabDetail, lblInformation, lblSumQty2, lblSumQty2_value, lblSumAmount, lblSumAmount_value})
        Dim buttons As Button() = {btnAdd, btnCopy, btnEdit, btnDelete, btnPre, btnNext, btnSearch, btnPrint, btnAddDetail1, btnApportion, btnExit}
        Dim captions As String() = {"Add", "Copy", "Edit", "Delete", "Previous", "Next", "Search", "Print", "Add line", "Apportion", "Close"}
        Dim tags As String() = {"Add", "Add", "Edit", "Delete", "", "", "", "Print", "", "", ""}
        For intCol As Integer = 0 To buttons.Length - 1
            buttons(intCol).Location = New Point(10 + intCol * 88, 334) : buttons(intCol).Size = New Size(84, 26)
            buttons(intCol).Text = captions(intCol) : buttons(intCol).Tag = tags(intCol) : buttons(intCol).TabIndex = 100 + intCol
            panDetail.Controls.Add(buttons(intCol))
        Next

        mnuItem_Delete.Text = "Delete line" : mnuItem_CopyRow.Text = "Copy line" : mnuItem_InsertRow.Text = "Insert line"
        mnuItem_Formula.Text = "Quantity formula"
        cMenu.Items.AddRange(New ToolStripItem() {mnuItem_Delete, mnuItem_CopyRow, mnuItem_InsertRow, mnuItem_Formula})
        Dim shortKeys As ToolStripMenuItem() = {mnuShortKey_Add, mnuShortKey_Edit, mnuShortKey_Delete, mnuShortKey_Copy, mnuShortKey_Search,
            mnuShortKey_Print, mnuShortKey_Save, mnuShortKey_Cancel, mnuShortKey_Exit}
        Dim shortcuts As Keys() = {Keys.F2, Keys.F3, Keys.F8, Keys.F4, Keys.F5, Keys.F7, Keys.F12, Keys.F11, Keys.F10}
        Dim texts As String() = {"Add", "Edit", "Delete", "Copy", "Search", "Print", "Save", "Cancel", "Close"}
        For intItem As Integer = 0 To shortKeys.Length - 1
            shortKeys(intItem).ShortcutKeys = shortcuts(intItem) : shortKeys(intItem).Text = texts(intItem)
        Next
        cMenuShortKey.Items.AddRange(shortKeys)

        ' Each control is named as its field, for mFillTitleControl and the rights by Tag.
        For Each ctl As Control In New Control() {txtNumber, txtDat, txtObjectID, txtObjectName, txtAddress, txtTaxCode, txtContent,
                txtDocument, txtDeliverer, txtDueDayQuantity, cboOrderVendor, chkIsDelivery, dtpMonth, lblStoreName_value, lblInformation,
                lblSumAmount_value, lblSumQty2_value, btnAdd, btnCopy, btnEdit, btnDelete, btnPre, btnNext, btnSearch, btnPrint,
                btnAddDetail1, btnApportion, btnExit}
            ctl.Name = Array.Find(Of Reflection.PropertyInfo)(Me.GetType().GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic),
                Function(p) p.PropertyType.IsInstanceOfType(ctl) AndAlso p.GetValue(Me) Is ctl).Name
        Next
        ClientSize = New Size(1000, 540)
        Controls.AddRange(New Control() {panDetail, panMaster, panTop})
        Name = "frmImport"
        Text = "frmImport"
        ResumeLayout(False)
    End Sub
End Class
