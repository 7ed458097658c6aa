Partial Class frmImExportDirect
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles MyBase.Load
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
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.btnPickWH = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.dtgrDetail = New UserCtr.DataGridView
        Me.colProductCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coPriceVND = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tQuantity1 = New UserCtr.NumberCol_Quantity
        Me.tAmount = New UserCtr.NumberCol_Price
        Me.tPriceVND = New UserCtr.NumberCol_Price
        Me.tQuantity = New UserCtr.NumberCol_Quantity
        Me.tPriceUSD = New UserCtr.NumberCol_Price
        Me.tPriceExchange = New UserCtr.NumberCol_Amount
        Me.tPrice = New UserCtr.NumberCol_Quantity
        Me.colDetail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStaff = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertRowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.tToQuantity = New UserCtr.NumBerTextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tTotal = New UserCtr.NumBerTextBox
        Me.label6 = New System.Windows.Forms.Label
        Me.btnTotal = New System.Windows.Forms.Button
        Me.txtFinishSa = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtTax = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tOutwardNo = New System.Windows.Forms.TextBox
        Me.lblSa = New UserCtr.DateTextBox
        Me.cmbDeliver = New UserCtr.ListTextBox
        Me.tPriceList = New System.Windows.Forms.TextBox
        Me.tInWardNo = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblProType = New System.Windows.Forms.Label
        Me.TextFinish = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.lblBb = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMove = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCtrlK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCtrlF4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCtrlF8 = New System.Windows.Forms.ToolStripMenuItem
        Me.tVoucherTypeCode = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkIsOld = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tEmployeeName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tReferenceNo = New System.Windows.Forms.TextBox
        Me.cmbEmployeeCode = New UserCtr.ListTextBox
        Me.cmbWarehouseCodeTransfer = New System.Windows.Forms.TextBox
        Me.tbDeadline = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.tFee = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbTerm = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tDueDate = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbConsignmentNo = New System.Windows.Forms.TextBox
        Me.cmbConsignmentCode = New UserCtr.ListTextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.cmbCustomerCode = New System.Windows.Forms.TextBox
        Me.tWarehouseCode = New UserCtr.ListTextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.cmbExchangeRate = New System.Windows.Forms.CheckBox
        Me.Label45 = New UserCtr.NumBerTextBox
        Me.tDeliverCode = New System.Windows.Forms.Label
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dtgrDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightBlue
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label24.Location = New System.Drawing.Point(1002, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(6, 513)
        Me.Label24.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LightBlue
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label25.Location = New System.Drawing.Point(0, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(6, 513)
        Me.Label25.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LightBlue
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label26.Location = New System.Drawing.Point(0, 519)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(1008, 6)
        Me.Label26.TabIndex = 13
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightBlue
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label30.Location = New System.Drawing.Point(0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(1008, 6)
        Me.Label30.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Button10)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.btnPickWH)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Location = New System.Drawing.Point(6, 228)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(995, 288)
        Me.Panel3.TabIndex = 21
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(663, 225)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 15)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Tổng tiền hàng bằng chữ:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(846, 225)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 15)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Tổng tiền hàng bằng chữ:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label13.Location = New System.Drawing.Point(564, 225)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Old document"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(138, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(435, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "PHÂN BỔ CHI PHÍ CHO GIÁ THỰC TẾ NẾU CÓ}"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(709, 256)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 24)
        Me.Button10.TabIndex = 9
        Me.Button10.Tag = "2"
        Me.Button10.Text = "Redirection"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(708, 256)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 24)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Cancel"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(633, 256)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 24)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Fixing"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(784, 256)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(82, 24)
        Me.Button8.TabIndex = 10
        Me.Button8.Text = "Di chuyển"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(408, 256)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 24)
        Me.Button2.TabIndex = 4
        Me.Button2.Tag = "1"
        Me.Button2.Text = "Preview"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnPickWH
        '
        Me.btnPickWH.Location = New System.Drawing.Point(333, 256)
        Me.btnPickWH.Name = "btnPickWH"
        Me.btnPickWH.Size = New System.Drawing.Size(75, 24)
        Me.btnPickWH.TabIndex = 3
        Me.btnPickWH.Tag = "3"
        Me.btnPickWH.Text = "Take out"
        Me.btnPickWH.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(558, 256)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 24)
        Me.Button3.TabIndex = 6
        Me.Button3.Tag = "2"
        Me.Button3.Text = "Keep"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(483, 256)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 24)
        Me.Button6.TabIndex = 5
        Me.Button6.Tag = "2"
        Me.Button6.Text = "Allocation"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(237, 256)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(96, 24)
        Me.Button5.TabIndex = 2
        Me.Button5.Tag = "2"
        Me.Button5.Text = "Stock check"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(162, 256)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 24)
        Me.Button4.TabIndex = 1
        Me.Button4.Tag = "2"
        Me.Button4.Text = "Copy"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(6, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(988, 219)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dtgrDetail)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(980, 192)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Details information"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dtgrDetail
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.AliceBlue
        Me.dtgrDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dtgrDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dtgrDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgrDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dtgrDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgrDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductCode, Me.colProductName, Me.colPrice, Me.coPriceVND, Me.colAmount, Me.colQuantity1, Me.tQuantity1, Me.tAmount, Me.tPriceVND, Me.tQuantity, Me.tPriceUSD, Me.tPriceExchange, Me.tPrice, Me.colDetail, Me.colStaff})
        Me.dtgrDetail.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dtgrDetail.EnableHeadersVisualStyles = False
        Me.dtgrDetail.Location = New System.Drawing.Point(-2, -2)
        Me.dtgrDetail.MergeHeader = True
        Me.dtgrDetail.Name = "dtgrDetail"
        Me.dtgrDetail.OrderOfEnterKeys = ""
        Me.dtgrDetail.RowHeadersWidth = 31
        Me.dtgrDetail.Size = New System.Drawing.Size(983, 193)
        Me.dtgrDetail.TabIndex = 0
        '
        'colProductCode
        '
        Me.colProductCode.DataPropertyName = "ProductCode"
        Me.colProductCode.HeaderText = "Product code"
        Me.colProductCode.Name = "colProductCode"
        Me.colProductCode.Width = 150
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "ProductName"
        Me.colProductName.HeaderText = "Product name"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 200
        '
        'colPrice
        '
        Me.colPrice.DataPropertyName = "Price"
        Me.colPrice.FillWeight = 90.0!
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colPrice.Visible = False
        Me.colPrice.Width = 80
        '
        'coPriceVND
        '
        Me.coPriceVND.DataPropertyName = "PriceVND"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.coPriceVND.DefaultCellStyle = DataGridViewCellStyle10
        Me.coPriceVND.HeaderText = "Don gia VND"
        Me.coPriceVND.Name = "coPriceVND"
        Me.coPriceVND.Visible = False
        Me.coPriceVND.Width = 70
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount.Width = 70
        '
        'colQuantity1
        '
        Me.colQuantity1.DataPropertyName = "Quantity"
        Me.colQuantity1.HeaderText = "Qty"
        Me.colQuantity1.Name = "colQuantity1"
        Me.colQuantity1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity1.Width = 50
        '
        'tQuantity1
        '
        Me.tQuantity1.DataPropertyName = "QuantityConvert"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tQuantity1.DefaultCellStyle = DataGridViewCellStyle11
        Me.tQuantity1.Digital = 2
        Me.tQuantity1.HeaderText = "Số lượng"
        Me.tQuantity1.Name = "tQuantity1"
        Me.tQuantity1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tQuantity1.Width = 70
        '
        'tAmount
        '
        Me.tAmount.DataPropertyName = "AmountConvert"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tAmount.DefaultCellStyle = DataGridViewCellStyle9
        Me.tAmount.Digital = 2
        Me.tAmount.HeaderText = "Thành tiền"
        Me.tAmount.Name = "tAmount"
        Me.tAmount.Width = 90
        '
        'tPriceVND
        '
        Me.tPriceVND.DataPropertyName = "PriceList"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tPriceVND.DefaultCellStyle = DataGridViewCellStyle13
        Me.tPriceVND.Digital = 2
        Me.tPriceVND.HeaderText = "Đơn giá"
        Me.tPriceVND.Name = "tPriceVND"
        Me.tPriceVND.Width = 90
        '
        'tQuantity
        '
        Me.tQuantity.DataPropertyName = "AmountList"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tQuantity.DefaultCellStyle = DataGridViewCellStyle7
        Me.tQuantity.Digital = 2
        Me.tQuantity.HeaderText = "Số lượng"
        Me.tQuantity.Name = "tQuantity"
        Me.tQuantity.Width = 70
        '
        'tPriceUSD
        '
        Me.tPriceUSD.DataPropertyName = "Quantity1"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tPriceUSD.DefaultCellStyle = DataGridViewCellStyle12
        Me.tPriceUSD.Digital = 2
        Me.tPriceUSD.HeaderText = "Thành tiền"
        Me.tPriceUSD.Name = "tPriceUSD"
        Me.tPriceUSD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tPriceUSD.Width = 90
        '
        'tPriceExchange
        '
        Me.tPriceExchange.DataPropertyName = "tPriceExchange"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tPriceExchange.DefaultCellStyle = DataGridViewCellStyle14
        Me.tPriceExchange.Digital = 2
        Me.tPriceExchange.HeaderText = "Đơn giá"
        Me.tPriceExchange.Name = "tPriceExchange"
        Me.tPriceExchange.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tPriceExchange.Width = 90
        '
        'tPrice
        '
        Me.tPrice.DataPropertyName = "AmountList"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tPrice.DefaultCellStyle = DataGridViewCellStyle16
        Me.tPrice.Digital = 2
        Me.tPrice.HeaderText = "Số lượng"
        Me.tPrice.Name = "tPrice"
        Me.tPrice.ReadOnly = True
        Me.tPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tPrice.Width = 70
        '
        'colDetail
        '
        Me.colDetail.DataPropertyName = "Note"
        Me.colDetail.HeaderText = "Qty"
        Me.colDetail.Name = "colDetail"
        Me.colDetail.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDetail.Width = 50
        '
        'colStaff
        '
        Me.colStaff.DataPropertyName = "EmployeeCode"
        Me.colStaff.HeaderText = "TP bán hàng"
        Me.colStaff.Name = "colStaff"
        Me.colStaff.Width = 80
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertRowsToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(145, 70)
        '
        'InsertRowsToolStripMenuItem
        '
        Me.InsertRowsToolStripMenuItem.Name = "InsertRowsToolStripMenuItem"
        Me.InsertRowsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.InsertRowsToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.InsertRowsToolStripMenuItem.Text = "Insert rows"
        Me.InsertRowsToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem1.Text = "Copy rows"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete rows"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Location = New System.Drawing.Point(7, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 143)
        Me.Panel2.TabIndex = 17
        '
        'tToQuantity
        '
        Me.tToQuantity.Location = New System.Drawing.Point(645, 116)
        Me.tToQuantity.Name = "tToQuantity"
        Me.tToQuantity.Size = New System.Drawing.Size(110, 22)
        Me.tToQuantity.TabIndex = 10
        Me.tToQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tToQuantity.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(616, 120)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(23, 14)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = "To:"
        Me.Label23.Visible = False
        '
        'tTotal
        '
        Me.tTotal.Location = New System.Drawing.Point(696, 50)
        Me.tTotal.Name = "tTotal"
        Me.tTotal.Size = New System.Drawing.Size(59, 22)
        Me.tTotal.TabIndex = 3
        Me.tTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tTotal.Visible = False
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.label6.Location = New System.Drawing.Point(580, 53)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(105, 14)
        Me.label6.TabIndex = 54
        Me.label6.Text = "Product group :"
        Me.label6.Visible = False
        '
        'btnTotal
        '
        Me.btnTotal.BackColor = System.Drawing.Color.Transparent
        Me.btnTotal.FlatAppearance.BorderSize = 0
        Me.btnTotal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTotal.Location = New System.Drawing.Point(761, 115)
        Me.btnTotal.Name = "btnTotal"
        Me.btnTotal.Size = New System.Drawing.Size(70, 21)
        Me.btnTotal.TabIndex = 53
        Me.btnTotal.Text = "( = F4 )"
        Me.btnTotal.UseVisualStyleBackColor = False
        '
        'txtFinishSa
        '
        Me.txtFinishSa.Location = New System.Drawing.Point(964, 198)
        Me.txtFinishSa.Name = "txtFinishSa"
        Me.txtFinishSa.Size = New System.Drawing.Size(25, 22)
        Me.txtFinishSa.TabIndex = 8
        Me.txtFinishSa.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(916, 180)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(73, 14)
        Me.Label44.TabIndex = 21
        Me.Label44.Text = "Finish S/A:"
        Me.Label44.Visible = False
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(933, 130)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(25, 22)
        Me.txtTax.TabIndex = 7
        Me.txtTax.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(894, 133)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 14)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Tax:"
        Me.Label8.Visible = False
        '
        'tOutwardNo
        '
        Me.tOutwardNo.Location = New System.Drawing.Point(333, 94)
        Me.tOutwardNo.Name = "tOutwardNo"
        Me.tOutwardNo.Size = New System.Drawing.Size(276, 22)
        Me.tOutwardNo.TabIndex = 6
        '
        'lblSa
        '
        Me.lblSa.Location = New System.Drawing.Point(434, 50)
        Me.lblSa.Name = "lblSa"
        Me.lblSa.Size = New System.Drawing.Size(90, 22)
        Me.lblSa.TabIndex = 2
        '
        'cmbDeliver
        '
        Me.cmbDeliver.DisplayMember = "AccountCode"
        Me.cmbDeliver.HeightOfList = 150
        Me.cmbDeliver.Location = New System.Drawing.Point(212, 94)
        Me.cmbDeliver.Name = "cmbDeliver"
        Me.cmbDeliver.Size = New System.Drawing.Size(122, 22)
        Me.cmbDeliver.TabIndex = 5
        Me.cmbDeliver.ValueMember = "AccountCode"
        Me.cmbDeliver.WidthOfList = 200
        '
        'tPriceList
        '
        Me.tPriceList.Location = New System.Drawing.Point(964, 130)
        Me.tPriceList.Name = "tPriceList"
        Me.tPriceList.Size = New System.Drawing.Size(32, 22)
        Me.tPriceList.TabIndex = 10
        Me.tPriceList.Visible = False
        '
        'tInWardNo
        '
        Me.tInWardNo.Location = New System.Drawing.Point(212, 180)
        Me.tInWardNo.Name = "tInWardNo"
        Me.tInWardNo.Size = New System.Drawing.Size(543, 22)
        Me.tInWardNo.TabIndex = 20
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(905, 155)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(66, 14)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Refor by ."
        Me.Label43.Visible = False
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(932, 206)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(18, 22)
        Me.Label80.TabIndex = 7
        Me.Label80.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(108, 184)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(62, 14)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Warehouse:"
        '
        'lblProType
        '
        Me.lblProType.AutoSize = True
        Me.lblProType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblProType.Location = New System.Drawing.Point(894, 210)
        Me.lblProType.Name = "lblProType"
        Me.lblProType.Size = New System.Drawing.Size(47, 14)
        Me.lblProType.TabIndex = 0
        Me.lblProType.Text = "Contract:"
        Me.lblProType.Visible = False
        '
        'TextFinish
        '
        Me.TextFinish.Location = New System.Drawing.Point(212, 50)
        Me.TextFinish.Name = "TextFinish"
        Me.TextFinish.Size = New System.Drawing.Size(122, 22)
        Me.TextFinish.TabIndex = 1
        Me.TextFinish.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(108, 98)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(50, 14)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Deliver:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(385, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 14)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Date:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(108, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "S/A no:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.dt1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(996, 40)
        Me.Panel1.TabIndex = 0
        '
        'dt1
        '
        Me.dt1.CustomFormat = "dd/MM/yyyy"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(525, 7)
        Me.dt1.Name = "dt1"
        Me.dt1.ShowUpDown = True
        Me.dt1.Size = New System.Drawing.Size(78, 22)
        Me.dt1.TabIndex = 0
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
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(2, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(517, 32)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Xuất trực tiếp"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuNew, Me.mnuSave, Me.mnuEdit, Me.mnuDelete, Me.mnuCopy, Me.mnuFind, Me.mnuPrint, Me.mnuClose, Me.mnuUndo, Me.lblBb, Me.mnuMove, Me.mnuCtrlK, Me.mnuCtrlF4, Me.mnuCtrlF8})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(175, 334)
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuHelp.Size = New System.Drawing.Size(174, 22)
        Me.mnuHelp.Text = "Copy"
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuNew.Size = New System.Drawing.Size(174, 22)
        Me.mnuNew.Text = "Preview"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(174, 22)
        Me.mnuSave.Text = "Take out"
        '
        'mnuEdit
        '
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuEdit.Size = New System.Drawing.Size(174, 22)
        Me.mnuEdit.Text = "Fixing"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(174, 22)
        Me.mnuDelete.Text = "Agreement"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(174, 22)
        Me.mnuCopy.Text = "Fixing draft"
        '
        'mnuFind
        '
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFind.Size = New System.Drawing.Size(174, 22)
        Me.mnuFind.Text = "Search"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(174, 22)
        Me.mnuPrint.Text = "Rate"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(174, 22)
        Me.mnuClose.Text = "Redirection"
        '
        'mnuUndo
        '
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuUndo.Size = New System.Drawing.Size(174, 22)
        Me.mnuUndo.Text = "Inventory"
        '
        'lblBb
        '
        Me.lblBb.Name = "lblBb"
        Me.lblBb.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.lblBb.Size = New System.Drawing.Size(174, 22)
        Me.lblBb.Text = "Document list"
        '
        'mnuMove
        '
        Me.mnuMove.Name = "mnuMove"
        Me.mnuMove.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuMove.Size = New System.Drawing.Size(174, 22)
        Me.mnuMove.Text = "Di chuyển"
        '
        'mnuCtrlK
        '
        Me.mnuCtrlK.Name = "mnuCtrlK"
        Me.mnuCtrlK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuCtrlK.Size = New System.Drawing.Size(174, 22)
        Me.mnuCtrlK.Text = ""
        '
        'mnuCtrlF4
        '
        Me.mnuCtrlF4.Name = "mnuCtrlF4"
        Me.mnuCtrlF4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuCtrlF4.Size = New System.Drawing.Size(174, 22)
        Me.mnuCtrlF4.Text = ""
        '
        'mnuCtrlF8
        '
        Me.mnuCtrlF8.Name = "mnuCtrlF8"
        Me.mnuCtrlF8.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuCtrlF8.Size = New System.Drawing.Size(174, 22)
        Me.mnuCtrlF8.Text = ""
        '
        'tVoucherTypeCode
        '
        Me.tVoucherTypeCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tVoucherTypeCode.FormattingEnabled = True
        Me.tVoucherTypeCode.Location = New System.Drawing.Point(212, 72)
        Me.tVoucherTypeCode.Name = "tVoucherTypeCode"
        Me.tVoucherTypeCode.Size = New System.Drawing.Size(543, 22)
        Me.tVoucherTypeCode.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(108, 77)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 14)
        Me.Label17.TabIndex = 63
        Me.Label17.Text = "Program type:"
        '
        'chkIsOld
        '
        Me.chkIsOld.AutoSize = True
        Me.chkIsOld.BackColor = System.Drawing.Color.Transparent
        Me.chkIsOld.Location = New System.Drawing.Point(792, 74)
        Me.chkIsOld.Name = "chkIsOld"
        Me.chkIsOld.Size = New System.Drawing.Size(120, 18)
        Me.chkIsOld.TabIndex = 64
        Me.chkIsOld.Text = "Old voucher"
        Me.chkIsOld.UseVisualStyleBackColor = False
        Me.chkIsOld.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(811, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 14)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "Transfer rate:"
        Me.Label9.Visible = False
        '
        'tEmployeeName
        '
        Me.tEmployeeName.Location = New System.Drawing.Point(897, 98)
        Me.tEmployeeName.Name = "tEmployeeName"
        Me.tEmployeeName.Size = New System.Drawing.Size(30, 22)
        Me.tEmployeeName.TabIndex = 65
        Me.tEmployeeName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tEmployeeName.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(108, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 14)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Reference no:"
        '
        'tReferenceNo
        '
        Me.tReferenceNo.Location = New System.Drawing.Point(212, 138)
        Me.tReferenceNo.Name = "tReferenceNo"
        Me.tReferenceNo.Size = New System.Drawing.Size(312, 22)
        Me.tReferenceNo.TabIndex = 11
        '
        'cmbEmployeeCode
        '
        Me.cmbEmployeeCode.DisplayMember = "AccountCode"
        Me.cmbEmployeeCode.HeightOfList = 150
        Me.cmbEmployeeCode.Location = New System.Drawing.Point(212, 116)
        Me.cmbEmployeeCode.Name = "cmbEmployeeCode"
        Me.cmbEmployeeCode.Size = New System.Drawing.Size(122, 22)
        Me.cmbEmployeeCode.TabIndex = 8
        Me.cmbEmployeeCode.ValueMember = "AccountCode"
        Me.cmbEmployeeCode.WidthOfList = 200
        '
        'cmbWarehouseCodeTransfer
        '
        Me.cmbWarehouseCodeTransfer.Location = New System.Drawing.Point(609, 138)
        Me.cmbWarehouseCodeTransfer.Name = "cmbWarehouseCodeTransfer"
        Me.cmbWarehouseCodeTransfer.Size = New System.Drawing.Size(146, 22)
        Me.cmbWarehouseCodeTransfer.TabIndex = 12
        '
        'tbDeadline
        '
        Me.tbDeadline.Location = New System.Drawing.Point(333, 116)
        Me.tbDeadline.Name = "tbDeadline"
        Me.tbDeadline.Size = New System.Drawing.Size(276, 22)
        Me.tbDeadline.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(108, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 14)
        Me.Label19.TabIndex = 72
        Me.Label19.Text = "Contract:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(526, 140)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 14)
        Me.Label21.TabIndex = 73
        Me.Label21.Text = "Trans Warehouse:"
        '
        'tFee
        '
        Me.tFee.Location = New System.Drawing.Point(792, 138)
        Me.tFee.Name = "tFee"
        Me.tFee.Size = New System.Drawing.Size(99, 22)
        Me.tFee.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(763, 142)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 14)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "Tiêu chí"
        '
        'cmbTerm
        '
        Me.cmbTerm.Location = New System.Drawing.Point(792, 202)
        Me.cmbTerm.Name = "cmbTerm"
        Me.cmbTerm.Size = New System.Drawing.Size(99, 22)
        Me.cmbTerm.TabIndex = 19
        Me.cmbTerm.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(763, 207)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 14)
        Me.Label11.TabIndex = 82
        Me.Label11.Text = "Tiêu chí"
        Me.Label11.Visible = False
        '
        'tDueDate
        '
        Me.tDueDate.Location = New System.Drawing.Point(609, 202)
        Me.tDueDate.Name = "tDueDate"
        Me.tDueDate.Size = New System.Drawing.Size(146, 22)
        Me.tDueDate.TabIndex = 18
        Me.tDueDate.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(549, 207)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 14)
        Me.Label22.TabIndex = 81
        Me.Label22.Text = "Đến hạn:"
        Me.Label22.Visible = False
        '
        'cmbConsignmentNo
        '
        Me.cmbConsignmentNo.Location = New System.Drawing.Point(332, 202)
        Me.cmbConsignmentNo.Name = "cmbConsignmentNo"
        Me.cmbConsignmentNo.Size = New System.Drawing.Size(192, 22)
        Me.cmbConsignmentNo.TabIndex = 17
        Me.cmbConsignmentNo.Visible = False
        '
        'cmbConsignmentCode
        '
        Me.cmbConsignmentCode.DisplayMember = "AccountCode"
        Me.cmbConsignmentCode.HeightOfList = 150
        Me.cmbConsignmentCode.Location = New System.Drawing.Point(212, 202)
        Me.cmbConsignmentCode.Name = "cmbConsignmentCode"
        Me.cmbConsignmentCode.Size = New System.Drawing.Size(122, 22)
        Me.cmbConsignmentCode.TabIndex = 16
        Me.cmbConsignmentCode.ValueMember = "AccountCode"
        Me.cmbConsignmentCode.Visible = False
        Me.cmbConsignmentCode.WidthOfList = 200
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(108, 208)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(42, 14)
        Me.Label49.TabIndex = 80
        Me.Label49.Text = "Consign:"
        Me.Label49.Visible = False
        '
        'cmbCustomerCode
        '
        Me.cmbCustomerCode.Location = New System.Drawing.Point(333, 158)
        Me.cmbCustomerCode.Name = "cmbCustomerCode"
        Me.cmbCustomerCode.Size = New System.Drawing.Size(422, 22)
        Me.cmbCustomerCode.TabIndex = 15
        '
        'tWarehouseCode
        '
        Me.tWarehouseCode.DisplayMember = "AccountCode"
        Me.tWarehouseCode.HeightOfList = 150
        Me.tWarehouseCode.Location = New System.Drawing.Point(212, 158)
        Me.tWarehouseCode.Name = "tWarehouseCode"
        Me.tWarehouseCode.Size = New System.Drawing.Size(122, 22)
        Me.tWarehouseCode.TabIndex = 14
        Me.tWarehouseCode.ValueMember = "AccountCode"
        Me.tWarehouseCode.WidthOfList = 200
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
        'cmbExchangeRate
        '
        Me.cmbExchangeRate.AutoSize = True
        Me.cmbExchangeRate.BackColor = System.Drawing.Color.Transparent
        Me.cmbExchangeRate.Location = New System.Drawing.Point(792, 52)
        Me.cmbExchangeRate.Name = "cmbExchangeRate"
        Me.cmbExchangeRate.Size = New System.Drawing.Size(142, 18)
        Me.cmbExchangeRate.TabIndex = 86
        Me.cmbExchangeRate.Text = "Type of Exchange Rate :"
        Me.cmbExchangeRate.UseVisualStyleBackColor = False
        Me.cmbExchangeRate.Visible = False
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(645, 94)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(110, 22)
        Me.Label45.TabIndex = 7
        Me.Label45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label45.Visible = False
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
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.tDeliverCode)
        Me.Controls.Add(Me.cmbExchangeRate)
        Me.Controls.Add(Me.cmbCustomerCode)
        Me.Controls.Add(Me.tWarehouseCode)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.cmbTerm)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tDueDate)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cmbConsignmentNo)
        Me.Controls.Add(Me.cmbConsignmentCode)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.tFee)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tReferenceNo)
        Me.Controls.Add(Me.cmbEmployeeCode)
        Me.Controls.Add(Me.cmbWarehouseCodeTransfer)
        Me.Controls.Add(Me.tbDeadline)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tEmployeeName)
        Me.Controls.Add(Me.chkIsOld)
        Me.Controls.Add(Me.tVoucherTypeCode)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tTotal)
        Me.Controls.Add(Me.tToQuantity)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.btnTotal)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtFinishSa)
        Me.Controls.Add(Me.txtTax)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblSa)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tOutwardNo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.cmbDeliver)
        Me.Controls.Add(Me.TextFinish)
        Me.Controls.Add(Me.tPriceList)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.tInWardNo)
        Me.Controls.Add(Me.lblProType)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label80)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmImExportDirect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmImExportDirect"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dtgrDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
