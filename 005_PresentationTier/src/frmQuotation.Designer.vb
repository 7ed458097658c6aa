Partial Class frmQuotation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles MyBase.Load
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuotation))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tpnlPricingInfo = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Button
        Me.Label104 = New System.Windows.Forms.Button
        Me.Label103 = New System.Windows.Forms.Button
        Me.Label97 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DataGridView1 = New UserCtr.DataGridView
        Me.OrderID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BegQuan = New UserCtr.NumberCol_Quantity
        Me.HitAction = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Price = New UserCtr.NumberCol_Price
        Me.Amount = New UserCtr.NumberCol_Amount
        Me.No = New UserCtr.NumberCol
        Me.UnitCost = New UserCtr.NumberCol_Price
        Me.Cost = New UserCtr.NumberCol_Amount
        Me.UsedQTY = New UserCtr.NumberCol_Quantity
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Warranty = New UserCtr.NumberCol_Quantity
        Me.Delivery_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsAction = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miDeleteQuoteItem = New System.Windows.Forms.ToolStripMenuItem
        Me.miDeleteGoods = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlGeneralInfo = New System.Windows.Forms.Panel
        Me.tbxReceiveTerm = New System.Windows.Forms.TextBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.tbxShipTo = New System.Windows.Forms.TextBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.tbxCurrencyName = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.tbxExchangeRate = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.tbxState = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.tbxDistrict = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.tbxCountry = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.tbxAreaName = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.tbxRepresentative = New System.Windows.Forms.TextBox
        Me.tbxValidDate = New UserCtr.DateTextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.btnViewDetail = New System.Windows.Forms.Button
        Me.tbxImEx = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbxAddress = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbxTel = New System.Windows.Forms.TextBox
        Me.DateTextBox1 = New UserCtr.DateTextBox
        Me.ListTextBox1 = New UserCtr.ListTextBox
        Me.tbxCustomerDetailID = New System.Windows.Forms.TextBox
        Me.tbxCustomerID = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbxCustomerName = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.tbxTypeName = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.pnlCreditInfo = New System.Windows.Forms.Panel
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label109_Copy = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.btnSaveConstraintsOrder = New System.Windows.Forms.PictureBox
        Me.Label97_Copy = New System.Windows.Forms.Label
        Me.cmsCommandMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miDeleteCourseOfPayment = New System.Windows.Forms.ToolStripMenuItem
        Me.miNewCourseOfPayment = New System.Windows.Forms.ToolStripMenuItem
        Me.miCourseOfPayment = New System.Windows.Forms.ToolStripMenuItem
        Me.miCertificateCode = New System.Windows.Forms.ToolStripMenuItem
        Me.miProductSourceCode = New System.Windows.Forms.ToolStripMenuItem
        Me.miOrigin = New System.Windows.Forms.ToolStripMenuItem
        Me.miPaymentDate = New System.Windows.Forms.ToolStripMenuItem
        Me.miNotes = New System.Windows.Forms.ToolStripMenuItem
        Me.miPrePrice = New System.Windows.Forms.ToolStripMenuItem
        Me.miFinalCost = New System.Windows.Forms.ToolStripMenuItem
        Me.miCost = New System.Windows.Forms.ToolStripMenuItem
        Me.miBaseUnit = New System.Windows.Forms.ToolStripMenuItem
        Me.miBaseQty = New System.Windows.Forms.ToolStripMenuItem
        Me.miSaveToPictureToClipboard = New System.Windows.Forms.ToolStripMenuItem
        Me.mitmReportSetUp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tpnlPricingInfo.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAction.SuspendLayout()
        Me.pnlGeneralInfo.SuspendLayout()
        Me.pnlCreditInfo.SuspendLayout()
        CType(Me.btnSaveConstraintsOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCommandMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'tpnlPricingInfo
        '
        Me.tpnlPricingInfo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tpnlPricingInfo, "tpnlPricingInfo")
        Me.tpnlPricingInfo.Controls.Add(Me.Label2)
        Me.tpnlPricingInfo.Controls.Add(Me.Label16)
        Me.tpnlPricingInfo.Controls.Add(Me.Label4)
        Me.tpnlPricingInfo.Controls.Add(Me.Label7)
        Me.tpnlPricingInfo.Controls.Add(Me.Label1)
        Me.tpnlPricingInfo.Controls.Add(Me.Label10)
        Me.tpnlPricingInfo.Controls.Add(Me.Label15)
        Me.tpnlPricingInfo.Controls.Add(Me.Label3)
        Me.tpnlPricingInfo.Controls.Add(Me.Label6)
        Me.tpnlPricingInfo.Controls.Add(Me.Label9)
        Me.tpnlPricingInfo.Controls.Add(Me.Label18)
        Me.tpnlPricingInfo.Controls.Add(Me.Label14)
        Me.tpnlPricingInfo.Controls.Add(Me.Label104)
        Me.tpnlPricingInfo.Controls.Add(Me.Label103)
        Me.tpnlPricingInfo.Controls.Add(Me.Label97)
        Me.tpnlPricingInfo.Controls.Add(Me.Label29)
        Me.tpnlPricingInfo.Controls.Add(Me.Label30)
        Me.tpnlPricingInfo.Controls.Add(Me.TabControl1)
        Me.tpnlPricingInfo.Name = "tpnlPricingInfo"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label16.Name = "Label16"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Name = "Label7"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Name = "Label10"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.Label15.Name = "Label15"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.Tag = "Price"
        Me.Label3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.Label6.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.Label9.UseVisualStyleBackColor = True
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.Label18.UseVisualStyleBackColor = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.Label14.Tag = "Amount"
        Me.Label14.UseVisualStyleBackColor = True
        '
        'Label104
        '
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.Name = "Label104"
        Me.Label104.Tag = "Amount"
        Me.Label104.UseVisualStyleBackColor = True
        '
        'Label103
        '
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.Name = "Label103"
        Me.Label103.Tag = "Amount"
        Me.Label103.UseVisualStyleBackColor = True
        '
        'Label97
        '
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        Me.Label97.Tag = "Amount"
        Me.Label97.UseVisualStyleBackColor = True
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.Label29.Tag = "Amount"
        Me.Label29.UseVisualStyleBackColor = True
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.Label30.Tag = "Amount"
        Me.Label30.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OrderID, Me.ItemID, Me.ItemName, Me.BegQuan, Me.HitAction, Me.Price, Me.Amount, Me.No, Me.UnitCost, Me.Cost, Me.UsedQTY, Me.UnitID, Me.Warranty, Me.Delivery_Desc})
        Me.DataGridView1.ContextMenuStrip = Me.cmsAction
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.MergeHeader = True
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.OrderOfEnterKeys = ""
        '
        'OrderID
        '
        Me.OrderID.DataPropertyName = "quoteItemID"
        resources.ApplyResources(Me.OrderID, "OrderID")
        Me.OrderID.Name = "OrderID"
        Me.OrderID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ItemName.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'BegQuan
        '
        Me.BegQuan.DataPropertyName = "quantity"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BegQuan.DefaultCellStyle = DataGridViewCellStyle4
        Me.BegQuan.Digital = 2
        resources.ApplyResources(Me.BegQuan, "BegQuan")
        Me.BegQuan.Name = "BegQuan"
        Me.BegQuan.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'HitAction
        '
        Me.HitAction.DataPropertyName = "Item_desc"
        resources.ApplyResources(Me.HitAction, "HitAction")
        Me.HitAction.Name = "HitAction"
        '
        'Price
        '
        Me.Price.DataPropertyName = "Price"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Price.DefaultCellStyle = DataGridViewCellStyle5
        Me.Price.Digital = 2
        resources.ApplyResources(Me.Price, "Price")
        Me.Price.Name = "Price"
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "Amount"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle6
        Me.Amount.Digital = 2
        resources.ApplyResources(Me.Amount, "Amount")
        Me.Amount.Name = "Amount"
        '
        'No
        '
        Me.No.DataPropertyName = "Note"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.No.DefaultCellStyle = DataGridViewCellStyle7
        Me.No.Digital = 0
        resources.ApplyResources(Me.No, "No")
        Me.No.Name = "No"
        '
        'UnitCost
        '
        Me.UnitCost.DataPropertyName = "UnitCost"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UnitCost.DefaultCellStyle = DataGridViewCellStyle8
        Me.UnitCost.Digital = 2
        resources.ApplyResources(Me.UnitCost, "UnitCost")
        Me.UnitCost.Name = "UnitCost"
        Me.UnitCost.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Cost
        '
        Me.Cost.DataPropertyName = "Cost"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cost.DefaultCellStyle = DataGridViewCellStyle9
        Me.Cost.Digital = 2
        resources.ApplyResources(Me.Cost, "Cost")
        Me.Cost.Name = "Cost"
        Me.Cost.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'UsedQTY
        '
        Me.UsedQTY.DataPropertyName = "UsedQty"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UsedQTY.DefaultCellStyle = DataGridViewCellStyle10
        Me.UsedQTY.Digital = 2
        resources.ApplyResources(Me.UsedQTY, "UsedQTY")
        Me.UsedQTY.Name = "UsedQTY"
        '
        'UnitID
        '
        Me.UnitID.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.UnitID, "UnitID")
        Me.UnitID.Name = "UnitID"
        '
        'Warranty
        '
        Me.Warranty.DataPropertyName = "ManWarranty"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Warranty.DefaultCellStyle = DataGridViewCellStyle11
        Me.Warranty.Digital = 2
        resources.ApplyResources(Me.Warranty, "Warranty")
        Me.Warranty.Name = "Warranty"
        '
        'Delivery_Desc
        '
        Me.Delivery_Desc.DataPropertyName = "reason"
        resources.ApplyResources(Me.Delivery_Desc, "Delivery_Desc")
        Me.Delivery_Desc.Name = "Delivery_Desc"
        Me.Delivery_Desc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'cmsAction
        '
        Me.cmsAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miDeleteQuoteItem, Me.miDeleteGoods, Me.ToolStripMenuItem1})
        Me.cmsAction.Name = "cmsAction"
        resources.ApplyResources(Me.cmsAction, "cmsAction")
        '
        'miDeleteQuoteItem
        '
        Me.miDeleteQuoteItem.Name = "miDeleteQuoteItem"
        resources.ApplyResources(Me.miDeleteQuoteItem, "miDeleteQuoteItem")
        '
        'miDeleteGoods
        '
        Me.miDeleteGoods.Name = "miDeleteGoods"
        resources.ApplyResources(Me.miDeleteGoods, "miDeleteGoods")
        '
        'pnlGeneralInfo
        '
        Me.pnlGeneralInfo.BackColor = System.Drawing.Color.Transparent
        Me.pnlGeneralInfo.Controls.Add(Me.tbxReceiveTerm)
        Me.pnlGeneralInfo.Controls.Add(Me.Label130)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxShipTo)
        Me.pnlGeneralInfo.Controls.Add(Me.Label109)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxCurrencyName)
        Me.pnlGeneralInfo.Controls.Add(Me.Label85)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxExchangeRate)
        Me.pnlGeneralInfo.Controls.Add(Me.Label84)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxState)
        Me.pnlGeneralInfo.Controls.Add(Me.Label83)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxDistrict)
        Me.pnlGeneralInfo.Controls.Add(Me.Label82)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxCountry)
        Me.pnlGeneralInfo.Controls.Add(Me.Label33)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxAreaName)
        Me.pnlGeneralInfo.Controls.Add(Me.Label54)
        Me.pnlGeneralInfo.Controls.Add(Me.Label31)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxRepresentative)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxValidDate)
        Me.pnlGeneralInfo.Controls.Add(Me.Label50)
        Me.pnlGeneralInfo.Controls.Add(Me.btnViewDetail)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxImEx)
        Me.pnlGeneralInfo.Controls.Add(Me.Label22)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxAddress)
        Me.pnlGeneralInfo.Controls.Add(Me.Label23)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxTel)
        Me.pnlGeneralInfo.Controls.Add(Me.DateTextBox1)
        Me.pnlGeneralInfo.Controls.Add(Me.ListTextBox1)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxCustomerDetailID)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxCustomerID)
        Me.pnlGeneralInfo.Controls.Add(Me.Label20)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxCustomerName)
        Me.pnlGeneralInfo.Controls.Add(Me.Label24)
        Me.pnlGeneralInfo.Controls.Add(Me.Label102)
        Me.pnlGeneralInfo.Controls.Add(Me.tbxTypeName)
        Me.pnlGeneralInfo.Controls.Add(Me.Label61)
        Me.pnlGeneralInfo.Controls.Add(Me.Label13)
        Me.pnlGeneralInfo.Controls.Add(Me.Label146)
        resources.ApplyResources(Me.pnlGeneralInfo, "pnlGeneralInfo")
        Me.pnlGeneralInfo.Name = "pnlGeneralInfo"
        '
        'tbxReceiveTerm
        '
        resources.ApplyResources(Me.tbxReceiveTerm, "tbxReceiveTerm")
        Me.tbxReceiveTerm.Name = "tbxReceiveTerm"
        '
        'Label130
        '
        resources.ApplyResources(Me.Label130, "Label130")
        Me.Label130.BackColor = System.Drawing.Color.Transparent
        Me.Label130.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label130.Name = "Label130"
        '
        'tbxShipTo
        '
        resources.ApplyResources(Me.tbxShipTo, "tbxShipTo")
        Me.tbxShipTo.Name = "tbxShipTo"
        '
        'Label109
        '
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label109.Name = "Label109"
        '
        'tbxCurrencyName
        '
        resources.ApplyResources(Me.tbxCurrencyName, "tbxCurrencyName")
        Me.tbxCurrencyName.Name = "tbxCurrencyName"
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label85.Name = "Label85"
        '
        'tbxExchangeRate
        '
        resources.ApplyResources(Me.tbxExchangeRate, "tbxExchangeRate")
        Me.tbxExchangeRate.Name = "tbxExchangeRate"
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label84.Name = "Label84"
        '
        'tbxState
        '
        resources.ApplyResources(Me.tbxState, "tbxState")
        Me.tbxState.Name = "tbxState"
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label83.Name = "Label83"
        '
        'tbxDistrict
        '
        resources.ApplyResources(Me.tbxDistrict, "tbxDistrict")
        Me.tbxDistrict.Name = "tbxDistrict"
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label82.Name = "Label82"
        '
        'tbxCountry
        '
        resources.ApplyResources(Me.tbxCountry, "tbxCountry")
        Me.tbxCountry.Name = "tbxCountry"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label33.Name = "Label33"
        '
        'tbxAreaName
        '
        resources.ApplyResources(Me.tbxAreaName, "tbxAreaName")
        Me.tbxAreaName.Name = "tbxAreaName"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label54.Name = "Label54"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label31.Name = "Label31"
        '
        'tbxRepresentative
        '
        resources.ApplyResources(Me.tbxRepresentative, "tbxRepresentative")
        Me.tbxRepresentative.Name = "tbxRepresentative"
        '
        'tbxValidDate
        '
        resources.ApplyResources(Me.tbxValidDate, "tbxValidDate")
        Me.tbxValidDate.Name = "tbxValidDate"
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label50.Name = "Label50"
        '
        'btnViewDetail
        '
        Me.btnViewDetail.BackColor = System.Drawing.Color.Transparent
        Me.btnViewDetail.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnViewDetail, "btnViewDetail")
        Me.btnViewDetail.Name = "btnViewDetail"
        Me.btnViewDetail.UseVisualStyleBackColor = False
        '
        'tbxImEx
        '
        resources.ApplyResources(Me.tbxImEx, "tbxImEx")
        Me.tbxImEx.Name = "tbxImEx"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label22.Name = "Label22"
        '
        'tbxAddress
        '
        resources.ApplyResources(Me.tbxAddress, "tbxAddress")
        Me.tbxAddress.Name = "tbxAddress"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label23.Name = "Label23"
        '
        'tbxTel
        '
        resources.ApplyResources(Me.tbxTel, "tbxTel")
        Me.tbxTel.Name = "tbxTel"
        '
        'DateTextBox1
        '
        resources.ApplyResources(Me.DateTextBox1, "DateTextBox1")
        Me.DateTextBox1.Name = "DateTextBox1"
        '
        'ListTextBox1
        '
        Me.ListTextBox1.DisplayMember = "MPLDName"
        Me.ListTextBox1.HeightOfList = 150
        resources.ApplyResources(Me.ListTextBox1, "ListTextBox1")
        Me.ListTextBox1.Name = "ListTextBox1"
        Me.ListTextBox1.ValueMember = "MPLDID"
        Me.ListTextBox1.WidthOfList = 200
        '
        'tbxCustomerDetailID
        '
        resources.ApplyResources(Me.tbxCustomerDetailID, "tbxCustomerDetailID")
        Me.tbxCustomerDetailID.Name = "tbxCustomerDetailID"
        '
        'tbxCustomerID
        '
        resources.ApplyResources(Me.tbxCustomerID, "tbxCustomerID")
        Me.tbxCustomerID.Name = "tbxCustomerID"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label20.Name = "Label20"
        '
        'tbxCustomerName
        '
        resources.ApplyResources(Me.tbxCustomerName, "tbxCustomerName")
        Me.tbxCustomerName.Name = "tbxCustomerName"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label24.Name = "Label24"
        '
        'Label102
        '
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label102.Name = "Label102"
        '
        'tbxTypeName
        '
        resources.ApplyResources(Me.tbxTypeName, "tbxTypeName")
        Me.tbxTypeName.Name = "tbxTypeName"
        Me.tbxTypeName.TabStop = False
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label61.Name = "Label61"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label13.Name = "Label13"
        '
        'Label146
        '
        resources.ApplyResources(Me.Label146, "Label146")
        Me.Label146.BackColor = System.Drawing.Color.Transparent
        Me.Label146.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label146.Name = "Label146"
        '
        'pnlCreditInfo
        '
        Me.pnlCreditInfo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.pnlCreditInfo, "pnlCreditInfo")
        Me.pnlCreditInfo.Controls.Add(Me.Label120)
        Me.pnlCreditInfo.Controls.Add(Me.Label109_Copy)
        Me.pnlCreditInfo.Controls.Add(Me.DateTimePicker1)
        Me.pnlCreditInfo.Controls.Add(Me.btnSaveConstraintsOrder)
        Me.pnlCreditInfo.Controls.Add(Me.Label97_Copy)
        Me.pnlCreditInfo.Name = "pnlCreditInfo"
        '
        'Label120
        '
        resources.ApplyResources(Me.Label120, "Label120")
        Me.Label120.BackColor = System.Drawing.Color.Transparent
        Me.Label120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label120.Name = "Label120"
        '
        'Label109_Copy
        '
        resources.ApplyResources(Me.Label109_Copy, "Label109_Copy")
        Me.Label109_Copy.BackColor = System.Drawing.Color.Transparent
        Me.Label109_Copy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label109_Copy.Name = "Label109_Copy"
        '
        'DateTimePicker1
        '
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        '
        'btnSaveConstraintsOrder
        '
        Me.btnSaveConstraintsOrder.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.btnSaveConstraintsOrder, "btnSaveConstraintsOrder")
        Me.btnSaveConstraintsOrder.Name = "btnSaveConstraintsOrder"
        Me.btnSaveConstraintsOrder.TabStop = False
        '
        'Label97_Copy
        '
        Me.Label97_Copy.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label97_Copy, "Label97_Copy")
        Me.Label97_Copy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label97_Copy.Name = "Label97_Copy"
        '
        'cmsCommandMenu
        '
        resources.ApplyResources(Me.cmsCommandMenu, "cmsCommandMenu")
        Me.cmsCommandMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miDeleteCourseOfPayment, Me.miNewCourseOfPayment, Me.miCourseOfPayment, Me.miCertificateCode, Me.miProductSourceCode, Me.miOrigin, Me.miPaymentDate, Me.miNotes, Me.miPrePrice, Me.miFinalCost, Me.miCost, Me.miBaseUnit, Me.miBaseQty, Me.miSaveToPictureToClipboard, Me.mitmReportSetUp})
        Me.cmsCommandMenu.Name = "cmsCommandMenu"
        '
        'miDeleteCourseOfPayment
        '
        Me.miDeleteCourseOfPayment.Name = "miDeleteCourseOfPayment"
        resources.ApplyResources(Me.miDeleteCourseOfPayment, "miDeleteCourseOfPayment")
        '
        'miNewCourseOfPayment
        '
        Me.miNewCourseOfPayment.Name = "miNewCourseOfPayment"
        resources.ApplyResources(Me.miNewCourseOfPayment, "miNewCourseOfPayment")
        '
        'miCourseOfPayment
        '
        Me.miCourseOfPayment.Name = "miCourseOfPayment"
        resources.ApplyResources(Me.miCourseOfPayment, "miCourseOfPayment")
        '
        'miCertificateCode
        '
        Me.miCertificateCode.Name = "miCertificateCode"
        resources.ApplyResources(Me.miCertificateCode, "miCertificateCode")
        '
        'miProductSourceCode
        '
        Me.miProductSourceCode.Name = "miProductSourceCode"
        resources.ApplyResources(Me.miProductSourceCode, "miProductSourceCode")
        '
        'miOrigin
        '
        Me.miOrigin.Name = "miOrigin"
        resources.ApplyResources(Me.miOrigin, "miOrigin")
        '
        'miPaymentDate
        '
        Me.miPaymentDate.Name = "miPaymentDate"
        resources.ApplyResources(Me.miPaymentDate, "miPaymentDate")
        '
        'miNotes
        '
        Me.miNotes.Name = "miNotes"
        resources.ApplyResources(Me.miNotes, "miNotes")
        '
        'miPrePrice
        '
        Me.miPrePrice.Name = "miPrePrice"
        resources.ApplyResources(Me.miPrePrice, "miPrePrice")
        '
        'miFinalCost
        '
        Me.miFinalCost.Name = "miFinalCost"
        resources.ApplyResources(Me.miFinalCost, "miFinalCost")
        '
        'miCost
        '
        Me.miCost.Name = "miCost"
        resources.ApplyResources(Me.miCost, "miCost")
        '
        'miBaseUnit
        '
        Me.miBaseUnit.Name = "miBaseUnit"
        resources.ApplyResources(Me.miBaseUnit, "miBaseUnit")
        '
        'miBaseQty
        '
        Me.miBaseQty.Name = "miBaseQty"
        resources.ApplyResources(Me.miBaseQty, "miBaseQty")
        '
        'miSaveToPictureToClipboard
        '
        Me.miSaveToPictureToClipboard.Name = "miSaveToPictureToClipboard"
        resources.ApplyResources(Me.miSaveToPictureToClipboard, "miSaveToPictureToClipboard")
        '
        'mitmReportSetUp
        '
        Me.mitmReportSetUp.Name = "mitmReportSetUp"
        resources.ApplyResources(Me.mitmReportSetUp, "mitmReportSetUp")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'frmQuotation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ContextMenuStrip = Me.cmsCommandMenu
        Me.Controls.Add(Me.tpnlPricingInfo)
        Me.Controls.Add(Me.pnlGeneralInfo)
        Me.Controls.Add(Me.pnlCreditInfo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmQuotation"
        Me.tpnlPricingInfo.ResumeLayout(False)
        Me.tpnlPricingInfo.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAction.ResumeLayout(False)
        Me.pnlGeneralInfo.ResumeLayout(False)
        Me.pnlGeneralInfo.PerformLayout()
        Me.pnlCreditInfo.ResumeLayout(False)
        Me.pnlCreditInfo.PerformLayout()
        CType(Me.btnSaveConstraintsOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCommandMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
