Partial Class frmExportTransfer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles MyBase.Load
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.pnlMaster = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnSwitch = New System.Windows.Forms.Button
        Me.btnMemoProduct = New System.Windows.Forms.Button
        Me.btnExcel = New System.Windows.Forms.Button
        Me.btnPrintBlankPromotion = New System.Windows.Forms.Button
        Me.btnPrintPromotion = New System.Windows.Forms.Button
        Me.btnPrintAnnouncement = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.tapMaster = New System.Windows.Forms.TabControl
        Me.tapGeneral = New System.Windows.Forms.TabPage
        Me.grdDetail = New UserCtr.DataGridView
        Me.col1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColSODetailID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColSOEntryDetailID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColDetailDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColSOQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPrice = New UserCtr.NumberCol_Quantity
        Me.ColAmount = New UserCtr.NumberCol_Price
        Me.ColInStockQuantity = New UserCtr.NumberCol_Amount
        Me.colDeliveryDate = New UserCtr.NumberCol_Quantity
        Me.ColDeliveryQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPriceList = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mnuGridDetail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtSOOrder = New UserCtr.DateTextBox
        Me.txtCompanyID = New System.Windows.Forms.TextBox
        Me.txtBusinessPartnerID = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtEmailCompany = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtContactCompany = New System.Windows.Forms.TextBox
        Me.txtPhoneCompany = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlDateTime = New System.Windows.Forms.DateTimePicker
        Me.picSplitDate = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.mnuGridSumAmt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSumAmtReceipt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSumAmtPurchaseOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSumAmtSalesOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSumAmtPurchaseReturn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSumAmtSalesReturn = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAllDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAllEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPromotionProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPriceProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSwap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInterestSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAllDeleteDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlMaster.SuspendLayout()
        Me.tapMaster.SuspendLayout()
        Me.tapGeneral.SuspendLayout()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuGridDetail.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picSplitDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuGridSumAmt.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightBlue
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label11.Location = New System.Drawing.Point(1002, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(6, 457)
        Me.Label11.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightBlue
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label12.Location = New System.Drawing.Point(0, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(6, 457)
        Me.Label12.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightBlue
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label13.Location = New System.Drawing.Point(0, 463)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1008, 6)
        Me.Label13.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightBlue
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(1008, 6)
        Me.Label14.TabIndex = 12
        '
        'pnlMaster
        '
        Me.pnlMaster.BackColor = System.Drawing.Color.Transparent
        Me.pnlMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMaster.Controls.Add(Me.Button3)
        Me.pnlMaster.Controls.Add(Me.Label20)
        Me.pnlMaster.Controls.Add(Me.Label21)
        Me.pnlMaster.Controls.Add(Me.Label22)
        Me.pnlMaster.Controls.Add(Me.btnDelete)
        Me.pnlMaster.Controls.Add(Me.btnAdd)
        Me.pnlMaster.Controls.Add(Me.btnSwitch)
        Me.pnlMaster.Controls.Add(Me.btnMemoProduct)
        Me.pnlMaster.Controls.Add(Me.btnExcel)
        Me.pnlMaster.Controls.Add(Me.btnPrintBlankPromotion)
        Me.pnlMaster.Controls.Add(Me.btnPrintPromotion)
        Me.pnlMaster.Controls.Add(Me.btnPrintAnnouncement)
        Me.pnlMaster.Controls.Add(Me.btnPrint)
        Me.pnlMaster.Controls.Add(Me.tapMaster)
        Me.pnlMaster.Location = New System.Drawing.Point(8, 196)
        Me.pnlMaster.Name = "pnlMaster"
        Me.pnlMaster.Size = New System.Drawing.Size(993, 266)
        Me.pnlMaster.TabIndex = 18
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(7, 201)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(143, 24)
        Me.Button3.TabIndex = 61
        Me.Button3.Text = "Fast Delete"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.Label20.Location = New System.Drawing.Point(878, 201)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(111, 15)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Enter Calculator"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Location = New System.Drawing.Point(798, 202)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(74, 14)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "Shortcut Key :"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(125, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(610, 13)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "LogToDelivery: Print Purchase Order logo and QR Code to distinguish Purchase Orde" & _
            "r come from SMS210 system. Don't print internal information such as prices, amou" & _
            "nt."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(671, 237)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Tag = "60"
        Me.btnDelete.Text = "Delete (F8)"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(596, 237)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "Add (F4)"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnSwitch
        '
        Me.btnSwitch.Location = New System.Drawing.Point(746, 237)
        Me.btnSwitch.Name = "btnSwitch"
        Me.btnSwitch.Size = New System.Drawing.Size(82, 24)
        Me.btnSwitch.TabIndex = 10
        Me.btnSwitch.Text = "Cut (Ctrl+Q)"
        Me.btnSwitch.UseVisualStyleBackColor = True
        '
        'btnMemoProduct
        '
        Me.btnMemoProduct.Location = New System.Drawing.Point(371, 237)
        Me.btnMemoProduct.Name = "btnMemoProduct"
        Me.btnMemoProduct.Size = New System.Drawing.Size(75, 24)
        Me.btnMemoProduct.TabIndex = 4
        Me.btnMemoProduct.Tag = "15"
        Me.btnMemoProduct.Text = "Calc (F12)"
        Me.btnMemoProduct.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.Location = New System.Drawing.Point(296, 237)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(75, 24)
        Me.btnExcel.TabIndex = 3
        Me.btnExcel.Tag = "20"
        Me.btnExcel.Text = "Excel (F9)"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnPrintBlankPromotion
        '
        Me.btnPrintBlankPromotion.Location = New System.Drawing.Point(521, 237)
        Me.btnPrintBlankPromotion.Name = "btnPrintBlankPromotion"
        Me.btnPrintBlankPromotion.Size = New System.Drawing.Size(75, 24)
        Me.btnPrintBlankPromotion.TabIndex = 6
        Me.btnPrintBlankPromotion.Tag = "35"
        Me.btnPrintBlankPromotion.Text = "Print 102"
        Me.btnPrintBlankPromotion.UseVisualStyleBackColor = True
        '
        'btnPrintPromotion
        '
        Me.btnPrintPromotion.Location = New System.Drawing.Point(446, 237)
        Me.btnPrintPromotion.Name = "btnPrintPromotion"
        Me.btnPrintPromotion.Size = New System.Drawing.Size(75, 24)
        Me.btnPrintPromotion.TabIndex = 5
        Me.btnPrintPromotion.Tag = "35"
        Me.btnPrintPromotion.Text = "Print 103"
        Me.btnPrintPromotion.UseVisualStyleBackColor = True
        '
        'btnPrintAnnouncement
        '
        Me.btnPrintAnnouncement.Location = New System.Drawing.Point(200, 237)
        Me.btnPrintAnnouncement.Name = "btnPrintAnnouncement"
        Me.btnPrintAnnouncement.Size = New System.Drawing.Size(96, 24)
        Me.btnPrintAnnouncement.TabIndex = 2
        Me.btnPrintAnnouncement.Tag = "35"
        Me.btnPrintAnnouncement.Text = "Accessories"
        Me.btnPrintAnnouncement.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(125, 237)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Tag = "35"
        Me.btnPrint.Text = "Print (F7)"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'tapMaster
        '
        Me.tapMaster.Controls.Add(Me.tapGeneral)
        Me.tapMaster.Location = New System.Drawing.Point(7, 6)
        Me.tapMaster.Name = "tapMaster"
        Me.tapMaster.SelectedIndex = 0
        Me.tapMaster.Size = New System.Drawing.Size(989, 192)
        Me.tapMaster.TabIndex = 0
        '
        'tapGeneral
        '
        Me.tapGeneral.Controls.Add(Me.grdDetail)
        Me.tapGeneral.Location = New System.Drawing.Point(4, 23)
        Me.tapGeneral.Name = "tapGeneral"
        Me.tapGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tapGeneral.Size = New System.Drawing.Size(981, 165)
        Me.tapGeneral.TabIndex = 0
        Me.tapGeneral.Text = "General"
        Me.tapGeneral.UseVisualStyleBackColor = True
        '
        'grdDetail
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.grdDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grdDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col1, Me.ColSODetailID, Me.ColSOEntryDetailID, Me.ColUnit, Me.ColDetailDescription, Me.ColSOQuantity, Me.ColPrice, Me.ColAmount, Me.ColInStockQuantity, Me.colDeliveryDate, Me.ColDeliveryQuantity, Me.ColPriceList})
        Me.grdDetail.ContextMenuStrip = Me.mnuGridDetail
        Me.grdDetail.EnableHeadersVisualStyles = False
        Me.grdDetail.Location = New System.Drawing.Point(-2, -2)
        Me.grdDetail.MergeHeader = True
        Me.grdDetail.Name = "grdDetail"
        Me.grdDetail.OrderOfEnterKeys = ""
        Me.grdDetail.RowHeadersWidth = 31
        Me.grdDetail.Size = New System.Drawing.Size(984, 167)
        Me.grdDetail.TabIndex = 9
        '
        'col1
        '
        Me.col1.DataPropertyName = "ProductID"
        Me.col1.HeaderText = "Product ID"
        Me.col1.Name = "col1"
        '
        'ColSODetailID
        '
        Me.ColSODetailID.DataPropertyName = "Description"
        Me.ColSODetailID.HeaderText = "Description"
        Me.ColSODetailID.Name = "ColSODetailID"
        Me.ColSODetailID.Width = 90
        '
        'ColSOEntryDetailID
        '
        Me.ColSOEntryDetailID.DataPropertyName = "ProductName"
        Me.ColSOEntryDetailID.HeaderText = "Standard Product Name"
        Me.ColSOEntryDetailID.Name = "ColSOEntryDetailID"
        Me.ColSOEntryDetailID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColSOEntryDetailID.Width = 200
        '
        'ColUnit
        '
        Me.ColUnit.DataPropertyName = "Unit"
        Me.ColUnit.HeaderText = "Unit"
        Me.ColUnit.Name = "ColUnit"
        Me.ColUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColUnit.Width = 80
        '
        'ColDetailDescription
        '
        Me.ColDetailDescription.DataPropertyName = "UnitSource"
        Me.ColDetailDescription.HeaderText = "Unit Source"
        Me.ColDetailDescription.Name = "ColDetailDescription"
        Me.ColDetailDescription.Width = 80
        '
        'ColSOQuantity
        '
        Me.ColSOQuantity.DataPropertyName = "Origin"
        Me.ColSOQuantity.HeaderText = "Origin"
        Me.ColSOQuantity.Name = "ColSOQuantity"
        Me.ColSOQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColSOQuantity.Width = 60
        '
        'ColPrice
        '
        Me.ColPrice.DataPropertyName = "Quantity"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColPrice.DefaultCellStyle = DataGridViewCellStyle10
        Me.ColPrice.Digital = 2
        Me.ColPrice.HeaderText = "Quantity"
        Me.ColPrice.Name = "ColPrice"
        Me.ColPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColPrice.Width = 90
        '
        'ColAmount
        '
        Me.ColAmount.DataPropertyName = "Price"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColAmount.DefaultCellStyle = DataGridViewCellStyle11
        Me.ColAmount.Digital = 2
        Me.ColAmount.HeaderText = "Price"
        Me.ColAmount.Name = "ColAmount"
        Me.ColAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColAmount.Width = 90
        '
        'ColInStockQuantity
        '
        Me.ColInStockQuantity.DataPropertyName = "Amount"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColInStockQuantity.DefaultCellStyle = DataGridViewCellStyle12
        Me.ColInStockQuantity.Digital = 2
        Me.ColInStockQuantity.HeaderText = "Amount"
        Me.ColInStockQuantity.Name = "ColInStockQuantity"
        Me.ColInStockQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColInStockQuantity.Width = 90
        '
        'colDeliveryDate
        '
        Me.colDeliveryDate.DataPropertyName = "VAT"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDeliveryDate.DefaultCellStyle = DataGridViewCellStyle13
        Me.colDeliveryDate.Digital = 2
        Me.colDeliveryDate.HeaderText = "Quantity"
        Me.colDeliveryDate.Name = "colDeliveryDate"
        Me.colDeliveryDate.Width = 90
        '
        'ColDeliveryQuantity
        '
        Me.ColDeliveryQuantity.DataPropertyName = "QuantityVAT"
        Me.ColDeliveryQuantity.HeaderText = "Origin"
        Me.ColDeliveryQuantity.Name = "ColDeliveryQuantity"
        Me.ColDeliveryQuantity.Width = 60
        '
        'ColPriceList
        '
        Me.ColPriceList.DataPropertyName = "ProductAlloc"
        Me.ColPriceList.HeaderText = "ProductAlloc"
        Me.ColPriceList.Name = "ColPriceList"
        Me.ColPriceList.Visible = False
        '
        'mnuGridDetail
        '
        Me.mnuGridDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteDetail, Me.mnuEditDetail, Me.ToolStripMenuItem2})
        Me.mnuGridDetail.Name = "mnuGridExpense"
        Me.mnuGridDetail.Size = New System.Drawing.Size(157, 92)
        '
        'mnuDeleteDetail
        '
        Me.mnuDeleteDetail.Name = "mnuDeleteDetail"
        Me.mnuDeleteDetail.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuDeleteDetail.Size = New System.Drawing.Size(156, 22)
        Me.mnuDeleteDetail.Text = "Xóa sản phẩm"
        Me.mnuDeleteDetail.Visible = False
        '
        'mnuEditDetail
        '
        Me.mnuEditDetail.Name = "mnuEditDetail"
        Me.mnuEditDetail.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuEditDetail.Size = New System.Drawing.Size(156, 22)
        Me.mnuEditDetail.Text = "Sửa sản phẩm"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.txtSOOrder)
        Me.Panel6.Controls.Add(Me.txtCompanyID)
        Me.Panel6.Controls.Add(Me.txtBusinessPartnerID)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Controls.Add(Me.txtEmailCompany)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label30)
        Me.Panel6.Controls.Add(Me.txtContactCompany)
        Me.Panel6.Controls.Add(Me.txtPhoneCompany)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Label25)
        Me.Panel6.Location = New System.Drawing.Point(7, 44)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(994, 146)
        Me.Panel6.TabIndex = 17
        '
        'txtSOOrder
        '
        Me.txtSOOrder.Location = New System.Drawing.Point(386, 10)
        Me.txtSOOrder.Name = "txtSOOrder"
        Me.txtSOOrder.Size = New System.Drawing.Size(90, 22)
        Me.txtSOOrder.TabIndex = 0
        '
        'txtCompanyID
        '
        Me.txtCompanyID.Location = New System.Drawing.Point(158, 94)
        Me.txtCompanyID.Name = "txtCompanyID"
        Me.txtCompanyID.Size = New System.Drawing.Size(578, 22)
        Me.txtCompanyID.TabIndex = 8
        '
        'txtBusinessPartnerID
        '
        Me.txtBusinessPartnerID.Location = New System.Drawing.Point(158, 73)
        Me.txtBusinessPartnerID.Name = "txtBusinessPartnerID"
        Me.txtBusinessPartnerID.Size = New System.Drawing.Size(578, 22)
        Me.txtBusinessPartnerID.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(79, 98)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 14)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Phone No :"
        '
        'txtEmailCompany
        '
        Me.txtEmailCompany.Location = New System.Drawing.Point(158, 52)
        Me.txtEmailCompany.Name = "txtEmailCompany"
        Me.txtEmailCompany.Size = New System.Drawing.Size(578, 22)
        Me.txtEmailCompany.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(79, 77)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(62, 14)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Contactor:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(79, 56)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 14)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Email :"
        '
        'txtContactCompany
        '
        Me.txtContactCompany.Location = New System.Drawing.Point(158, 31)
        Me.txtContactCompany.Name = "txtContactCompany"
        Me.txtContactCompany.Size = New System.Drawing.Size(578, 22)
        Me.txtContactCompany.TabIndex = 2
        '
        'txtPhoneCompany
        '
        Me.txtPhoneCompany.Location = New System.Drawing.Point(158, 10)
        Me.txtPhoneCompany.Name = "txtPhoneCompany"
        Me.txtPhoneCompany.Size = New System.Drawing.Size(122, 22)
        Me.txtPhoneCompany.TabIndex = 1
        Me.txtPhoneCompany.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(343, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 14)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Order"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(79, 34)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 14)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Business Unit"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(79, 14)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 14)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Business Code"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.pnlDateTime)
        Me.Panel2.Controls.Add(Me.picSplitDate)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(996, 40)
        Me.Panel2.TabIndex = 16
        '
        'pnlDateTime
        '
        Me.pnlDateTime.CustomFormat = "dd/MM/yyyy"
        Me.pnlDateTime.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.pnlDateTime.Location = New System.Drawing.Point(477, 7)
        Me.pnlDateTime.Name = "pnlDateTime"
        Me.pnlDateTime.ShowUpDown = True
        Me.pnlDateTime.Size = New System.Drawing.Size(92, 26)
        Me.pnlDateTime.TabIndex = 2
        '
        'picSplitDate
        '
        Me.picSplitDate.BackColor = System.Drawing.Color.Gainsboro
        Me.picSplitDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSplitDate.Location = New System.Drawing.Point(1, 34)
        Me.picSplitDate.Name = "picSplitDate"
        Me.picSplitDate.Size = New System.Drawing.Size(995, 1)
        Me.picSplitDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSplitDate.TabIndex = 1
        Me.picSplitDate.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(2, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(470, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "VAT Invoice"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mnuGridSumAmt
        '
        Me.mnuGridSumAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.mnuGridSumAmt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSumAmtReceipt, Me.mnuSumAmtPurchaseOrder, Me.mnuSumAmtSalesOrder, Me.mnuSumAmtPurchaseReturn, Me.mnuSumAmtSalesReturn, Me.ToolStripMenuItem1, Me.mnuAllDelete, Me.mnuAllEdit, Me.mnuPromotionProduct, Me.mnuPriceProduct, Me.mnuSwap, Me.mnuInterestSetting, Me.mnuToolStripMenuItem6, Me.mnuExcel, Me.mnuAllDeleteDetail})
        Me.mnuGridSumAmt.Name = "mnuGridSumAmt"
        Me.mnuGridSumAmt.Size = New System.Drawing.Size(175, 334)
        '
        'mnuSumAmtReceipt
        '
        Me.mnuSumAmtReceipt.Name = "mnuSumAmtReceipt"
        Me.mnuSumAmtReceipt.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuSumAmtReceipt.Size = New System.Drawing.Size(174, 22)
        Me.mnuSumAmtReceipt.Text = "Print (F7)"
        '
        'mnuSumAmtPurchaseOrder
        '
        Me.mnuSumAmtPurchaseOrder.Name = "mnuSumAmtPurchaseOrder"
        Me.mnuSumAmtPurchaseOrder.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuSumAmtPurchaseOrder.Size = New System.Drawing.Size(174, 22)
        Me.mnuSumAmtPurchaseOrder.Text = "Calc (F12)"
        '
        'mnuSumAmtSalesOrder
        '
        Me.mnuSumAmtSalesOrder.Name = "mnuSumAmtSalesOrder"
        Me.mnuSumAmtSalesOrder.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuSumAmtSalesOrder.Size = New System.Drawing.Size(174, 22)
        Me.mnuSumAmtSalesOrder.Text = "Excel (F9)"
        '
        'mnuSumAmtPurchaseReturn
        '
        Me.mnuSumAmtPurchaseReturn.Name = "mnuSumAmtPurchaseReturn"
        Me.mnuSumAmtPurchaseReturn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuSumAmtPurchaseReturn.Size = New System.Drawing.Size(174, 22)
        Me.mnuSumAmtPurchaseReturn.Text = "Purchase Return"
        '
        'mnuSumAmtSalesReturn
        '
        Me.mnuSumAmtSalesReturn.Name = "mnuSumAmtSalesReturn"
        Me.mnuSumAmtSalesReturn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuSumAmtSalesReturn.Size = New System.Drawing.Size(174, 22)
        Me.mnuSumAmtSalesReturn.Text = "Sales Return"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'mnuAllDelete
        '
        Me.mnuAllDelete.Name = "mnuAllDelete"
        Me.mnuAllDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuAllDelete.Size = New System.Drawing.Size(174, 22)
        Me.mnuAllDelete.Text = "Delete All"
        '
        'mnuAllEdit
        '
        Me.mnuAllEdit.Name = "mnuAllEdit"
        Me.mnuAllEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuAllEdit.Size = New System.Drawing.Size(174, 22)
        Me.mnuAllEdit.Text = "Edit All"
        '
        'mnuPromotionProduct
        '
        Me.mnuPromotionProduct.Name = "mnuPromotionProduct"
        Me.mnuPromotionProduct.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPromotionProduct.Size = New System.Drawing.Size(174, 22)
        Me.mnuPromotionProduct.Text = "Delete (F8)"
        '
        'mnuPriceProduct
        '
        Me.mnuPriceProduct.Name = "mnuPriceProduct"
        Me.mnuPriceProduct.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuPriceProduct.Size = New System.Drawing.Size(174, 22)
        Me.mnuPriceProduct.Text = "Spell"
        '
        'mnuSwap
        '
        Me.mnuSwap.Name = "mnuSwap"
        Me.mnuSwap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuSwap.Size = New System.Drawing.Size(174, 22)
        Me.mnuSwap.Text = "Undo"
        '
        'mnuInterestSetting
        '
        Me.mnuInterestSetting.Name = "mnuInterestSetting"
        Me.mnuInterestSetting.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuInterestSetting.Size = New System.Drawing.Size(174, 22)
        Me.mnuInterestSetting.Text = "Cut (Ctrl+Q)"
        '
        'mnuToolStripMenuItem6
        '
        Me.mnuToolStripMenuItem6.Name = "mnuToolStripMenuItem6"
        Me.mnuToolStripMenuItem6.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuToolStripMenuItem6.Size = New System.Drawing.Size(174, 22)
        Me.mnuToolStripMenuItem6.Text = "Add New Product"
        '
        'mnuExcel
        '
        Me.mnuExcel.Name = "mnuExcel"
        Me.mnuExcel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuExcel.Size = New System.Drawing.Size(174, 22)
        Me.mnuExcel.Text = "Excel Export"
        '
        'mnuAllDeleteDetail
        '
        Me.mnuAllDeleteDetail.Name = "mnuAllDeleteDetail"
        Me.mnuAllDeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuAllDeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuAllDeleteDetail.Text = "Xóa hết"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem2.Text = "Enter From Excel"
        '
        'frmExportTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 469)
        Me.ContextMenuStrip = Me.mnuGridSumAmt
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlMaster)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmExportTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmExportTransfer"
        Me.pnlMaster.ResumeLayout(False)
        Me.pnlMaster.PerformLayout()
        Me.tapMaster.ResumeLayout(False)
        Me.tapGeneral.ResumeLayout(False)
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuGridDetail.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picSplitDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuGridSumAmt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
