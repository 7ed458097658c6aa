Partial Class frmSaleReturn
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles MyBase.Load
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lbAll = New System.Windows.Forms.Label
        Me.lbLeft = New System.Windows.Forms.Label
        Me.lbBot = New System.Windows.Forms.Label
        Me.lbTop = New System.Windows.Forms.Label
        Me.pnDescription = New System.Windows.Forms.Panel
        Me.lbStatusCaption = New System.Windows.Forms.Label
        Me.lbStatus = New System.Windows.Forms.Label
        Me.lbMessage = New System.Windows.Forms.Label
        Me.btDelete = New System.Windows.Forms.Button
        Me.btAdd = New System.Windows.Forms.Button
        Me.btExit = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.btAddThenSave = New System.Windows.Forms.Button
        Me.btPreview = New System.Windows.Forms.Button
        Me.btSearch = New System.Windows.Forms.Button
        Me.btNext = New System.Windows.Forms.Button
        Me.btBack = New System.Windows.Forms.Button
        Me.tcTop = New System.Windows.Forms.TabControl
        Me.tpSumary = New System.Windows.Forms.TabPage
        Me.dgDetail = New UserCtr.DataGridView
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOrderRef = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCurency = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSalesPrice = New UserCtr.NumberCol_Quantity
        Me.NumberCol_Price1 = New UserCtr.NumberCol_Price
        Me.NumberCol_Amount1 = New UserCtr.NumberCol_Amount
        Me.colLastReturnDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQty = New UserCtr.NumberCol_Quantity
        Me.colQtyBackLast = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReason = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumberCol_Price = New UserCtr.NumberCol_Price
        Me.NumberCol_Amount = New UserCtr.NumberCol_Amount
        Me.cmForm = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnSearchCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowFormSOInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pnInvoiceCode = New System.Windows.Forms.Panel
        Me.mtbInvoiceCode = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtCurrentFilter1 = New System.Windows.Forms.TextBox
        Me.txtReference = New UserCtr.DateTextBox
        Me.txtCustomerID = New UserCtr.ListTextBox
        Me.txtWorkFlow = New System.Windows.Forms.ComboBox
        Me.txtInvoiceNote = New System.Windows.Forms.TextBox
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDeliverTo = New System.Windows.Forms.TextBox
        Me.txtPostalCode = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnDeliveryCost = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.DateBack = New System.Windows.Forms.DateTimePicker
        Me.UcDateTextBox1 = New System.Windows.Forms.PictureBox
        Me.Label22a = New System.Windows.Forms.Label
        Me.cmInvoiceCodeCmBr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.optIsExportPriceKey = New System.Windows.Forms.RadioButton
        Me.optIsExportPriceIn = New System.Windows.Forms.RadioButton
        Me.ShowFormSOInputToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.pnDescription.SuspendLayout()
        Me.tcTop.SuspendLayout()
        Me.tpSumary.SuspendLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmForm.SuspendLayout()
        Me.pnDeliveryCost.SuspendLayout()
        CType(Me.UcDateTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmInvoiceCodeCmBr.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbAll
        '
        Me.lbAll.BackColor = System.Drawing.Color.LightBlue
        Me.lbAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbAll.Location = New System.Drawing.Point(1002, 6)
        Me.lbAll.Name = "lbAll"
        Me.lbAll.Size = New System.Drawing.Size(6, 507)
        Me.lbAll.TabIndex = 15
        '
        'lbLeft
        '
        Me.lbLeft.BackColor = System.Drawing.Color.LightBlue
        Me.lbLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbLeft.Location = New System.Drawing.Point(0, 6)
        Me.lbLeft.Name = "lbLeft"
        Me.lbLeft.Size = New System.Drawing.Size(6, 507)
        Me.lbLeft.TabIndex = 14
        '
        'lbBot
        '
        Me.lbBot.BackColor = System.Drawing.Color.LightBlue
        Me.lbBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbBot.Location = New System.Drawing.Point(0, 513)
        Me.lbBot.Name = "lbBot"
        Me.lbBot.Size = New System.Drawing.Size(1008, 6)
        Me.lbBot.TabIndex = 13
        '
        'lbTop
        '
        Me.lbTop.BackColor = System.Drawing.Color.LightBlue
        Me.lbTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbTop.Location = New System.Drawing.Point(0, 0)
        Me.lbTop.Name = "lbTop"
        Me.lbTop.Size = New System.Drawing.Size(1008, 6)
        Me.lbTop.TabIndex = 12
        '
        'pnDescription
        '
        Me.pnDescription.BackColor = System.Drawing.Color.Transparent
        Me.pnDescription.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnDescription.Controls.Add(Me.lbStatusCaption)
        Me.pnDescription.Controls.Add(Me.lbStatus)
        Me.pnDescription.Controls.Add(Me.lbMessage)
        Me.pnDescription.Controls.Add(Me.btDelete)
        Me.pnDescription.Controls.Add(Me.btAdd)
        Me.pnDescription.Controls.Add(Me.btExit)
        Me.pnDescription.Controls.Add(Me.btCancel)
        Me.pnDescription.Controls.Add(Me.btAddThenSave)
        Me.pnDescription.Controls.Add(Me.btPreview)
        Me.pnDescription.Controls.Add(Me.btSearch)
        Me.pnDescription.Controls.Add(Me.btNext)
        Me.pnDescription.Controls.Add(Me.btBack)
        Me.pnDescription.Controls.Add(Me.tcTop)
        Me.pnDescription.Location = New System.Drawing.Point(7, 191)
        Me.pnDescription.Name = "pnDescription"
        Me.pnDescription.Size = New System.Drawing.Size(994, 322)
        Me.pnDescription.TabIndex = 18
        '
        'lbStatusCaption
        '
        Me.lbStatusCaption.AutoSize = True
        Me.lbStatusCaption.BackColor = System.Drawing.Color.Transparent
        Me.lbStatusCaption.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatusCaption.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbStatusCaption.Location = New System.Drawing.Point(786, 9)
        Me.lbStatusCaption.Name = "lbStatusCaption"
        Me.lbStatusCaption.Size = New System.Drawing.Size(74, 14)
        Me.lbStatusCaption.TabIndex = 92
        Me.lbStatusCaption.Text = "lbStatusCaption"
        '
        'lbStatus
        '
        Me.lbStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.lbStatus.Location = New System.Drawing.Point(846, 8)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(145, 15)
        Me.lbStatus.TabIndex = 91
        Me.lbStatus.Text = "lbStatus"
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbMessage
        '
        Me.lbMessage.BackColor = System.Drawing.Color.Transparent
        Me.lbMessage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lbMessage.Location = New System.Drawing.Point(143, 10)
        Me.lbMessage.Name = "lbMessage"
        Me.lbMessage.Size = New System.Drawing.Size(588, 13)
        Me.lbMessage.TabIndex = 11
        Me.lbMessage.Text = "lbMessage"
        Me.lbMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btDelete
        '
        Me.btDelete.Location = New System.Drawing.Point(679, 291)
        Me.btDelete.Name = "btDelete"
        Me.btDelete.Size = New System.Drawing.Size(75, 24)
        Me.btDelete.TabIndex = 9
        Me.btDelete.Tag = "24"
        Me.btDelete.Text = "&Delete"
        Me.btDelete.UseVisualStyleBackColor = True
        '
        'btAdd
        '
        Me.btAdd.Location = New System.Drawing.Point(604, 291)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(75, 24)
        Me.btAdd.TabIndex = 7
        Me.btAdd.Text = "Add"
        Me.btAdd.UseVisualStyleBackColor = True
        '
        'btExit
        '
        Me.btExit.Location = New System.Drawing.Point(754, 291)
        Me.btExit.Name = "btExit"
        Me.btExit.Size = New System.Drawing.Size(82, 24)
        Me.btExit.TabIndex = 10
        Me.btExit.Text = "&Exit"
        Me.btExit.UseVisualStyleBackColor = True
        '
        'btCancel
        '
        Me.btCancel.Location = New System.Drawing.Point(379, 291)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 24)
        Me.btCancel.TabIndex = 4
        Me.btCancel.Tag = "17"
        Me.btCancel.Text = "Cancel"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'btAddThenSave
        '
        Me.btAddThenSave.Location = New System.Drawing.Point(304, 291)
        Me.btAddThenSave.Name = "btAddThenSave"
        Me.btAddThenSave.Size = New System.Drawing.Size(75, 24)
        Me.btAddThenSave.TabIndex = 3
        Me.btAddThenSave.Tag = "15"
        Me.btAddThenSave.Text = "&Save"
        Me.btAddThenSave.UseVisualStyleBackColor = True
        '
        'btPreview
        '
        Me.btPreview.Location = New System.Drawing.Point(529, 291)
        Me.btPreview.Name = "btPreview"
        Me.btPreview.Size = New System.Drawing.Size(75, 24)
        Me.btPreview.TabIndex = 6
        Me.btPreview.Tag = "11"
        Me.btPreview.Text = "&Preview"
        Me.btPreview.UseVisualStyleBackColor = True
        '
        'btSearch
        '
        Me.btSearch.Location = New System.Drawing.Point(454, 291)
        Me.btSearch.Name = "btSearch"
        Me.btSearch.Size = New System.Drawing.Size(75, 24)
        Me.btSearch.TabIndex = 5
        Me.btSearch.Tag = "11"
        Me.btSearch.Text = "&Search"
        Me.btSearch.UseVisualStyleBackColor = True
        '
        'btNext
        '
        Me.btNext.Location = New System.Drawing.Point(208, 291)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(96, 24)
        Me.btNext.TabIndex = 2
        Me.btNext.Tag = "11"
        Me.btNext.Text = "Next &Function"
        Me.btNext.UseVisualStyleBackColor = True
        '
        'btBack
        '
        Me.btBack.Location = New System.Drawing.Point(133, 291)
        Me.btBack.Name = "btBack"
        Me.btBack.Size = New System.Drawing.Size(75, 24)
        Me.btBack.TabIndex = 1
        Me.btBack.Tag = "11"
        Me.btBack.Text = "&Back"
        Me.btBack.UseVisualStyleBackColor = True
        '
        'tcTop
        '
        Me.tcTop.Controls.Add(Me.tpSumary)
        Me.tcTop.Location = New System.Drawing.Point(7, 6)
        Me.tcTop.Name = "tcTop"
        Me.tcTop.SelectedIndex = 0
        Me.tcTop.Size = New System.Drawing.Size(989, 272)
        Me.tcTop.TabIndex = 0
        '
        'tpSumary
        '
        Me.tpSumary.Controls.Add(Me.dgDetail)
        Me.tpSumary.Location = New System.Drawing.Point(4, 23)
        Me.tpSumary.Name = "tpSumary"
        Me.tpSumary.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSumary.Size = New System.Drawing.Size(981, 245)
        Me.tpSumary.TabIndex = 0
        Me.tpSumary.Text = " Summary "
        Me.tpSumary.UseVisualStyleBackColor = True
        '
        'dgDetail
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colProductID, Me.colProductName, Me.colOrderRef, Me.colCurency, Me.colSalesPrice, Me.NumberCol_Price1, Me.NumberCol_Amount1, Me.colLastReturnDate, Me.colQty, Me.colQtyBackLast, Me.colReason, Me.colStatus, Me.NumberCol_Price, Me.NumberCol_Amount})
        Me.dgDetail.ContextMenuStrip = Me.cmForm
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = String.Empty
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(980, 245)
        Me.dgDetail.TabIndex = 9
        '
        'colID
        '
        Me.colID.DataPropertyName = "sodefault"
        Me.colID.HeaderText = "No"
        Me.colID.Name = "colID"
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colProductID.DefaultCellStyle = DataGridViewCellStyle3
        Me.colProductID.HeaderText = "Code"
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Width = 90
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "ProductName"
        Me.colProductName.HeaderText = "Description"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 200
        '
        'colOrderRef
        '
        Me.colOrderRef.DataPropertyName = "SOOrderRef"
        Me.colOrderRef.HeaderText = "SO"
        Me.colOrderRef.Name = "colOrderRef"
        Me.colOrderRef.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colOrderRef.Width = 60
        '
        'colCurency
        '
        Me.colCurency.DataPropertyName = "SOCurrency"
        Me.colCurency.HeaderText = "Currency"
        Me.colCurency.Name = "colCurency"
        Me.colCurency.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCurency.Width = 70
        '
        'colSalesPrice
        '
        Me.colSalesPrice.DataPropertyName = "SOPrice"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colSalesPrice.DefaultCellStyle = DataGridViewCellStyle4
        Me.colSalesPrice.Digital = 2
        Me.colSalesPrice.HeaderText = "SO Price"
        Me.colSalesPrice.Name = "colSalesPrice"
        Me.colSalesPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSalesPrice.Width = 80
        '
        'NumberCol_Price1
        '
        Me.NumberCol_Price1.DataPropertyName = "BackPrice"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Price1.DefaultCellStyle = DataGridViewCellStyle5
        Me.NumberCol_Price1.Digital = 2
        Me.NumberCol_Price1.HeaderText = "Sls Ret Price"
        Me.NumberCol_Price1.Name = "NumberCol_Price1"
        Me.NumberCol_Price1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Price1.Width = 90
        '
        'NumberCol_Amount1
        '
        Me.NumberCol_Amount1.DataPropertyName = "qlyToBack"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Amount1.DefaultCellStyle = DataGridViewCellStyle6
        Me.NumberCol_Amount1.Digital = 2
        Me.NumberCol_Amount1.HeaderText = "Sls Ret Quantity"
        Me.NumberCol_Amount1.Name = "NumberCol_Amount1"
        Me.NumberCol_Amount1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Amount1.Width = 90
        '
        'colLastReturnDate
        '
        Me.colLastReturnDate.DataPropertyName = "dtLastBackDate"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colLastReturnDate.DefaultCellStyle = DataGridViewCellStyle7
        Me.colLastReturnDate.HeaderText = "LastReturnDate"
        Me.colLastReturnDate.Name = "colLastReturnDate"
        Me.colLastReturnDate.Visible = False
        '
        'colQty
        '
        Me.colQty.DataPropertyName = "qty"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQty.DefaultCellStyle = DataGridViewCellStyle8
        Me.colQty.Digital = 2
        Me.colQty.HeaderText = "SO Price"
        Me.colQty.Name = "colQty"
        Me.colQty.Width = 80
        '
        'colQtyBackLast
        '
        Me.colQtyBackLast.DataPropertyName = "HistoriQlyBack"
        Me.colQtyBackLast.HeaderText = "SO"
        Me.colQtyBackLast.Name = "colQtyBackLast"
        Me.colQtyBackLast.Width = 60
        '
        'colReason
        '
        Me.colReason.DataPropertyName = "Note"
        Me.colReason.HeaderText = "Reason"
        Me.colReason.Name = "colReason"
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "StatusName"
        Me.colStatus.HeaderText = "StatusName"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Visible = False
        '
        'NumberCol_Price
        '
        Me.NumberCol_Price.DataPropertyName = "SortCharfer"
        Me.NumberCol_Price.Digital = 2
        Me.NumberCol_Price.HeaderText = "SortCharfer"
        Me.NumberCol_Price.Name = "NumberCol_Price"
        Me.NumberCol_Price.Visible = False
        '
        'NumberCol_Amount
        '
        Me.NumberCol_Amount.DataPropertyName = "MainUnitID"
        Me.NumberCol_Amount.Digital = 2
        Me.NumberCol_Amount.HeaderText = "Main UnitID"
        Me.NumberCol_Amount.Name = "NumberCol_Amount"
        Me.NumberCol_Amount.Visible = False
        '
        'cmForm
        '
        Me.cmForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSearchCustomer, Me.ShowFormSOInputToolStripMenuItem, Me.ShowFormSOInputToolStripMenuItem1})
        Me.cmForm.Name = "cmForm"
        Me.cmForm.Size = New System.Drawing.Size(157, 92)
        '
        'mnSearchCustomer
        '
        Me.mnSearchCustomer.Name = "mnSearchCustomer"
        Me.mnSearchCustomer.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnSearchCustomer.Size = New System.Drawing.Size(156, 22)
        Me.mnSearchCustomer.Text = "Update Field"
        Me.mnSearchCustomer.Visible = False
        '
        'ShowFormSOInputToolStripMenuItem
        '
        Me.ShowFormSOInputToolStripMenuItem.Name = "ShowFormSOInputToolStripMenuItem"
        Me.ShowFormSOInputToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ShowFormSOInputToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ShowFormSOInputToolStripMenuItem.Text = "Show Form SO"
        '
        'pnInvoiceCode
        '
        Me.pnInvoiceCode.BackColor = System.Drawing.Color.Transparent
        Me.pnInvoiceCode.Location = New System.Drawing.Point(7, 44)
        Me.pnInvoiceCode.Name = "pnInvoiceCode"
        Me.pnInvoiceCode.Size = New System.Drawing.Size(10, 150)
        Me.pnInvoiceCode.TabIndex = 17
        '
        'mtbInvoiceCode
        '
        Me.mtbInvoiceCode.Location = New System.Drawing.Point(239, 157)
        Me.mtbInvoiceCode.Name = "mtbInvoiceCode"
        Me.mtbInvoiceCode.Size = New System.Drawing.Size(578, 22)
        Me.mtbInvoiceCode.TabIndex = 8
        Me.mtbInvoiceCode.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(160, 162)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 14)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Z-Invoice No"
        Me.Label22.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(160, 118)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 14)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "Work flow"
        '
        'txtCurrentFilter1
        '
        Me.txtCurrentFilter1.Location = New System.Drawing.Point(360, 73)
        Me.txtCurrentFilter1.Name = "txtCurrentFilter1"
        Me.txtCurrentFilter1.Size = New System.Drawing.Size(457, 22)
        Me.txtCurrentFilter1.TabIndex = 3
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(467, 52)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(90, 22)
        Me.txtReference.TabIndex = 1
        '
        'txtCustomerID
        '
        Me.txtCustomerID.DisplayMember = "Value"
        Me.txtCustomerID.HeightOfList = 150
        Me.txtCustomerID.Location = New System.Drawing.Point(239, 73)
        Me.txtCustomerID.Name = "txtCustomerID"
        Me.txtCustomerID.Size = New System.Drawing.Size(122, 22)
        Me.txtCustomerID.TabIndex = 2
        Me.txtCustomerID.ValueMember = "Key"
        Me.txtCustomerID.WidthOfList = 200
        '
        'txtWorkFlow
        '
        Me.txtWorkFlow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtWorkFlow.DropDownWidth = 580
        Me.txtWorkFlow.FormattingEnabled = True
        Me.txtWorkFlow.Location = New System.Drawing.Point(239, 115)
        Me.txtWorkFlow.Name = "txtWorkFlow"
        Me.txtWorkFlow.Size = New System.Drawing.Size(578, 22)
        Me.txtWorkFlow.TabIndex = 6
        '
        'txtInvoiceNote
        '
        Me.txtInvoiceNote.Location = New System.Drawing.Point(239, 136)
        Me.txtInvoiceNote.Name = "txtInvoiceNote"
        Me.txtInvoiceNote.Size = New System.Drawing.Size(578, 22)
        Me.txtInvoiceNote.TabIndex = 7
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(239, 94)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(319, 22)
        Me.txtReason.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(160, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Description"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(160, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 14)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Reason"
        '
        'txtDeliverTo
        '
        Me.txtDeliverTo.Location = New System.Drawing.Point(644, 94)
        Me.txtDeliverTo.Name = "txtDeliverTo"
        Me.txtDeliverTo.Size = New System.Drawing.Size(173, 22)
        Me.txtDeliverTo.TabIndex = 5
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(239, 52)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(122, 22)
        Me.txtPostalCode.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(160, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 14)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Cus No."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(420, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 14)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "FS No"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(567, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 14)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Deliver Date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(160, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Invoice No"
        '
        'pnDeliveryCost
        '
        Me.pnDeliveryCost.BackColor = System.Drawing.Color.Transparent
        Me.pnDeliveryCost.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnDeliveryCost.Controls.Add(Me.Label16)
        Me.pnDeliveryCost.Controls.Add(Me.Label9)
        Me.pnDeliveryCost.Controls.Add(Me.DateBack)
        Me.pnDeliveryCost.Controls.Add(Me.UcDateTextBox1)
        Me.pnDeliveryCost.Controls.Add(Me.Label22a)
        Me.pnDeliveryCost.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnDeliveryCost.Location = New System.Drawing.Point(6, 6)
        Me.pnDeliveryCost.Name = "pnDeliveryCost"
        Me.pnDeliveryCost.Size = New System.Drawing.Size(996, 40)
        Me.pnDeliveryCost.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(643, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 16)
        Me.Label16.TabIndex = 64
        Me.Label16.Text = "/"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(565, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 14)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Invoice Date"
        '
        'DateBack
        '
        Me.DateBack.CustomFormat = "yyyy"
        Me.DateBack.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateBack.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateBack.Location = New System.Drawing.Point(460, 6)
        Me.DateBack.Name = "DateBack"
        Me.DateBack.ShowUpDown = True
        Me.DateBack.Size = New System.Drawing.Size(92, 26)
        Me.DateBack.TabIndex = 2
        '
        'UcDateTextBox1
        '
        Me.UcDateTextBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.UcDateTextBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UcDateTextBox1.Location = New System.Drawing.Point(1, 34)
        Me.UcDateTextBox1.Name = "UcDateTextBox1"
        Me.UcDateTextBox1.Size = New System.Drawing.Size(995, 1)
        Me.UcDateTextBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.UcDateTextBox1.TabIndex = 1
        Me.UcDateTextBox1.TabStop = False
        '
        'Label22a
        '
        Me.Label22a.BackColor = System.Drawing.Color.Transparent
        Me.Label22a.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label22a.Location = New System.Drawing.Point(2, 7)
        Me.Label22a.Name = "Label22a"
        Me.Label22a.Size = New System.Drawing.Size(449, 25)
        Me.Label22a.TabIndex = 0
        Me.Label22a.Text = "SALES RETURN"
        Me.Label22a.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmInvoiceCodeCmBr
        '
        Me.cmInvoiceCodeCmBr.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmInvoiceCodeCmBr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15})
        Me.cmInvoiceCodeCmBr.Name = "cmInvoiceCodeCmBr"
        Me.cmInvoiceCodeCmBr.Size = New System.Drawing.Size(175, 334)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem1.Text = "Create new quotation"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem2.Text = "Create new sales order"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem3.Text = "Create new delivery"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem4.Text = "Create new invoice"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem5.Text = "Create another looks the same"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem6.Text = "Create a revision"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem7.Text = "Put on hold"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem8.Text = "Approve quotation"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem9.Text = "&Delete"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem10.Text = "Save Only"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem11.Text = "Restore and start Add mode"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem12.Text = "&Exit"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem13.Text = "Canel"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem14.Text = "Close"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem15.Text = "Create New record"
        '
        'optIsExportPriceKey
        '
        Me.optIsExportPriceKey.AutoSize = True
        Me.optIsExportPriceKey.BackColor = System.Drawing.Color.Transparent
        Me.optIsExportPriceKey.Location = New System.Drawing.Point(724, 50)
        Me.optIsExportPriceKey.Name = "optIsExportPriceKey"
        Me.optIsExportPriceKey.Size = New System.Drawing.Size(82, 18)
        Me.optIsExportPriceKey.TabIndex = 22
        Me.optIsExportPriceKey.Text = "Keep price"
        Me.optIsExportPriceKey.UseVisualStyleBackColor = False
        '
        'optIsExportPriceIn
        '
        Me.optIsExportPriceIn.AutoSize = True
        Me.optIsExportPriceIn.BackColor = System.Drawing.Color.Transparent
        Me.optIsExportPriceIn.Checked = True
        Me.optIsExportPriceIn.Location = New System.Drawing.Point(607, 52)
        Me.optIsExportPriceIn.Name = "optIsExportPriceIn"
        Me.optIsExportPriceIn.Size = New System.Drawing.Size(84, 18)
        Me.optIsExportPriceIn.TabIndex = 21
        Me.optIsExportPriceIn.TabStop = True
        Me.optIsExportPriceIn.Text = "Export price"
        Me.optIsExportPriceIn.UseVisualStyleBackColor = False
        '
        'ShowFormSOInputToolStripMenuItem1
        '
        Me.ShowFormSOInputToolStripMenuItem1.Name = "ShowFormSOInputToolStripMenuItem1"
        Me.ShowFormSOInputToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ShowFormSOInputToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ShowFormSOInputToolStripMenuItem1.Text = "Show Form SO input"
        '
        'frmSaleReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 519)
        Me.ContextMenuStrip = Me.cmInvoiceCodeCmBr
        Me.Controls.Add(Me.optIsExportPriceKey)
        Me.Controls.Add(Me.optIsExportPriceIn)
        Me.Controls.Add(Me.mtbInvoiceCode)
        Me.Controls.Add(Me.pnInvoiceCode)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.pnDeliveryCost)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.pnDescription)
        Me.Controls.Add(Me.txtCurrentFilter1)
        Me.Controls.Add(Me.lbAll)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.txtCustomerID)
        Me.Controls.Add(Me.lbLeft)
        Me.Controls.Add(Me.txtWorkFlow)
        Me.Controls.Add(Me.lbBot)
        Me.Controls.Add(Me.txtInvoiceNote)
        Me.Controls.Add(Me.lbTop)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtDeliverTo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSaleReturn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Return"
        Me.pnDescription.ResumeLayout(False)
        Me.pnDescription.PerformLayout()
        Me.tcTop.ResumeLayout(False)
        Me.tpSumary.ResumeLayout(False)
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmForm.ResumeLayout(False)
        Me.pnDeliveryCost.ResumeLayout(False)
        Me.pnDeliveryCost.PerformLayout()
        CType(Me.UcDateTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmInvoiceCodeCmBr.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
