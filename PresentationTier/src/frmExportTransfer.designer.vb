Partial Class frmExportTransfer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.btnEditCode = New System.Windows.Forms.Button
        Me.lblSum_value = New System.Windows.Forms.Label
        Me.lblSum = New System.Windows.Forms.Label
        Me.lblInformation = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPre = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.tabDetail = New System.Windows.Forms.TabControl
        Me.tabExportDetail = New System.Windows.Forms.TabPage
        Me.dgDetail = New UserCtr.DataGridView
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFromStore = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colToStore = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New UserCtr.NumberCol_Quantity
        Me.colPrice = New UserCtr.NumberCol_Price
        Me.colAmount = New UserCtr.NumberCol_Amount
        Me.colQuantity2 = New UserCtr.NumberCol_Quantity
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuItem_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_CopyRow = New System.Windows.Forms.ToolStripMenuItem
        Me.panMaster = New System.Windows.Forms.Panel
        Me.txtDat = New UserCtr.DateTextBox
        Me.txtDocument = New System.Windows.Forms.TextBox
        Me.txtContent = New System.Windows.Forms.TextBox
        Me.lblDocument = New System.Windows.Forms.Label
        Me.txtReceiver = New System.Windows.Forms.TextBox
        Me.lblContent = New System.Windows.Forms.Label
        Me.lblReceiver = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblNumber = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.dtpMonth = New System.Windows.Forms.DateTimePicker
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblExportTransfer = New System.Windows.Forms.Label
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
        Me.tabExportDetail.SuspendLayout()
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
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1002, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 457)
        Me.Label4.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 457)
        Me.Label3.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 463)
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
        Me.Label1.TabIndex = 12
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panDetail.Controls.Add(Me.btnEditCode)
        Me.panDetail.Controls.Add(Me.lblSum_value)
        Me.panDetail.Controls.Add(Me.lblSum)
        Me.panDetail.Controls.Add(Me.lblInformation)
        Me.panDetail.Controls.Add(Me.btnDelete)
        Me.panDetail.Controls.Add(Me.btnAdd)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnNext)
        Me.panDetail.Controls.Add(Me.btnPre)
        Me.panDetail.Controls.Add(Me.btnEdit)
        Me.panDetail.Controls.Add(Me.btnCopy)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.tabDetail)
        Me.panDetail.Location = New System.Drawing.Point(8, 196)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(993, 266)
        Me.panDetail.TabIndex = 18
        '
        'btnEditCode
        '
        Me.btnEditCode.Location = New System.Drawing.Point(7, 201)
        Me.btnEditCode.Name = "btnEditCode"
        Me.btnEditCode.Size = New System.Drawing.Size(143, 24)
        Me.btnEditCode.TabIndex = 61
        Me.btnEditCode.Text = "Fast Delete"
        Me.btnEditCode.UseVisualStyleBackColor = True
        '
        'lblSum_value
        '
        Me.lblSum_value.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum_value.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.lblSum_value.Location = New System.Drawing.Point(878, 201)
        Me.lblSum_value.Name = "lblSum_value"
        Me.lblSum_value.Size = New System.Drawing.Size(111, 15)
        Me.lblSum_value.TabIndex = 24
        Me.lblSum_value.Text = "Enter Calculator"
        Me.lblSum_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSum
        '
        Me.lblSum.AutoSize = True
        Me.lblSum.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSum.Location = New System.Drawing.Point(798, 202)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(74, 14)
        Me.lblSum.TabIndex = 23
        Me.lblSum.Text = "Shortcut Key :"
        '
        'lblInformation
        '
        Me.lblInformation.BackColor = System.Drawing.Color.Transparent
        Me.lblInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblInformation.Location = New System.Drawing.Point(125, 10)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(610, 13)
        Me.lblInformation.TabIndex = 11
        Me.lblInformation.Text = "LogToDelivery: Print Purchase Order logo and QR Code to distinguish Purchase Orde" & _
            "r come from SMS210 system. Don't print internal information such as prices, amou" & _
            "nt."
        Me.lblInformation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(746, 237)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Cut (Ctrl+Q)"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(371, 237)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 24)
        Me.btnNext.TabIndex = 4
        Me.btnNext.Tag = "15"
        Me.btnNext.Text = "Calc (F12)"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPre
        '
        Me.btnPre.Location = New System.Drawing.Point(296, 237)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(75, 24)
        Me.btnPre.TabIndex = 3
        Me.btnPre.Tag = "20"
        Me.btnPre.Text = "Excel (F9)"
        Me.btnPre.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(521, 237)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Tag = "35"
        Me.btnEdit.Text = "Print 102"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(446, 237)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 24)
        Me.btnCopy.TabIndex = 5
        Me.btnCopy.Tag = "35"
        Me.btnCopy.Text = "Print 103"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(200, 237)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(96, 24)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Tag = "35"
        Me.btnSearch.Text = "Accessories"
        Me.btnSearch.UseVisualStyleBackColor = True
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
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.tabExportDetail)
        Me.tabDetail.Location = New System.Drawing.Point(7, 6)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SelectedIndex = 0
        Me.tabDetail.Size = New System.Drawing.Size(989, 192)
        Me.tabDetail.TabIndex = 0
        '
        'tabExportDetail
        '
        Me.tabExportDetail.Controls.Add(Me.dgDetail)
        Me.tabExportDetail.Location = New System.Drawing.Point(4, 23)
        Me.tabExportDetail.Name = "tabExportDetail"
        Me.tabExportDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tabExportDetail.Size = New System.Drawing.Size(981, 165)
        Me.tabExportDetail.TabIndex = 0
        Me.tabExportDetail.Text = "General"
        Me.tabExportDetail.UseVisualStyleBackColor = True
        '
        'dgDetail
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colCode, Me.colProductName, Me.colFromStore, Me.colToStore, Me.colUnit, Me.colQuantity, Me.colPrice, Me.colAmount, Me.colQuantity2, Me.colUnit2, Me.colID})
        Me.dgDetail.ContextMenuStrip = Me.cMenu
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(-2, -2)
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(984, 167)
        Me.dgDetail.TabIndex = 9
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        Me.colProductID.HeaderText = "Product ID"
        Me.colProductID.Name = "colProductID"
        '
        'colCode
        '
        Me.colCode.DataPropertyName = "Code"
        Me.colCode.HeaderText = "Description"
        Me.colCode.Name = "colCode"
        Me.colCode.Width = 90
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "Description"
        Me.colProductName.HeaderText = "Standard Product Name"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 200
        '
        'colFromStore
        '
        Me.colFromStore.DataPropertyName = "ExportStore"
        Me.colFromStore.HeaderText = "Unit"
        Me.colFromStore.Name = "colFromStore"
        Me.colFromStore.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFromStore.Width = 80
        '
        'colToStore
        '
        Me.colToStore.DataPropertyName = "ImportStore"
        Me.colToStore.HeaderText = "Unit Source"
        Me.colToStore.Name = "colToStore"
        Me.colToStore.Width = 80
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitID"
        Me.colUnit.HeaderText = "Origin"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit.Width = 60
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle10
        Me.colQuantity.Digital = 2
        Me.colQuantity.HeaderText = "Quantity"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity.Width = 90
        '
        'colPrice
        '
        Me.colPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle11
        Me.colPrice.Digital = 2
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colPrice.Width = 90
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle12
        Me.colAmount.Digital = 2
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount.Width = 90
        '
        'colQuantity2
        '
        Me.colQuantity2.DataPropertyName = "Quantity2"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2.DefaultCellStyle = DataGridViewCellStyle13
        Me.colQuantity2.Digital = 2
        Me.colQuantity2.HeaderText = "Quantity"
        Me.colQuantity2.Name = "colQuantity2"
        Me.colQuantity2.Width = 90
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "UnitID2"
        Me.colUnit2.HeaderText = "Origin"
        Me.colUnit2.Name = "colUnit2"
        Me.colUnit2.Width = 60
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ProductAlloc"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItem_Delete, Me.mnuItem_CopyRow, Me.mnuItem_InsertRow})
        Me.cMenu.Name = "mnuGridExpense"
        Me.cMenu.Size = New System.Drawing.Size(157, 92)
        '
        'mnuItem_Delete
        '
        Me.mnuItem_Delete.Name = "mnuItem_Delete"
        Me.mnuItem_Delete.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuItem_Delete.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_Delete.Text = "Xóa sản phẩm"
        Me.mnuItem_Delete.Visible = False
        '
        'mnuItem_CopyRow
        '
        Me.mnuItem_CopyRow.Name = "mnuItem_CopyRow"
        Me.mnuItem_CopyRow.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuItem_CopyRow.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_CopyRow.Text = "Sửa sản phẩm"
        '
        'panMaster
        '
        Me.panMaster.BackColor = System.Drawing.Color.Transparent
        Me.panMaster.Controls.Add(Me.txtDat)
        Me.panMaster.Controls.Add(Me.txtDocument)
        Me.panMaster.Controls.Add(Me.txtContent)
        Me.panMaster.Controls.Add(Me.lblDocument)
        Me.panMaster.Controls.Add(Me.txtReceiver)
        Me.panMaster.Controls.Add(Me.lblContent)
        Me.panMaster.Controls.Add(Me.lblReceiver)
        Me.panMaster.Controls.Add(Me.txtAddress)
        Me.panMaster.Controls.Add(Me.txtNumber)
        Me.panMaster.Controls.Add(Me.lblDate)
        Me.panMaster.Controls.Add(Me.lblAddress)
        Me.panMaster.Controls.Add(Me.lblNumber)
        Me.panMaster.Location = New System.Drawing.Point(7, 44)
        Me.panMaster.Name = "panMaster"
        Me.panMaster.Size = New System.Drawing.Size(994, 146)
        Me.panMaster.TabIndex = 17
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(386, 10)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.Size = New System.Drawing.Size(90, 22)
        Me.txtDat.TabIndex = 0
        '
        'txtDocument
        '
        Me.txtDocument.Location = New System.Drawing.Point(158, 94)
        Me.txtDocument.Name = "txtDocument"
        Me.txtDocument.Size = New System.Drawing.Size(578, 22)
        Me.txtDocument.TabIndex = 8
        '
        'txtContent
        '
        Me.txtContent.Location = New System.Drawing.Point(158, 73)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(578, 22)
        Me.txtContent.TabIndex = 7
        '
        'lblDocument
        '
        Me.lblDocument.AutoSize = True
        Me.lblDocument.BackColor = System.Drawing.Color.Transparent
        Me.lblDocument.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocument.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDocument.Location = New System.Drawing.Point(79, 98)
        Me.lblDocument.Name = "lblDocument"
        Me.lblDocument.Size = New System.Drawing.Size(66, 14)
        Me.lblDocument.TabIndex = 0
        Me.lblDocument.Text = "Phone No :"
        '
        'txtReceiver
        '
        Me.txtReceiver.Location = New System.Drawing.Point(158, 52)
        Me.txtReceiver.Name = "txtReceiver"
        Me.txtReceiver.Size = New System.Drawing.Size(578, 22)
        Me.txtReceiver.TabIndex = 5
        '
        'lblContent
        '
        Me.lblContent.AutoSize = True
        Me.lblContent.BackColor = System.Drawing.Color.Transparent
        Me.lblContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblContent.Location = New System.Drawing.Point(79, 77)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.Size = New System.Drawing.Size(62, 14)
        Me.lblContent.TabIndex = 0
        Me.lblContent.Text = "Contactor:"
        '
        'lblReceiver
        '
        Me.lblReceiver.AutoSize = True
        Me.lblReceiver.BackColor = System.Drawing.Color.Transparent
        Me.lblReceiver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblReceiver.Location = New System.Drawing.Point(79, 56)
        Me.lblReceiver.Name = "lblReceiver"
        Me.lblReceiver.Size = New System.Drawing.Size(47, 14)
        Me.lblReceiver.TabIndex = 0
        Me.lblReceiver.Text = "Email :"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(158, 31)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(578, 22)
        Me.txtAddress.TabIndex = 2
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(158, 10)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(122, 22)
        Me.txtNumber.TabIndex = 1
        Me.txtNumber.TabStop = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(343, 14)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(37, 14)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Order"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAddress.Location = New System.Drawing.Point(79, 34)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(77, 14)
        Me.lblAddress.TabIndex = 0
        Me.lblAddress.Text = "Business Unit"
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNumber.Location = New System.Drawing.Point(79, 14)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(83, 14)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "Business Code"
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.dtpMonth)
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblExportTransfer)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(996, 40)
        Me.panTop.TabIndex = 16
        '
        'dtpMonth
        '
        Me.dtpMonth.CustomFormat = "dd/MM/yyyy"
        Me.dtpMonth.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonth.Location = New System.Drawing.Point(477, 7)
        Me.dtpMonth.Name = "dtpMonth"
        Me.dtpMonth.ShowUpDown = True
        Me.dtpMonth.Size = New System.Drawing.Size(92, 26)
        Me.dtpMonth.TabIndex = 2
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
        'lblExportTransfer
        '
        Me.lblExportTransfer.BackColor = System.Drawing.Color.Transparent
        Me.lblExportTransfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExportTransfer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblExportTransfer.Location = New System.Drawing.Point(2, 1)
        Me.lblExportTransfer.Name = "lblExportTransfer"
        Me.lblExportTransfer.Size = New System.Drawing.Size(470, 32)
        Me.lblExportTransfer.TabIndex = 0
        Me.lblExportTransfer.Text = "VAT Invoice"
        Me.lblExportTransfer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(175, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Add.Text = "Print (F7)"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "Calc (F12)"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "Excel (F9)"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "Purchase Return"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "Sales Return"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "mnuShortKey_Next"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Search.Text = "Delete All"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_App.Text = "Edit All"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Print.Text = "Delete (F8)"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Save.Text = "Spell"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Cancel.Text = "Undo"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Exit.Text = "Cut (Ctrl+Q)"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_OK.Text = "Add New Product"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = "Excel Export"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Xóa hết"
        '
        'mnuItem_InsertRow
        '
        Me.mnuItem_InsertRow.Name = "mnuItem_InsertRow"
        Me.mnuItem_InsertRow.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuItem_InsertRow.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_InsertRow.Text = "Enter From Excel"
        '
        'frmExportTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 469)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.panMaster)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmExportTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmExportTransfer"
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.tabDetail.ResumeLayout(False)
        Me.tabExportDetail.ResumeLayout(False)
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenu.ResumeLayout(False)
        Me.panMaster.ResumeLayout(False)
        Me.panMaster.PerformLayout()
        Me.panTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
