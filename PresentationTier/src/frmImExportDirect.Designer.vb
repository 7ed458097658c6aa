Partial Class frmImExportDirect
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle16 = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.lblInformation = New System.Windows.Forms.Label
        Me.lblDocument = New System.Windows.Forms.Label
        Me.lblContent = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.btnPre = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnApportion = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.tabDetail = New System.Windows.Forms.TabControl
        Me.tabImportDetail = New System.Windows.Forms.TabPage
        Me.dgDetail = New UserCtr.DataGridView
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSpec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDensity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStoreID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New UserCtr.NumberCol_Quantity
        Me.colUnitCostPrice = New UserCtr.NumberCol_Price
        Me.colCostAmount = New UserCtr.NumberCol_Price
        Me.colQuantityOut = New UserCtr.NumberCol_Quantity
        Me.colUnitPrice = New UserCtr.NumberCol_Price
        Me.colAmount = New UserCtr.NumberCol_Amount
        Me.colQuantity2 = New UserCtr.NumberCol_Quantity
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuItem_Formula = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_CopyRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.panMaster = New System.Windows.Forms.Panel
        Me.txtDueDayQuantity = New UserCtr.NumBerTextBox
        Me.lblVendor = New System.Windows.Forms.Label
        Me.txtDiscountAmount = New UserCtr.NumBerTextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.btnAddDetail1 = New System.Windows.Forms.Button
        Me.txtVendorName = New System.Windows.Forms.TextBox
        Me.lblNumber = New System.Windows.Forms.Label
        Me.txtDocument = New System.Windows.Forms.TextBox
        Me.lblImExportDirect = New System.Windows.Forms.Label
        Me.txtContent = New System.Windows.Forms.TextBox
        Me.txtDat = New UserCtr.DateTextBox
        Me.txtVendorID = New UserCtr.ListTextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.lblTaxCode = New System.Windows.Forms.Label
        Me.txtDeliverer = New System.Windows.Forms.TextBox
        Me.lblDeliverer = New System.Windows.Forms.Label
        Me.lblDueDayQuantity = New System.Windows.Forms.Label
        Me.txtTaxCode = New System.Windows.Forms.TextBox
        Me.lblSumAmount_value = New System.Windows.Forms.Label
        Me.lblSumAmount = New System.Windows.Forms.Label
        Me.lblOrder = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.dtpMonth = New System.Windows.Forms.DateTimePicker
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.cMenuShortKey = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShortKey_Add = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Pre = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_App = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Cancel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_OK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_AddDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_DeleteDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.cboOrderVendor = New System.Windows.Forms.ComboBox
        Me.lblCustomer_ = New System.Windows.Forms.Label
        Me.chkIsDelivery = New System.Windows.Forms.CheckBox
        Me.lblReceiver = New System.Windows.Forms.Label
        Me.txtDeposit = New System.Windows.Forms.TextBox
        Me.lblSumCostAmount_value = New System.Windows.Forms.Label
        Me.txtCustomerAddress = New System.Windows.Forms.TextBox
        Me.txtCustomerID = New UserCtr.ListTextBox
        Me.txtReceiver = New System.Windows.Forms.TextBox
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTelContact = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDriverTel = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNumberPlate = New System.Windows.Forms.TextBox
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.txtDriverName = New System.Windows.Forms.TextBox
        Me.txtDriverID = New UserCtr.ListTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtEmployeeName = New System.Windows.Forms.TextBox
        Me.txtEmployeeID = New UserCtr.ListTextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.chkIsCompareInvoice = New System.Windows.Forms.CheckBox
        Me.txtDiscountAmountVendor = New UserCtr.NumBerTextBox
        Me.tDeliverCode = New System.Windows.Forms.Label
        Me.panDetail.SuspendLayout()
        Me.tabDetail.SuspendLayout()
        Me.tabImportDetail.SuspendLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenu.SuspendLayout()
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1002, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 513)
        Me.Label4.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 513)
        Me.Label3.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 519)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1008, 6)
        Me.Label2.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1008, 6)
        Me.Label1.TabIndex = 0
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panDetail.Controls.Add(Me.lblInformation)
        Me.panDetail.Controls.Add(Me.lblDocument)
        Me.panDetail.Controls.Add(Me.lblContent)
        Me.panDetail.Controls.Add(Me.lblAddress)
        Me.panDetail.Controls.Add(Me.btnPre)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnEdit)
        Me.panDetail.Controls.Add(Me.btnNext)
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.btnDelete)
        Me.panDetail.Controls.Add(Me.btnAdd)
        Me.panDetail.Controls.Add(Me.btnApportion)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.btnCopy)
        Me.panDetail.Controls.Add(Me.tabDetail)
        Me.panDetail.Location = New System.Drawing.Point(6, 228)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(995, 288)
        Me.panDetail.TabIndex = 21
        '
        'lblInformation
        '
        Me.lblInformation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInformation.Location = New System.Drawing.Point(663, 225)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(120, 15)
        Me.lblInformation.TabIndex = 30
        Me.lblInformation.Text = "Tổng tiền hàng bằng chữ:"
        Me.lblInformation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDocument
        '
        Me.lblDocument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocument.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDocument.Location = New System.Drawing.Point(846, 225)
        Me.lblDocument.Name = "lblDocument"
        Me.lblDocument.Size = New System.Drawing.Size(120, 15)
        Me.lblDocument.TabIndex = 29
        Me.lblDocument.Text = "Tổng tiền hàng bằng chữ:"
        Me.lblDocument.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContent
        '
        Me.lblContent.AutoSize = True
        Me.lblContent.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblContent.Location = New System.Drawing.Point(564, 225)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.Size = New System.Drawing.Size(73, 13)
        Me.lblContent.TabIndex = 28
        Me.lblContent.Text = "Old document"
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblAddress.Location = New System.Drawing.Point(138, 7)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(435, 13)
        Me.lblAddress.TabIndex = 11
        Me.lblAddress.Text = "PHÂN BỔ CHI PHÍ CHO GIÁ THỰC TẾ NẾU CÓ}"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPre
        '
        Me.btnPre.Location = New System.Drawing.Point(709, 256)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(75, 24)
        Me.btnPre.TabIndex = 9
        Me.btnPre.Tag = "2"
        Me.btnPre.Text = "Redirection"
        Me.btnPre.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(708, 256)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 24)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "Cancel"
        Me.btnExit.UseVisualStyleBackColor = True
        Me.btnExit.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(633, 256)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "Fixing"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(784, 256)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(82, 24)
        Me.btnNext.TabIndex = 10
        Me.btnNext.Text = "Di chuyển"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(408, 256)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Tag = "1"
        Me.btnPrint.Text = "Preview"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(333, 256)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Tag = "3"
        Me.btnDelete.Text = "Take out"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(558, 256)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Tag = "2"
        Me.btnAdd.Text = "Keep"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnApportion
        '
        Me.btnApportion.Location = New System.Drawing.Point(483, 256)
        Me.btnApportion.Name = "btnApportion"
        Me.btnApportion.Size = New System.Drawing.Size(75, 24)
        Me.btnApportion.TabIndex = 5
        Me.btnApportion.Tag = "2"
        Me.btnApportion.Text = "Allocation"
        Me.btnApportion.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(237, 256)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(96, 24)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Tag = "2"
        Me.btnSearch.Text = "Stock check"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(162, 256)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 24)
        Me.btnCopy.TabIndex = 1
        Me.btnCopy.Tag = "2"
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.tabImportDetail)
        Me.tabDetail.Location = New System.Drawing.Point(6, 3)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SelectedIndex = 0
        Me.tabDetail.Size = New System.Drawing.Size(988, 219)
        Me.tabDetail.TabIndex = 0
        '
        'tabImportDetail
        '
        Me.tabImportDetail.Controls.Add(Me.dgDetail)
        Me.tabImportDetail.Location = New System.Drawing.Point(4, 23)
        Me.tabImportDetail.Name = "tabImportDetail"
        Me.tabImportDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tabImportDetail.Size = New System.Drawing.Size(980, 192)
        Me.tabImportDetail.TabIndex = 0
        Me.tabImportDetail.Text = "Details information"
        Me.tabImportDetail.UseVisualStyleBackColor = True
        '
        'dgDetail
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colProductName, Me.colSpec, Me.colDensity, Me.colStoreID, Me.colUnit, Me.colQuantity, Me.colUnitCostPrice, Me.colCostAmount, Me.colQuantityOut, Me.colUnitPrice, Me.colAmount, Me.colQuantity2, Me.colUnit2, Me.colNote, Me.colUnitPrice2, Me.colAmount2, Me.colUnitCostPrice2, Me.colCostAmount2, Me.colTaxRate})
        Me.dgDetail.ContextMenuStrip = Me.cMenu
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(-2, -2)
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(983, 193)
        Me.dgDetail.TabIndex = 0
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        Me.colProductID.HeaderText = "Product code"
        Me.colProductID.Name = "ProductID"
        Me.colProductID.Width = 150
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "Description"
        Me.colProductName.HeaderText = "Product name"
        Me.colProductName.Name = "Description"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 200
        '
        'colSpec
        '
        Me.colSpec.DataPropertyName = "Spec"
        Me.colSpec.FillWeight = 90.0!
        Me.colSpec.HeaderText = "Price"
        Me.colSpec.Name = "Spec"
        Me.colSpec.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpec.Visible = False
        Me.colSpec.Width = 80
        '
        'colDensity
        '
        Me.colDensity.DataPropertyName = "PriceVND"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDensity.DefaultCellStyle = DataGridViewCellStyle10
        Me.colDensity.HeaderText = "Don gia VND"
        Me.colDensity.Name = "colDensity"
        Me.colDensity.Visible = False
        Me.colDensity.Width = 70
        '
        'colStoreID
        '
        Me.colStoreID.DataPropertyName = "StoreID"
        Me.colStoreID.HeaderText = "Amount"
        Me.colStoreID.Name = "StoreID"
        Me.colStoreID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colStoreID.Width = 70
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitID"
        Me.colUnit.HeaderText = "Qty"
        Me.colUnit.Name = "UnitID"
        Me.colUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit.Width = 50
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle11
        Me.colQuantity.Digital = 2
        Me.colQuantity.HeaderText = "Số lượng"
        Me.colQuantity.Name = "Quantity"
        Me.colQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity.Width = 70
        '
        'colUnitCostPrice
        '
        Me.colUnitCostPrice.DataPropertyName = "UnitCostPrice"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitCostPrice.DefaultCellStyle = DataGridViewCellStyle9
        Me.colUnitCostPrice.Digital = 2
        Me.colUnitCostPrice.HeaderText = "Thành tiền"
        Me.colUnitCostPrice.Name = "UnitCostPrice"
        Me.colUnitCostPrice.Width = 90
        '
        'colCostAmount
        '
        Me.colCostAmount.DataPropertyName = "CostAmount"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCostAmount.DefaultCellStyle = DataGridViewCellStyle13
        Me.colCostAmount.Digital = 2
        Me.colCostAmount.HeaderText = "Đơn giá"
        Me.colCostAmount.Name = "CostAmount"
        Me.colCostAmount.Width = 90
        '
        'colQuantityOut
        '
        Me.colQuantityOut.DataPropertyName = "QuantityOut"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantityOut.DefaultCellStyle = DataGridViewCellStyle7
        Me.colQuantityOut.Digital = 2
        Me.colQuantityOut.HeaderText = "Số lượng"
        Me.colQuantityOut.Name = "QuantityOut"
        Me.colQuantityOut.Width = 70
        '
        'colUnitPrice
        '
        Me.colUnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPrice.DefaultCellStyle = DataGridViewCellStyle12
        Me.colUnitPrice.Digital = 2
        Me.colUnitPrice.HeaderText = "Thành tiền"
        Me.colUnitPrice.Name = "UnitPrice"
        Me.colUnitPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnitPrice.Width = 90
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle14
        Me.colAmount.Digital = 2
        Me.colAmount.HeaderText = "Đơn giá"
        Me.colAmount.Name = "Amount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount.Width = 90
        '
        'colQuantity2
        '
        Me.colQuantity2.DataPropertyName = "Quantity2"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2.DefaultCellStyle = DataGridViewCellStyle16
        Me.colQuantity2.Digital = 2
        Me.colQuantity2.HeaderText = "Số lượng"
        Me.colQuantity2.Name = "Quantity2"
        Me.colQuantity2.ReadOnly = True
        Me.colQuantity2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity2.Width = 70
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "UnitID2"
        Me.colUnit2.HeaderText = "Qty"
        Me.colUnit2.Name = "UnitID2"
        Me.colUnit2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit2.Width = 50
        '
        'colNote
        '
        Me.colNote.DataPropertyName = "Note"
        Me.colNote.HeaderText = "TP bán hàng"
        Me.colNote.Name = "Note"
        Me.colNote.Width = 80
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItem_Formula, Me.mnuItem_CopyRow, Me.mnuItem_Delete})
        Me.cMenu.Name = "cMenu"
        Me.cMenu.Size = New System.Drawing.Size(145, 70)
        '
        'mnuItem_Formula
        '
        Me.mnuItem_Formula.Name = "mnuItem_Formula"
        Me.mnuItem_Formula.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuItem_Formula.Size = New System.Drawing.Size(144, 22)
        Me.mnuItem_Formula.Text = "Insert rows"
        Me.mnuItem_Formula.Visible = False
        '
        'mnuItem_CopyRow
        '
        Me.mnuItem_CopyRow.Name = "mnuItem_CopyRow"
        Me.mnuItem_CopyRow.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuItem_CopyRow.Size = New System.Drawing.Size(144, 22)
        Me.mnuItem_CopyRow.Text = "Copy rows"
        '
        'mnuItem_Delete
        '
        Me.mnuItem_Delete.Name = "mnuItem_Delete"
        Me.mnuItem_Delete.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuItem_Delete.Size = New System.Drawing.Size(144, 22)
        Me.mnuItem_Delete.Text = "Delete rows"
        '
        'panMaster
        '
        Me.panMaster.BackColor = System.Drawing.Color.Transparent
        Me.panMaster.Location = New System.Drawing.Point(7, 44)
        Me.panMaster.Name = "panMaster"
        Me.panMaster.Size = New System.Drawing.Size(10, 143)
        Me.panMaster.TabIndex = 17
        '
        'txtDueDayQuantity
        '
        Me.txtDueDayQuantity.Location = New System.Drawing.Point(645, 116)
        Me.txtDueDayQuantity.Name = "txtDueDayQuantity"
        Me.txtDueDayQuantity.Size = New System.Drawing.Size(110, 22)
        Me.txtDueDayQuantity.TabIndex = 10
        Me.txtDueDayQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDueDayQuantity.Visible = False
        '
        'lblVendor
        '
        Me.lblVendor.AutoSize = True
        Me.lblVendor.BackColor = System.Drawing.Color.Transparent
        Me.lblVendor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblVendor.Location = New System.Drawing.Point(616, 120)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(23, 14)
        Me.lblVendor.TabIndex = 61
        Me.lblVendor.Text = "To:"
        Me.lblVendor.Visible = False
        '
        'txtDiscountAmount
        '
        Me.txtDiscountAmount.Location = New System.Drawing.Point(696, 50)
        Me.txtDiscountAmount.Name = "txtDiscountAmount"
        Me.txtDiscountAmount.Size = New System.Drawing.Size(59, 22)
        Me.txtDiscountAmount.TabIndex = 3
        Me.txtDiscountAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscountAmount.Visible = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(580, 53)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(105, 14)
        Me.lblDate.TabIndex = 54
        Me.lblDate.Text = "Product group :"
        Me.lblDate.Visible = False
        '
        'btnAddDetail1
        '
        Me.btnAddDetail1.BackColor = System.Drawing.Color.Transparent
        Me.btnAddDetail1.FlatAppearance.BorderSize = 0
        Me.btnAddDetail1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddDetail1.Location = New System.Drawing.Point(761, 115)
        Me.btnAddDetail1.Name = "btnAddDetail1"
        Me.btnAddDetail1.Size = New System.Drawing.Size(70, 21)
        Me.btnAddDetail1.TabIndex = 53
        Me.btnAddDetail1.Text = "( = F4 )"
        Me.btnAddDetail1.UseVisualStyleBackColor = False
        '
        'txtVendorName
        '
        Me.txtVendorName.Location = New System.Drawing.Point(964, 198)
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.Size = New System.Drawing.Size(25, 22)
        Me.txtVendorName.TabIndex = 8
        Me.txtVendorName.Visible = False
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNumber.Location = New System.Drawing.Point(916, 180)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(73, 14)
        Me.lblNumber.TabIndex = 21
        Me.lblNumber.Text = "Finish S/A:"
        Me.lblNumber.Visible = False
        '
        'txtDocument
        '
        Me.txtDocument.Location = New System.Drawing.Point(933, 130)
        Me.txtDocument.Name = "txtDocument"
        Me.txtDocument.Size = New System.Drawing.Size(25, 22)
        Me.txtDocument.TabIndex = 7
        Me.txtDocument.Visible = False
        '
        'lblImExportDirect
        '
        Me.lblImExportDirect.AutoSize = True
        Me.lblImExportDirect.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImExportDirect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblImExportDirect.Location = New System.Drawing.Point(894, 133)
        Me.lblImExportDirect.Name = "lblImExportDirect"
        Me.lblImExportDirect.Size = New System.Drawing.Size(33, 14)
        Me.lblImExportDirect.TabIndex = 19
        Me.lblImExportDirect.Text = "Tax:"
        Me.lblImExportDirect.Visible = False
        '
        'txtContent
        '
        Me.txtContent.Location = New System.Drawing.Point(333, 94)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(276, 22)
        Me.txtContent.TabIndex = 6
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(434, 50)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.Size = New System.Drawing.Size(90, 22)
        Me.txtDat.TabIndex = 2
        '
        'txtVendorID
        '
        Me.txtVendorID.DisplayMember = "AccountCode"
        Me.txtVendorID.HeightOfList = 150
        Me.txtVendorID.Location = New System.Drawing.Point(212, 94)
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.Size = New System.Drawing.Size(122, 22)
        Me.txtVendorID.TabIndex = 5
        Me.txtVendorID.ValueMember = "AccountCode"
        Me.txtVendorID.WidthOfList = 200
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(964, 130)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(32, 22)
        Me.txtAddress.TabIndex = 10
        Me.txtAddress.Visible = False
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(212, 180)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(543, 22)
        Me.txtNumber.TabIndex = 20
        '
        'lblTaxCode
        '
        Me.lblTaxCode.AutoSize = True
        Me.lblTaxCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTaxCode.Location = New System.Drawing.Point(905, 155)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(66, 14)
        Me.lblTaxCode.TabIndex = 0
        Me.lblTaxCode.Text = "Refor by ."
        Me.lblTaxCode.Visible = False
        '
        'txtDeliverer
        '
        Me.txtDeliverer.Location = New System.Drawing.Point(932, 206)
        Me.txtDeliverer.Name = "txtDeliverer"
        Me.txtDeliverer.Size = New System.Drawing.Size(18, 22)
        Me.txtDeliverer.TabIndex = 7
        Me.txtDeliverer.Visible = False
        '
        'lblDeliverer
        '
        Me.lblDeliverer.AutoSize = True
        Me.lblDeliverer.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliverer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeliverer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDeliverer.Location = New System.Drawing.Point(108, 184)
        Me.lblDeliverer.Name = "lblDeliverer"
        Me.lblDeliverer.Size = New System.Drawing.Size(62, 14)
        Me.lblDeliverer.TabIndex = 0
        Me.lblDeliverer.Text = "Warehouse:"
        '
        'lblDueDayQuantity
        '
        Me.lblDueDayQuantity.AutoSize = True
        Me.lblDueDayQuantity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueDayQuantity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDueDayQuantity.Location = New System.Drawing.Point(894, 210)
        Me.lblDueDayQuantity.Name = "lblDueDayQuantity"
        Me.lblDueDayQuantity.Size = New System.Drawing.Size(47, 14)
        Me.lblDueDayQuantity.TabIndex = 0
        Me.lblDueDayQuantity.Text = "Contract:"
        Me.lblDueDayQuantity.Visible = False
        '
        'txtTaxCode
        '
        Me.txtTaxCode.Location = New System.Drawing.Point(212, 50)
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(122, 22)
        Me.txtTaxCode.TabIndex = 1
        Me.txtTaxCode.TabStop = False
        '
        'lblSumAmount_value
        '
        Me.lblSumAmount_value.AutoSize = True
        Me.lblSumAmount_value.BackColor = System.Drawing.Color.Transparent
        Me.lblSumAmount_value.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSumAmount_value.Location = New System.Drawing.Point(108, 98)
        Me.lblSumAmount_value.Name = "lblSumAmount_value"
        Me.lblSumAmount_value.Size = New System.Drawing.Size(50, 14)
        Me.lblSumAmount_value.TabIndex = 0
        Me.lblSumAmount_value.Text = "Deliver:"
        '
        'lblSumAmount
        '
        Me.lblSumAmount.AutoSize = True
        Me.lblSumAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSumAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSumAmount.Location = New System.Drawing.Point(385, 53)
        Me.lblSumAmount.Name = "lblSumAmount"
        Me.lblSumAmount.Size = New System.Drawing.Size(37, 14)
        Me.lblSumAmount.TabIndex = 0
        Me.lblSumAmount.Text = "Date:"
        '
        'lblOrder
        '
        Me.lblOrder.AutoSize = True
        Me.lblOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblOrder.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblOrder.Location = New System.Drawing.Point(108, 54)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(52, 14)
        Me.lblOrder.TabIndex = 0
        Me.lblOrder.Text = "S/A no:"
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.dtpMonth)
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblDeposit)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(996, 40)
        Me.panTop.TabIndex = 0
        '
        'dtpMonth
        '
        Me.dtpMonth.CustomFormat = "dd/MM/yyyy"
        Me.dtpMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonth.Location = New System.Drawing.Point(525, 7)
        Me.dtpMonth.Name = "dtpMonth"
        Me.dtpMonth.ShowUpDown = True
        Me.dtpMonth.Size = New System.Drawing.Size(78, 22)
        Me.dtpMonth.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(995, 1)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblDeposit
        '
        Me.lblDeposit.BackColor = System.Drawing.Color.Transparent
        Me.lblDeposit.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblDeposit.Location = New System.Drawing.Point(2, 1)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(517, 32)
        Me.lblDeposit.TabIndex = 0
        Me.lblDeposit.Text = "Xuất trực tiếp"
        Me.lblDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(175, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Add.Text = "Copy"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "Preview"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "Take out"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "Fixing"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "Agreement"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "Fixing draft"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Search.Text = "Search"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_App.Text = "Rate"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Print.Text = "Redirection"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Save.Text = "Inventory"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Cancel.Text = "Document list"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Exit.Text = "Di chuyển"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_OK.Text = ""
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = ""
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = ""
        '
        'cboOrderVendor
        '
        Me.cboOrderVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrderVendor.FormattingEnabled = True
        Me.cboOrderVendor.Location = New System.Drawing.Point(212, 72)
        Me.cboOrderVendor.Name = "cboOrderVendor"
        Me.cboOrderVendor.Size = New System.Drawing.Size(543, 22)
        Me.cboOrderVendor.TabIndex = 4
        '
        'lblCustomer_
        '
        Me.lblCustomer_.AutoSize = True
        Me.lblCustomer_.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer_.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer_.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCustomer_.Location = New System.Drawing.Point(108, 77)
        Me.lblCustomer_.Name = "lblCustomer_"
        Me.lblCustomer_.Size = New System.Drawing.Size(95, 14)
        Me.lblCustomer_.TabIndex = 63
        Me.lblCustomer_.Text = "Program type:"
        '
        'chkIsDelivery
        '
        Me.chkIsDelivery.AutoSize = True
        Me.chkIsDelivery.BackColor = System.Drawing.Color.Transparent
        Me.chkIsDelivery.Location = New System.Drawing.Point(792, 74)
        Me.chkIsDelivery.Name = "chkIsDelivery"
        Me.chkIsDelivery.Size = New System.Drawing.Size(120, 18)
        Me.chkIsDelivery.TabIndex = 64
        Me.chkIsDelivery.Text = "Old voucher"
        Me.chkIsDelivery.UseVisualStyleBackColor = False
        Me.chkIsDelivery.Visible = False
        '
        'lblReceiver
        '
        Me.lblReceiver.AutoSize = True
        Me.lblReceiver.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblReceiver.Location = New System.Drawing.Point(811, 102)
        Me.lblReceiver.Name = "lblReceiver"
        Me.lblReceiver.Size = New System.Drawing.Size(81, 14)
        Me.lblReceiver.TabIndex = 66
        Me.lblReceiver.Text = "Transfer rate:"
        Me.lblReceiver.Visible = False
        '
        'txtDeposit
        '
        Me.txtDeposit.Location = New System.Drawing.Point(897, 98)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.Size = New System.Drawing.Size(30, 22)
        Me.txtDeposit.TabIndex = 65
        Me.txtDeposit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDeposit.Visible = False
        '
        'lblSumCostAmount_value
        '
        Me.lblSumCostAmount_value.AutoSize = True
        Me.lblSumCostAmount_value.BackColor = System.Drawing.Color.Transparent
        Me.lblSumCostAmount_value.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumCostAmount_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSumCostAmount_value.Location = New System.Drawing.Point(108, 120)
        Me.lblSumCostAmount_value.Name = "lblSumCostAmount_value"
        Me.lblSumCostAmount_value.Size = New System.Drawing.Size(79, 14)
        Me.lblSumCostAmount_value.TabIndex = 67
        Me.lblSumCostAmount_value.Text = "Reference no:"
        '
        'txtCustomerAddress
        '
        Me.txtCustomerAddress.Location = New System.Drawing.Point(212, 138)
        Me.txtCustomerAddress.Name = "txtCustomerAddress"
        Me.txtCustomerAddress.Size = New System.Drawing.Size(312, 22)
        Me.txtCustomerAddress.TabIndex = 11
        '
        'txtCustomerID
        '
        Me.txtCustomerID.DisplayMember = "AccountCode"
        Me.txtCustomerID.HeightOfList = 150
        Me.txtCustomerID.Location = New System.Drawing.Point(212, 116)
        Me.txtCustomerID.Name = "txtCustomerID"
        Me.txtCustomerID.Size = New System.Drawing.Size(122, 22)
        Me.txtCustomerID.TabIndex = 8
        Me.txtCustomerID.ValueMember = "AccountCode"
        Me.txtCustomerID.WidthOfList = 200
        '
        'txtReceiver
        '
        Me.txtReceiver.Location = New System.Drawing.Point(609, 138)
        Me.txtReceiver.Name = "txtReceiver"
        Me.txtReceiver.Size = New System.Drawing.Size(146, 22)
        Me.txtReceiver.TabIndex = 12
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Location = New System.Drawing.Point(333, 116)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(276, 22)
        Me.txtCustomerName.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(108, 141)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 14)
        Me.Label10.TabIndex = 72
        Me.Label10.Text = "Contract:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(526, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 14)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Trans Warehouse:"
        '
        'txtTelContact
        '
        Me.txtTelContact.Location = New System.Drawing.Point(792, 138)
        Me.txtTelContact.Name = "txtTelContact"
        Me.txtTelContact.Size = New System.Drawing.Size(99, 22)
        Me.txtTelContact.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(763, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 14)
        Me.Label8.TabIndex = 75
        Me.Label8.Text = "Tiêu chí"
        '
        'txtDriverTel
        '
        Me.txtDriverTel.Location = New System.Drawing.Point(792, 202)
        Me.txtDriverTel.Name = "txtDriverTel"
        Me.txtDriverTel.Size = New System.Drawing.Size(99, 22)
        Me.txtDriverTel.TabIndex = 19
        Me.txtDriverTel.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(763, 207)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 14)
        Me.Label9.TabIndex = 82
        Me.Label9.Text = "Tiêu chí"
        Me.Label9.Visible = False
        '
        'txtNumberPlate
        '
        Me.txtNumberPlate.Location = New System.Drawing.Point(609, 202)
        Me.txtNumberPlate.Name = "txtNumberPlate"
        Me.txtNumberPlate.Size = New System.Drawing.Size(146, 22)
        Me.txtNumberPlate.TabIndex = 18
        Me.txtNumberPlate.Visible = False
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployee.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEmployee.Location = New System.Drawing.Point(549, 207)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(41, 14)
        Me.lblEmployee.TabIndex = 81
        Me.lblEmployee.Text = "Đến hạn:"
        Me.lblEmployee.Visible = False
        '
        'txtDriverName
        '
        Me.txtDriverName.Location = New System.Drawing.Point(332, 202)
        Me.txtDriverName.Name = "txtDriverName"
        Me.txtDriverName.Size = New System.Drawing.Size(192, 22)
        Me.txtDriverName.TabIndex = 17
        Me.txtDriverName.Visible = False
        '
        'txtDriverID
        '
        Me.txtDriverID.DisplayMember = "AccountCode"
        Me.txtDriverID.HeightOfList = 150
        Me.txtDriverID.Location = New System.Drawing.Point(212, 202)
        Me.txtDriverID.Name = "txtDriverID"
        Me.txtDriverID.Size = New System.Drawing.Size(122, 22)
        Me.txtDriverID.TabIndex = 16
        Me.txtDriverID.ValueMember = "AccountCode"
        Me.txtDriverID.Visible = False
        Me.txtDriverID.WidthOfList = 200
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(108, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 14)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "Consign:"
        Me.Label11.Visible = False
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.Location = New System.Drawing.Point(333, 158)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Size = New System.Drawing.Size(422, 22)
        Me.txtEmployeeName.TabIndex = 15
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.DisplayMember = "AccountCode"
        Me.txtEmployeeID.HeightOfList = 150
        Me.txtEmployeeID.Location = New System.Drawing.Point(212, 158)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Size = New System.Drawing.Size(122, 22)
        Me.txtEmployeeID.TabIndex = 14
        Me.txtEmployeeID.ValueMember = "AccountCode"
        Me.txtEmployeeID.WidthOfList = 200
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label83.Location = New System.Drawing.Point(108, 163)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(85, 14)
        Me.Label83.TabIndex = 85
        Me.Label83.Text = "Object name:"
        '
        'chkIsCompareInvoice
        '
        Me.chkIsCompareInvoice.AutoSize = True
        Me.chkIsCompareInvoice.BackColor = System.Drawing.Color.Transparent
        Me.chkIsCompareInvoice.Location = New System.Drawing.Point(792, 52)
        Me.chkIsCompareInvoice.Name = "chkIsCompareInvoice"
        Me.chkIsCompareInvoice.Size = New System.Drawing.Size(142, 18)
        Me.chkIsCompareInvoice.TabIndex = 86
        Me.chkIsCompareInvoice.Text = "Type of Exchange Rate :"
        Me.chkIsCompareInvoice.UseVisualStyleBackColor = False
        Me.chkIsCompareInvoice.Visible = False
        '
        'txtDiscountAmountVendor
        '
        Me.txtDiscountAmountVendor.Location = New System.Drawing.Point(645, 94)
        Me.txtDiscountAmountVendor.Name = "txtDiscountAmountVendor"
        Me.txtDiscountAmountVendor.Size = New System.Drawing.Size(110, 22)
        Me.txtDiscountAmountVendor.TabIndex = 7
        Me.txtDiscountAmountVendor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscountAmountVendor.Visible = False
        '
        'tDeliverCode
        '
        Me.tDeliverCode.AutoSize = True
        Me.tDeliverCode.BackColor = System.Drawing.Color.Transparent
        Me.tDeliverCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDeliverCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.tDeliverCode.Location = New System.Drawing.Point(616, 99)
        Me.tDeliverCode.Name = "tDeliverCode"
        Me.tDeliverCode.Size = New System.Drawing.Size(23, 14)
        Me.tDeliverCode.TabIndex = 88
        Me.tDeliverCode.Text = "To:"
        Me.tDeliverCode.Visible = False
        '
        'frmImExportDirect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 525)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.txtDiscountAmountVendor)
        Me.Controls.Add(Me.tDeliverCode)
        Me.Controls.Add(Me.chkIsCompareInvoice)
        Me.Controls.Add(Me.txtEmployeeName)
        Me.Controls.Add(Me.txtEmployeeID)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.txtDriverTel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNumberPlate)
        Me.Controls.Add(Me.lblEmployee)
        Me.Controls.Add(Me.txtDriverName)
        Me.Controls.Add(Me.txtDriverID)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTelContact)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblSumCostAmount_value)
        Me.Controls.Add(Me.txtCustomerAddress)
        Me.Controls.Add(Me.txtCustomerID)
        Me.Controls.Add(Me.txtReceiver)
        Me.Controls.Add(Me.txtCustomerName)
        Me.Controls.Add(Me.lblReceiver)
        Me.Controls.Add(Me.txtDeposit)
        Me.Controls.Add(Me.chkIsDelivery)
        Me.Controls.Add(Me.cboOrderVendor)
        Me.Controls.Add(Me.lblCustomer_)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.panMaster)
        Me.Controls.Add(Me.txtDiscountAmount)
        Me.Controls.Add(Me.txtDueDayQuantity)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnAddDetail1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtVendorName)
        Me.Controls.Add(Me.txtDocument)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.txtDat)
        Me.Controls.Add(Me.lblImExportDirect)
        Me.Controls.Add(Me.lblOrder)
        Me.Controls.Add(Me.txtContent)
        Me.Controls.Add(Me.lblSumAmount)
        Me.Controls.Add(Me.lblSumAmount_value)
        Me.Controls.Add(Me.txtVendorID)
        Me.Controls.Add(Me.txtTaxCode)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblTaxCode)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.lblDueDayQuantity)
        Me.Controls.Add(Me.lblDeliverer)
        Me.Controls.Add(Me.txtDeliverer)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmImExportDirect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmImExportDirect"
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.tabDetail.ResumeLayout(False)
        Me.tabImportDetail.ResumeLayout(False)
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenu.ResumeLayout(False)
        Me.panTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
