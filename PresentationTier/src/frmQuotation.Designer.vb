Partial Class frmQuotation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.lblSumAmount = New System.Windows.Forms.Label
        Me.lblSumAmount_value = New System.Windows.Forms.Label
        Me.lblSumNoneVAT = New System.Windows.Forms.Label
        Me.lblSumNoneVAT_value = New System.Windows.Forms.Label
        Me.lblSumQuantitty2 = New System.Windows.Forms.Label
        Me.lblSumQuantitty2_value = New System.Windows.Forms.Label
        Me.lblInformation = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnApportion = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPre = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.tabDetail = New System.Windows.Forms.TabControl
        Me.tabQuotationDetail = New System.Windows.Forms.TabPage
        Me.dgDetail = New UserCtr.DataGridView
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New UserCtr.NumberCol_Quantity
        Me.colSpecDetail = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colUnitPriceNoneVAT = New UserCtr.NumberCol_Price
        Me.colAmountNoneVAT = New UserCtr.NumberCol_Amount
        Me.colTaxRate = New UserCtr.NumberCol
        Me.colUnitPrice = New UserCtr.NumberCol_Price
        Me.colAmount = New UserCtr.NumberCol_Amount
        Me.colQtyRate = New UserCtr.NumberCol_Quantity
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity2 = New UserCtr.NumberCol_Quantity
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuItem_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_CopyRow = New System.Windows.Forms.ToolStripMenuItem
        Me.panMaster = New System.Windows.Forms.Panel
        Me.txtReceiver = New System.Windows.Forms.TextBox
        Me.lblContacter = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.lblTel = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtTolerance = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtContactEmail = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtChat = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtContactMobile = New System.Windows.Forms.TextBox
        Me.lblContactMobile = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtOfferedMobile = New System.Windows.Forms.TextBox
        Me.txtEndDate = New UserCtr.DateTextBox
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.btnAddDetail1 = New System.Windows.Forms.Button
        Me.txtOffered = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtOfferedEmail = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtObjectName = New System.Windows.Forms.TextBox
        Me.txtDat = New UserCtr.DateTextBox
        Me.txtObjectID = New UserCtr.ListTextBox
        Me.txtPaymentTerm = New System.Windows.Forms.TextBox
        Me.txtDeliveryTerm = New System.Windows.Forms.TextBox
        Me.lblPaymentTerm = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblDeliveryTerm = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblNumber = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblQuotation = New System.Windows.Forms.Label
        Me.lblStore = New System.Windows.Forms.Label
        Me.dtpMonth = New System.Windows.Forms.DateTimePicker
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblStoreName_value = New System.Windows.Forms.Label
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
        Me.mnuItem_InsertRow = New System.Windows.Forms.ToolStripMenuItem
        Me.panDetail.SuspendLayout()
        Me.tabDetail.SuspendLayout()
        Me.tabQuotationDetail.SuspendLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenu.SuspendLayout()
        Me.panMaster.SuspendLayout()
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label4, "Label8")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label3, "Label5")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label2, "Label17")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label1, "Label11")
        Me.Label1.Name = "Label1"
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.panDetail, "tpnlPricingInfo")
        Me.panDetail.Controls.Add(Me.lblSumAmount)
        Me.panDetail.Controls.Add(Me.lblSumAmount_value)
        Me.panDetail.Controls.Add(Me.lblSumNoneVAT)
        Me.panDetail.Controls.Add(Me.lblSumNoneVAT_value)
        Me.panDetail.Controls.Add(Me.lblSumQuantitty2)
        Me.panDetail.Controls.Add(Me.lblSumQuantitty2_value)
        Me.panDetail.Controls.Add(Me.lblInformation)
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.btnApportion)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnEdit)
        Me.panDetail.Controls.Add(Me.btnDelete)
        Me.panDetail.Controls.Add(Me.btnNext)
        Me.panDetail.Controls.Add(Me.btnPre)
        Me.panDetail.Controls.Add(Me.btnCopy)
        Me.panDetail.Controls.Add(Me.btnAdd)
        Me.panDetail.Controls.Add(Me.tabDetail)
        Me.panDetail.Name = "panDetail"
        '
        'lblSumAmount
        '
        resources.ApplyResources(Me.lblSumAmount, "Label2")
        Me.lblSumAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSumAmount.Name = "lblSumAmount"
        '
        'lblSumAmount_value
        '
        resources.ApplyResources(Me.lblSumAmount_value, "Label16")
        Me.lblSumAmount_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumAmount_value.Name = "lblSumAmount_value"
        '
        'lblSumNoneVAT
        '
        resources.ApplyResources(Me.lblSumNoneVAT, "Label4")
        Me.lblSumNoneVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSumNoneVAT.Name = "lblSumNoneVAT"
        '
        'lblSumNoneVAT_value
        '
        resources.ApplyResources(Me.lblSumNoneVAT_value, "Label7")
        Me.lblSumNoneVAT_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumNoneVAT_value.Name = "lblSumNoneVAT_value"
        '
        'lblSumQuantitty2
        '
        resources.ApplyResources(Me.lblSumQuantitty2, "Label1")
        Me.lblSumQuantitty2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSumQuantitty2.Name = "lblSumQuantitty2"
        '
        'lblSumQuantitty2_value
        '
        resources.ApplyResources(Me.lblSumQuantitty2_value, "Label10")
        Me.lblSumQuantitty2_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumQuantitty2_value.Name = "lblSumQuantitty2_value"
        '
        'lblInformation
        '
        Me.lblInformation.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblInformation, "Label15")
        Me.lblInformation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblInformation.Name = "lblInformation"
        '
        'btnPrint
        '
        resources.ApplyResources(Me.btnPrint, "Label3")
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = "Price"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnApportion
        '
        resources.ApplyResources(Me.btnApportion, "Label6")
        Me.btnApportion.Name = "btnApportion"
        Me.btnApportion.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        resources.ApplyResources(Me.btnSearch, "Label9")
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "Label18")
        Me.btnExit.Name = "btnExit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        resources.ApplyResources(Me.btnEdit, "Label14")
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Tag = "Amount"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "Label104")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = "Amount"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        resources.ApplyResources(Me.btnNext, "Label103")
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Tag = "Amount"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPre
        '
        resources.ApplyResources(Me.btnPre, "Label97")
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Tag = "Amount"
        Me.btnPre.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        resources.ApplyResources(Me.btnCopy, "Label29")
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Tag = "Amount"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "Label30")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Tag = "Amount"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'tabDetail
        '
        resources.ApplyResources(Me.tabDetail, "TabControl1")
        Me.tabDetail.Controls.Add(Me.tabQuotationDetail)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SelectedIndex = 0
        Me.tabDetail.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'tabQuotationDetail
        '
        Me.tabQuotationDetail.Controls.Add(Me.dgDetail)
        resources.ApplyResources(Me.tabQuotationDetail, "TabPage1")
        Me.tabQuotationDetail.Name = "tabQuotationDetail"
        Me.tabQuotationDetail.UseVisualStyleBackColor = True
        '
        'dgDetail
        '
        Me.dgDetail.AllowUserToAddRows = False
        Me.dgDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.dgDetail, "DataGridView1")
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colProductName, Me.colUnit, Me.colQuantity, Me.colSpecDetail, Me.colUnitPriceNoneVAT, Me.colAmountNoneVAT, Me.colTaxRate, Me.colUnitPrice, Me.colAmount, Me.colQtyRate, Me.colUnit2, Me.colQuantity2, Me.colNote})
        Me.dgDetail.ContextMenuStrip = Me.cMenu
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        resources.ApplyResources(Me.colProductID, "OrderID")
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "Description"
        resources.ApplyResources(Me.colProductName, "ItemID")
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUnit.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.colUnit, "ItemName")
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle4
        Me.colQuantity.Digital = 2
        resources.ApplyResources(Me.colQuantity, "BegQuan")
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colSpecDetail
        '
        Me.colSpecDetail.DataPropertyName = "Item_desc"
        resources.ApplyResources(Me.colSpecDetail, "HitAction")
        Me.colSpecDetail.Name = "colSpecDetail"
        '
        'colUnitPriceNoneVAT
        '
        Me.colUnitPriceNoneVAT.DataPropertyName = "UnitPriceNoneVAT"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPriceNoneVAT.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUnitPriceNoneVAT.Digital = 2
        resources.ApplyResources(Me.colUnitPriceNoneVAT, "Price")
        Me.colUnitPriceNoneVAT.Name = "colUnitPriceNoneVAT"
        '
        'colAmountNoneVAT
        '
        Me.colAmountNoneVAT.DataPropertyName = "AmountNoneVAT"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmountNoneVAT.DefaultCellStyle = DataGridViewCellStyle6
        Me.colAmountNoneVAT.Digital = 2
        resources.ApplyResources(Me.colAmountNoneVAT, "Amount")
        Me.colAmountNoneVAT.Name = "colAmountNoneVAT"
        '
        'colTaxRate
        '
        Me.colTaxRate.DataPropertyName = "TaxRate"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colTaxRate.DefaultCellStyle = DataGridViewCellStyle7
        Me.colTaxRate.Digital = 0
        resources.ApplyResources(Me.colTaxRate, "No")
        Me.colTaxRate.Name = "colTaxRate"
        '
        'colUnitPrice
        '
        Me.colUnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPrice.DefaultCellStyle = DataGridViewCellStyle8
        Me.colUnitPrice.Digital = 2
        resources.ApplyResources(Me.colUnitPrice, "UnitCost")
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle9
        Me.colAmount.Digital = 2
        resources.ApplyResources(Me.colAmount, "Cost")
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colQtyRate
        '
        Me.colQtyRate.DataPropertyName = "QuantityRate"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQtyRate.DefaultCellStyle = DataGridViewCellStyle10
        Me.colQtyRate.Digital = 2
        resources.ApplyResources(Me.colQtyRate, "UsedQTY")
        Me.colQtyRate.Name = "colQtyRate"
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "UnitID2"
        resources.ApplyResources(Me.colUnit2, "UnitID")
        Me.colUnit2.Name = "colUnit2"
        '
        'colQuantity2
        '
        Me.colQuantity2.DataPropertyName = "Quantity2"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2.DefaultCellStyle = DataGridViewCellStyle11
        Me.colQuantity2.Digital = 2
        resources.ApplyResources(Me.colQuantity2, "Warranty")
        Me.colQuantity2.Name = "colQuantity2"
        '
        'colNote
        '
        Me.colNote.DataPropertyName = "Note"
        resources.ApplyResources(Me.colNote, "Delivery_Desc")
        Me.colNote.Name = "colNote"
        Me.colNote.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItem_Delete, Me.mnuItem_CopyRow, Me.mnuItem_InsertRow})
        Me.cMenu.Name = "cMenu"
        resources.ApplyResources(Me.cMenu, "cmsAction")
        '
        'mnuItem_Delete
        '
        Me.mnuItem_Delete.Name = "mnuItem_Delete"
        resources.ApplyResources(Me.mnuItem_Delete, "miDeleteQuoteItem")
        '
        'mnuItem_CopyRow
        '
        Me.mnuItem_CopyRow.Name = "mnuItem_CopyRow"
        resources.ApplyResources(Me.mnuItem_CopyRow, "miDeleteGoods")
        '
        'panMaster
        '
        Me.panMaster.BackColor = System.Drawing.Color.Transparent
        Me.panMaster.Controls.Add(Me.txtReceiver)
        Me.panMaster.Controls.Add(Me.lblContacter)
        Me.panMaster.Controls.Add(Me.txtTel)
        Me.panMaster.Controls.Add(Me.lblTel)
        Me.panMaster.Controls.Add(Me.txtNote)
        Me.panMaster.Controls.Add(Me.lblNote)
        Me.panMaster.Controls.Add(Me.txtFax)
        Me.panMaster.Controls.Add(Me.lblFax)
        Me.panMaster.Controls.Add(Me.txtTolerance)
        Me.panMaster.Controls.Add(Me.Label5)
        Me.panMaster.Controls.Add(Me.txtContactEmail)
        Me.panMaster.Controls.Add(Me.Label6)
        Me.panMaster.Controls.Add(Me.txtChat)
        Me.panMaster.Controls.Add(Me.Label7)
        Me.panMaster.Controls.Add(Me.txtContactMobile)
        Me.panMaster.Controls.Add(Me.lblContactMobile)
        Me.panMaster.Controls.Add(Me.Label9)
        Me.panMaster.Controls.Add(Me.txtOfferedMobile)
        Me.panMaster.Controls.Add(Me.txtEndDate)
        Me.panMaster.Controls.Add(Me.lblEndDate)
        Me.panMaster.Controls.Add(Me.btnAddDetail1)
        Me.panMaster.Controls.Add(Me.txtOffered)
        Me.panMaster.Controls.Add(Me.Label8)
        Me.panMaster.Controls.Add(Me.txtOfferedEmail)
        Me.panMaster.Controls.Add(Me.Label10)
        Me.panMaster.Controls.Add(Me.txtObjectName)
        Me.panMaster.Controls.Add(Me.txtDat)
        Me.panMaster.Controls.Add(Me.txtObjectID)
        Me.panMaster.Controls.Add(Me.txtPaymentTerm)
        Me.panMaster.Controls.Add(Me.txtDeliveryTerm)
        Me.panMaster.Controls.Add(Me.lblPaymentTerm)
        Me.panMaster.Controls.Add(Me.txtAddress)
        Me.panMaster.Controls.Add(Me.lblDeliveryTerm)
        Me.panMaster.Controls.Add(Me.lblAddress)
        Me.panMaster.Controls.Add(Me.txtNumber)
        Me.panMaster.Controls.Add(Me.lblCustomer)
        Me.panMaster.Controls.Add(Me.lblDate)
        Me.panMaster.Controls.Add(Me.lblNumber)
        resources.ApplyResources(Me.panMaster, "pnlGeneralInfo")
        Me.panMaster.Name = "panMaster"
        '
        'txtReceiver
        '
        resources.ApplyResources(Me.txtReceiver, "tbxReceiveTerm")
        Me.txtReceiver.Name = "txtReceiver"
        '
        'lblContacter
        '
        resources.ApplyResources(Me.lblContacter, "Label130")
        Me.lblContacter.BackColor = System.Drawing.Color.Transparent
        Me.lblContacter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblContacter.Name = "lblContacter"
        '
        'txtTel
        '
        resources.ApplyResources(Me.txtTel, "tbxShipTo")
        Me.txtTel.Name = "txtTel"
        '
        'lblTel
        '
        resources.ApplyResources(Me.lblTel, "Label109")
        Me.lblTel.BackColor = System.Drawing.Color.Transparent
        Me.lblTel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTel.Name = "lblTel"
        '
        'txtNote
        '
        resources.ApplyResources(Me.txtNote, "tbxCurrencyName")
        Me.txtNote.Name = "txtNote"
        '
        'lblNote
        '
        resources.ApplyResources(Me.lblNote, "Label85")
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNote.Name = "lblNote"
        '
        'txtFax
        '
        resources.ApplyResources(Me.txtFax, "tbxExchangeRate")
        Me.txtFax.Name = "txtFax"
        '
        'lblFax
        '
        resources.ApplyResources(Me.lblFax, "Label84")
        Me.lblFax.BackColor = System.Drawing.Color.Transparent
        Me.lblFax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblFax.Name = "lblFax"
        '
        'txtTolerance
        '
        resources.ApplyResources(Me.txtTolerance, "tbxState")
        Me.txtTolerance.Name = "txtTolerance"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label83")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'txtContactEmail
        '
        resources.ApplyResources(Me.txtContactEmail, "tbxDistrict")
        Me.txtContactEmail.Name = "txtContactEmail"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label82")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'txtChat
        '
        resources.ApplyResources(Me.txtChat, "tbxCountry")
        Me.txtChat.Name = "txtChat"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label33")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Name = "Label7"
        '
        'txtContactMobile
        '
        resources.ApplyResources(Me.txtContactMobile, "tbxAreaName")
        Me.txtContactMobile.Name = "txtContactMobile"
        '
        'lblContactMobile
        '
        resources.ApplyResources(Me.lblContactMobile, "Label54")
        Me.lblContactMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblContactMobile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblContactMobile.Name = "lblContactMobile"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label31")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Name = "Label9"
        '
        'txtOfferedMobile
        '
        resources.ApplyResources(Me.txtOfferedMobile, "tbxRepresentative")
        Me.txtOfferedMobile.Name = "txtOfferedMobile"
        '
        'txtEndDate
        '
        resources.ApplyResources(Me.txtEndDate, "tbxValidDate")
        Me.txtEndDate.Name = "txtEndDate"
        '
        'lblEndDate
        '
        resources.ApplyResources(Me.lblEndDate, "Label50")
        Me.lblEndDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEndDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEndDate.Name = "lblEndDate"
        '
        'btnAddDetail1
        '
        Me.btnAddDetail1.BackColor = System.Drawing.Color.Transparent
        Me.btnAddDetail1.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnAddDetail1, "btnViewDetail")
        Me.btnAddDetail1.Name = "btnAddDetail1"
        Me.btnAddDetail1.UseVisualStyleBackColor = False
        '
        'txtOffered
        '
        resources.ApplyResources(Me.txtOffered, "tbxImEx")
        Me.txtOffered.Name = "txtOffered"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label22")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Name = "Label8"
        '
        'txtOfferedEmail
        '
        resources.ApplyResources(Me.txtOfferedEmail, "tbxAddress")
        Me.txtOfferedEmail.Name = "txtOfferedEmail"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label23")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label10.Name = "Label10"
        '
        'txtObjectName
        '
        resources.ApplyResources(Me.txtObjectName, "tbxTel")
        Me.txtObjectName.Name = "txtObjectName"
        '
        'txtDat
        '
        resources.ApplyResources(Me.txtDat, "DateTextBox1")
        Me.txtDat.Name = "txtDat"
        '
        'txtObjectID
        '
        Me.txtObjectID.DisplayMember = "MPLDName"
        Me.txtObjectID.HeightOfList = 150
        resources.ApplyResources(Me.txtObjectID, "ListTextBox1")
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.ValueMember = "MPLDID"
        Me.txtObjectID.WidthOfList = 200
        '
        'txtPaymentTerm
        '
        resources.ApplyResources(Me.txtPaymentTerm, "tbxCustomerDetailID")
        Me.txtPaymentTerm.Name = "txtPaymentTerm"
        '
        'txtDeliveryTerm
        '
        resources.ApplyResources(Me.txtDeliveryTerm, "tbxCustomerID")
        Me.txtDeliveryTerm.Name = "txtDeliveryTerm"
        '
        'lblPaymentTerm
        '
        resources.ApplyResources(Me.lblPaymentTerm, "Label20")
        Me.lblPaymentTerm.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentTerm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblPaymentTerm.Name = "lblPaymentTerm"
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "tbxCustomerName")
        Me.txtAddress.Name = "txtAddress"
        '
        'lblDeliveryTerm
        '
        resources.ApplyResources(Me.lblDeliveryTerm, "Label24")
        Me.lblDeliveryTerm.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryTerm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDeliveryTerm.Name = "lblDeliveryTerm"
        '
        'lblAddress
        '
        resources.ApplyResources(Me.lblAddress, "Label102")
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAddress.Name = "lblAddress"
        '
        'txtNumber
        '
        resources.ApplyResources(Me.txtNumber, "tbxTypeName")
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.TabStop = False
        '
        'lblCustomer
        '
        resources.ApplyResources(Me.lblCustomer, "Label61")
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCustomer.Name = "lblCustomer"
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "Label13")
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDate.Name = "lblDate"
        '
        'lblNumber
        '
        resources.ApplyResources(Me.lblNumber, "Label146")
        Me.lblNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNumber.Name = "lblNumber"
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.panTop, "pnlCreditInfo")
        Me.panTop.Controls.Add(Me.lblQuotation)
        Me.panTop.Controls.Add(Me.lblStore)
        Me.panTop.Controls.Add(Me.dtpMonth)
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblStoreName_value)
        Me.panTop.Name = "panTop"
        '
        'lblQuotation
        '
        resources.ApplyResources(Me.lblQuotation, "Label120")
        Me.lblQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblQuotation.Name = "lblQuotation"
        '
        'lblStore
        '
        resources.ApplyResources(Me.lblStore, "Label109_Copy")
        Me.lblStore.BackColor = System.Drawing.Color.Transparent
        Me.lblStore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblStore.Name = "lblStore"
        '
        'dtpMonth
        '
        resources.ApplyResources(Me.dtpMonth, "DateTimePicker1")
        Me.dtpMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonth.Name = "dtpMonth"
        Me.dtpMonth.ShowUpDown = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.PictureBox1, "btnSaveConstraintsOrder")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'lblStoreName_value
        '
        Me.lblStoreName_value.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblStoreName_value, "Label97_Copy")
        Me.lblStoreName_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblStoreName_value.Name = "lblStoreName_value"
        '
        'cMenuShortKey
        '
        resources.ApplyResources(Me.cMenuShortKey, "cmsCommandMenu")
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        resources.ApplyResources(Me.mnuShortKey_Add, "miDeleteCourseOfPayment")
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        resources.ApplyResources(Me.mnuShortKey_Edit, "miNewCourseOfPayment")
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        resources.ApplyResources(Me.mnuShortKey_Delete, "miCourseOfPayment")
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        resources.ApplyResources(Me.mnuShortKey_Copy, "miCertificateCode")
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        resources.ApplyResources(Me.mnuShortKey_Pre, "miProductSourceCode")
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        resources.ApplyResources(Me.mnuShortKey_Next, "miOrigin")
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        resources.ApplyResources(Me.mnuShortKey_Search, "miPaymentDate")
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        resources.ApplyResources(Me.mnuShortKey_App, "miNotes")
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        resources.ApplyResources(Me.mnuShortKey_Print, "miPrePrice")
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        resources.ApplyResources(Me.mnuShortKey_Save, "miFinalCost")
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        resources.ApplyResources(Me.mnuShortKey_Cancel, "miCost")
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        resources.ApplyResources(Me.mnuShortKey_Exit, "miBaseUnit")
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        resources.ApplyResources(Me.mnuShortKey_OK, "miBaseQty")
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        resources.ApplyResources(Me.mnuShortKey_AddDetail, "miSaveToPictureToClipboard")
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        resources.ApplyResources(Me.mnuShortKey_DeleteDetail, "mitmReportSetUp")
        '
        'mnuItem_InsertRow
        '
        Me.mnuItem_InsertRow.Name = "mnuItem_InsertRow"
        resources.ApplyResources(Me.mnuItem_InsertRow, "ToolStripMenuItem1")
        '
        'frmQuotation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.panMaster)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmQuotation"
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.tabDetail.ResumeLayout(False)
        Me.tabQuotationDetail.ResumeLayout(False)
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenu.ResumeLayout(False)
        Me.panMaster.ResumeLayout(False)
        Me.panMaster.PerformLayout()
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

        InitializeAddedControls()
    End Sub

End Class
