Partial Class frmInnerExport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblInformation = New System.Windows.Forms.Label
        Me.lblDocument = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.lblContent = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.btnPre = New System.Windows.Forms.Button
        Me.txtExtras = New UserCtr.NumBerTextBox
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblNumber = New System.Windows.Forms.Label
        Me.lblInnerExport = New System.Windows.Forms.Label
        Me.lblTaxCode = New System.Windows.Forms.Label
        Me.lblSumAmount_value = New System.Windows.Forms.Label
        Me.lblSum = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.txtObjectName = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnApportion = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnAddDetail1 = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.tabDetail = New System.Windows.Forms.TabControl
        Me.tabExportDetail = New System.Windows.Forms.TabPage
        Me.dgDetail = New UserCtr.DataGridView
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuItem_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_CopyRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_Formula = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_InsertRow = New System.Windows.Forms.ToolStripMenuItem
        Me.tabImportDetail = New System.Windows.Forms.TabPage
        Me.lblReceiver = New System.Windows.Forms.Label
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.dgImportDetail = New UserCtr.DataGridView
        Me.lblOrder = New System.Windows.Forms.Label
        Me.lblExtras = New System.Windows.Forms.Label
        Me.panMaster = New System.Windows.Forms.Panel
        Me.txtDueDayQuantity = New UserCtr.NumBerTextBox
        Me.txtReceivedAmount = New UserCtr.NumBerTextBox
        Me.lblRemain_value = New System.Windows.Forms.Label
        Me.lblRemain = New System.Windows.Forms.Label
        Me.chkReceipt = New System.Windows.Forms.CheckBox
        Me.cboOrder = New System.Windows.Forms.ComboBox
        Me.lblDueDayQuantity = New System.Windows.Forms.Label
        Me.chkIsDelivery = New System.Windows.Forms.CheckBox
        Me.txtDocument = New System.Windows.Forms.TextBox
        Me.txtObjectID = New UserCtr.ListTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnPayAll = New System.Windows.Forms.Button
        Me.txtContent = New System.Windows.Forms.TextBox
        Me.lblDebitOld_value = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.lblDebitOld = New System.Windows.Forms.Label
        Me.txtReceiver = New System.Windows.Forms.TextBox
        Me.txtDat = New UserCtr.DateTextBox
        Me.txtEmployeeID = New UserCtr.ListTextBox
        Me.txtTaxCode = New System.Windows.Forms.TextBox
        Me.txtEmployeeName = New System.Windows.Forms.TextBox
        Me.lblSumQty_value = New System.Windows.Forms.Label
        Me.txtDeposit = New System.Windows.Forms.TextBox
        Me.lblSumQty2_value = New System.Windows.Forms.Label
        Me.lblQty2Import_value = New System.Windows.Forms.Label
        Me.txtSign = New System.Windows.Forms.TextBox
        Me.lblAmountImport_value = New System.Windows.Forms.Label
        Me.lblQtyImport_value = New System.Windows.Forms.Label
        Me.lblStoreName_value = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblStore = New System.Windows.Forms.Label
        Me.dtpMonth = New System.Windows.Forms.DateTimePicker
        Me.lblModeTitle = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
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
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.colProductID_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCode_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSpec_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStoreID_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductIDParent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnit_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity_ = New UserCtr.NumberCol_Quantity
        Me.colUnitPrice_ = New UserCtr.NumberCol_Price
        Me.colAmount_ = New UserCtr.NumberCol_Amount
        Me.colQuantity2_ = New UserCtr.NumberCol_Quantity
        Me.colUnit2_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNote_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colID_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSpec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStoreID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New UserCtr.NumberCol_Quantity
        Me.colSpecDetail = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colUnitPrice = New UserCtr.NumberCol_Price
        Me.colAmount = New UserCtr.NumberCol_Amount
        Me.colQuantity2 = New UserCtr.NumberCol_Quantity
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQtyFinishedProduct = New UserCtr.NumberCol_Quantity
        Me.colFinishedProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFinishedProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.panDetail.SuspendLayout()
        Me.tabDetail.SuspendLayout()
        Me.tabExportDetail.SuspendLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenu.SuspendLayout()
        Me.tabImportDetail.SuspendLayout()
        CType(Me.dgImportDetail, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label3.TabIndex = 14
        '
        'lblInformation
        '
        Me.lblInformation.BackColor = System.Drawing.Color.LightBlue
        Me.lblInformation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInformation.Location = New System.Drawing.Point(0, 519)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(1008, 6)
        Me.lblInformation.TabIndex = 13
        '
        'lblDocument
        '
        Me.lblDocument.BackColor = System.Drawing.Color.LightBlue
        Me.lblDocument.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDocument.Location = New System.Drawing.Point(0, 0)
        Me.lblDocument.Name = "lblDocument"
        Me.lblDocument.Size = New System.Drawing.Size(1008, 6)
        Me.lblDocument.TabIndex = 12
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panDetail.Controls.Add(Me.lblContent)
        Me.panDetail.Controls.Add(Me.lblAddress)
        Me.panDetail.Controls.Add(Me.btnPre)
        Me.panDetail.Controls.Add(Me.txtExtras)
        Me.panDetail.Controls.Add(Me.lblCustomer)
        Me.panDetail.Controls.Add(Me.lblDate)
        Me.panDetail.Controls.Add(Me.lblNumber)
        Me.panDetail.Controls.Add(Me.lblInnerExport)
        Me.panDetail.Controls.Add(Me.lblTaxCode)
        Me.panDetail.Controls.Add(Me.lblSumAmount_value)
        Me.panDetail.Controls.Add(Me.lblSum)
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.txtObjectName)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.btnApportion)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnEdit)
        Me.panDetail.Controls.Add(Me.btnDelete)
        Me.panDetail.Controls.Add(Me.btnNext)
        Me.panDetail.Controls.Add(Me.btnCopy)
        Me.panDetail.Controls.Add(Me.btnAddDetail1)
        Me.panDetail.Controls.Add(Me.btnAdd)
        Me.panDetail.Controls.Add(Me.tabDetail)
        Me.panDetail.Location = New System.Drawing.Point(6, 144)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(995, 372)
        Me.panDetail.TabIndex = 18
        '
        'lblContent
        '
        Me.lblContent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContent.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblContent.Location = New System.Drawing.Point(850, 295)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.Size = New System.Drawing.Size(81, 18)
        Me.lblContent.TabIndex = 61
        Me.lblContent.Text = "-             -"
        Me.lblContent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAddress
        '
        Me.lblAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddress.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblAddress.Location = New System.Drawing.Point(592, 295)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(90, 18)
        Me.lblAddress.TabIndex = 60
        Me.lblAddress.Text = "-             -"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPre
        '
        Me.btnPre.Location = New System.Drawing.Point(112, 320)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(16, 24)
        Me.btnPre.TabIndex = 11
        Me.btnPre.Text = "<"
        Me.btnPre.UseVisualStyleBackColor = True
        Me.btnPre.Visible = False
        '
        'txtExtras
        '
        Me.txtExtras.Location = New System.Drawing.Point(85, 322)
        Me.txtExtras.Name = "txtExtras"
        Me.txtExtras.Size = New System.Drawing.Size(25, 22)
        Me.txtExtras.TabIndex = 12
        Me.txtExtras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExtras.Visible = False
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCustomer.Location = New System.Drawing.Point(7, 330)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(78, 14)
        Me.lblCustomer.TabIndex = 59
        Me.lblCustomer.Text = "Serial Number"
        Me.lblCustomer.Visible = False
        '
        'lblDate
        '
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(85, 344)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(25, 15)
        Me.lblDate.TabIndex = 23
        Me.lblDate.Text = "-             -"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDate.Visible = False
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Font = New System.Drawing.Font("Calibri", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblNumber.Location = New System.Drawing.Point(7, 350)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(48, 14)
        Me.lblNumber.TabIndex = 22
        Me.lblNumber.Text = "Printing"
        Me.lblNumber.Visible = False
        '
        'lblInnerExport
        '
        Me.lblInnerExport.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInnerExport.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInnerExport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblInnerExport.Location = New System.Drawing.Point(730, 295)
        Me.lblInnerExport.Name = "lblInnerExport"
        Me.lblInnerExport.Size = New System.Drawing.Size(119, 18)
        Me.lblInnerExport.TabIndex = 21
        Me.lblInnerExport.Text = "-             -"
        Me.lblInnerExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaxCode
        '
        Me.lblTaxCode.AutoSize = True
        Me.lblTaxCode.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxCode.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblTaxCode.Location = New System.Drawing.Point(500, 297)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(72, 14)
        Me.lblTaxCode.TabIndex = 20
        Me.lblTaxCode.Text = "Purchasing"
        '
        'lblSumAmount_value
        '
        Me.lblSumAmount_value.BackColor = System.Drawing.Color.Transparent
        Me.lblSumAmount_value.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblSumAmount_value.Location = New System.Drawing.Point(306, 7)
        Me.lblSumAmount_value.Name = "lblSumAmount_value"
        Me.lblSumAmount_value.Size = New System.Drawing.Size(458, 13)
        Me.lblSumAmount_value.TabIndex = 11
        Me.lblSumAmount_value.Text = "Product Process Flow"
        Me.lblSumAmount_value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSum
        '
        Me.lblSum.AutoSize = True
        Me.lblSum.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSum.Location = New System.Drawing.Point(7, 309)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(72, 14)
        Me.lblSum.TabIndex = 58
        Me.lblSum.Text = "Amount"
        Me.lblSum.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(686, 339)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Tag = "print"
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'txtObjectName
        '
        Me.txtObjectName.Location = New System.Drawing.Point(85, 301)
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(25, 22)
        Me.txtObjectName.TabIndex = 57
        Me.txtObjectName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtObjectName.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(685, 339)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 24)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "Check Back"
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnSearch.Visible = False
        '
        'btnApportion
        '
        Me.btnApportion.Location = New System.Drawing.Point(610, 339)
        Me.btnApportion.Name = "btnApportion"
        Me.btnApportion.Size = New System.Drawing.Size(75, 24)
        Me.btnApportion.TabIndex = 7
        Me.btnApportion.Text = "Export"
        Me.btnApportion.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(761, 339)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Close"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(385, 339)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Tag = "edit"
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(310, 339)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Tag = "delete"
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(535, 339)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 24)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Tag = "add"
        Me.btnNext.Text = "Cancel"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(460, 339)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 24)
        Me.btnCopy.TabIndex = 5
        Me.btnCopy.Tag = "add"
        Me.btnCopy.Text = "Update"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnAddDetail1
        '
        Me.btnAddDetail1.Location = New System.Drawing.Point(214, 339)
        Me.btnAddDetail1.Name = "btnAddDetail1"
        Me.btnAddDetail1.Size = New System.Drawing.Size(96, 24)
        Me.btnAddDetail1.TabIndex = 2
        Me.btnAddDetail1.Tag = "add"
        Me.btnAddDetail1.Text = "Add Detail"
        Me.btnAddDetail1.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(139, 339)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Tag = "add"
        Me.btnAdd.Text = "New"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.tabExportDetail)
        Me.tabDetail.Controls.Add(Me.tabImportDetail)
        Me.tabDetail.Location = New System.Drawing.Point(6, 3)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SelectedIndex = 0
        Me.tabDetail.Size = New System.Drawing.Size(988, 292)
        Me.tabDetail.TabIndex = 0
        '
        'tabExportDetail
        '
        Me.tabExportDetail.Controls.Add(Me.dgDetail)
        Me.tabExportDetail.Location = New System.Drawing.Point(4, 23)
        Me.tabExportDetail.Name = "tabExportDetail"
        Me.tabExportDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tabExportDetail.Size = New System.Drawing.Size(980, 265)
        Me.tabExportDetail.TabIndex = 0
        Me.tabExportDetail.Text = "Detail"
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colCode, Me.colProductName, Me.colSpec, Me.colStoreID, Me.colUnit, Me.colQuantity, Me.colSpecDetail, Me.colUnitPrice, Me.colAmount, Me.colQuantity2, Me.colUnit2, Me.colNote, Me.colQtyFinishedProduct, Me.colFinishedProductID, Me.colFinishedProductName, Me.colID})
        Me.dgDetail.ContextMenuStrip = Me.cMenu
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(-2, 0)
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(983, 268)
        Me.dgDetail.TabIndex = 0
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItem_Delete, Me.mnuItem_CopyRow, Me.mnuItem_Formula, Me.mnuItem_InsertRow})
        Me.cMenu.Name = "cMenu"
        Me.cMenu.Size = New System.Drawing.Size(157, 92)
        '
        'mnuItem_Delete
        '
        Me.mnuItem_Delete.Name = "mnuItem_Delete"
        Me.mnuItem_Delete.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuItem_Delete.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_Delete.Text = "Edit Detail"
        Me.mnuItem_Delete.Visible = False
        '
        'mnuItem_CopyRow
        '
        Me.mnuItem_CopyRow.Name = "mnuItem_CopyRow"
        Me.mnuItem_CopyRow.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuItem_CopyRow.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_CopyRow.Text = "Combine Detail"
        '
        'mnuItem_Formula
        '
        Me.mnuItem_Formula.Name = "mnuItem_Formula"
        Me.mnuItem_Formula.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuItem_Formula.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_Formula.Text = "Set Single Order"
        '
        'mnuItem_InsertRow
        '
        Me.mnuItem_InsertRow.Name = "mnuItem_InsertRow"
        Me.mnuItem_InsertRow.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuItem_InsertRow.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_InsertRow.Text = "Set In A Package"
        '
        'tabImportDetail
        '
        Me.tabImportDetail.Controls.Add(Me.lblReceiver)
        Me.tabImportDetail.Controls.Add(Me.lblEmployee)
        Me.tabImportDetail.Controls.Add(Me.lblDeposit)
        Me.tabImportDetail.Controls.Add(Me.dgImportDetail)
        Me.tabImportDetail.Location = New System.Drawing.Point(4, 23)
        Me.tabImportDetail.Name = "tabImportDetail"
        Me.tabImportDetail.Size = New System.Drawing.Size(980, 265)
        Me.tabImportDetail.TabIndex = 1
        Me.tabImportDetail.Text = "Summary"
        Me.tabImportDetail.UseVisualStyleBackColor = True
        '
        'lblReceiver
        '
        Me.lblReceiver.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReceiver.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiver.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblReceiver.Location = New System.Drawing.Point(840, 243)
        Me.lblReceiver.Name = "lblReceiver"
        Me.lblReceiver.Size = New System.Drawing.Size(81, 18)
        Me.lblReceiver.TabIndex = 62
        Me.lblReceiver.Text = "-             -"
        Me.lblReceiver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmployee
        '
        Me.lblEmployee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEmployee.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblEmployee.Location = New System.Drawing.Point(720, 243)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(119, 18)
        Me.lblEmployee.TabIndex = 62
        Me.lblEmployee.Text = "-             -"
        Me.lblEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeposit
        '
        Me.lblDeposit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeposit.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblDeposit.Location = New System.Drawing.Point(582, 243)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(90, 18)
        Me.lblDeposit.TabIndex = 62
        Me.lblDeposit.Text = "-             -"
        Me.lblDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgImportDetail
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.AliceBlue
        Me.dgImportDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgImportDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgImportDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgImportDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgImportDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgImportDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID_, Me.colCode_, Me.colProductName_, Me.colSpec_, Me.colStoreID_, Me.colProductIDParent, Me.colUnit_, Me.colQuantity_, Me.colUnitPrice_, Me.colAmount_, Me.colQuantity2_, Me.colUnit2_, Me.colNote_, Me.colID_})
        Me.dgImportDetail.ContextMenuStrip = Me.cMenu
        Me.dgImportDetail.EnableHeadersVisualStyles = False
        Me.dgImportDetail.Location = New System.Drawing.Point(-2, 0)
        Me.dgImportDetail.MergeHeader = True
        Me.dgImportDetail.Name = "dgImportDetail"
        Me.dgImportDetail.OrderOfEnterKeys = ""
        Me.dgImportDetail.RowHeadersWidth = 31
        Me.dgImportDetail.Size = New System.Drawing.Size(983, 242)
        Me.dgImportDetail.TabIndex = 1
        '
        'lblOrder
        '
        Me.lblOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblOrder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrder.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblOrder.Location = New System.Drawing.Point(661, 118)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(116, 16)
        Me.lblOrder.TabIndex = 25
        Me.lblOrder.Text = "-             -"
        Me.lblOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOrder.Visible = False
        '
        'lblExtras
        '
        Me.lblExtras.AutoSize = True
        Me.lblExtras.BackColor = System.Drawing.Color.Transparent
        Me.lblExtras.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblExtras.Location = New System.Drawing.Point(596, 118)
        Me.lblExtras.Name = "lblExtras"
        Me.lblExtras.Size = New System.Drawing.Size(44, 14)
        Me.lblExtras.TabIndex = 24
        Me.lblExtras.Text = "Total:"
        Me.lblExtras.Visible = False
        '
        'panMaster
        '
        Me.panMaster.BackColor = System.Drawing.Color.Transparent
        Me.panMaster.Location = New System.Drawing.Point(7, 44)
        Me.panMaster.Name = "panMaster"
        Me.panMaster.Size = New System.Drawing.Size(10, 134)
        Me.panMaster.TabIndex = 17
        '
        'txtDueDayQuantity
        '
        Me.txtDueDayQuantity.Location = New System.Drawing.Point(767, 47)
        Me.txtDueDayQuantity.Name = "txtDueDayQuantity"
        Me.txtDueDayQuantity.Size = New System.Drawing.Size(17, 22)
        Me.txtDueDayQuantity.TabIndex = 2
        Me.txtDueDayQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDueDayQuantity.Visible = False
        '
        'txtReceivedAmount
        '
        Me.txtReceivedAmount.Location = New System.Drawing.Point(924, 69)
        Me.txtReceivedAmount.Name = "txtReceivedAmount"
        Me.txtReceivedAmount.Size = New System.Drawing.Size(35, 22)
        Me.txtReceivedAmount.TabIndex = 5
        Me.txtReceivedAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtReceivedAmount.Visible = False
        '
        'lblRemain_value
        '
        Me.lblRemain_value.AutoSize = True
        Me.lblRemain_value.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemain_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblRemain_value.Location = New System.Drawing.Point(679, 49)
        Me.lblRemain_value.Name = "lblRemain_value"
        Me.lblRemain_value.Size = New System.Drawing.Size(105, 14)
        Me.lblRemain_value.TabIndex = 56
        Me.lblRemain_value.Text = "Printing Inventory"
        Me.lblRemain_value.Visible = False
        '
        'lblRemain
        '
        Me.lblRemain.AutoSize = True
        Me.lblRemain.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblRemain.Location = New System.Drawing.Point(858, 73)
        Me.lblRemain.Name = "lblRemain"
        Me.lblRemain.Size = New System.Drawing.Size(57, 14)
        Me.lblRemain.TabIndex = 58
        Me.lblRemain.Text = "Purchase"
        Me.lblRemain.Visible = False
        '
        'chkReceipt
        '
        Me.chkReceipt.AutoSize = True
        Me.chkReceipt.BackColor = System.Drawing.Color.Transparent
        Me.chkReceipt.Location = New System.Drawing.Point(644, 66)
        Me.chkReceipt.Name = "chkReceipt"
        Me.chkReceipt.Size = New System.Drawing.Size(117, 18)
        Me.chkReceipt.TabIndex = 19
        Me.chkReceipt.Text = "Debit"
        Me.chkReceipt.UseVisualStyleBackColor = False
        Me.chkReceipt.Visible = False
        '
        'cboOrder
        '
        Me.cboOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrder.FormattingEnabled = True
        Me.cboOrder.Location = New System.Drawing.Point(979, 96)
        Me.cboOrder.Name = "cboOrder"
        Me.cboOrder.Size = New System.Drawing.Size(14, 22)
        Me.cboOrder.TabIndex = 3
        Me.cboOrder.Visible = False
        '
        'lblDueDayQuantity
        '
        Me.lblDueDayQuantity.AutoSize = True
        Me.lblDueDayQuantity.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueDayQuantity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDueDayQuantity.Location = New System.Drawing.Point(881, 97)
        Me.lblDueDayQuantity.Name = "lblDueDayQuantity"
        Me.lblDueDayQuantity.Size = New System.Drawing.Size(92, 14)
        Me.lblDueDayQuantity.TabIndex = 55
        Me.lblDueDayQuantity.Text = "Order Number"
        Me.lblDueDayQuantity.Visible = False
        '
        'chkIsDelivery
        '
        Me.chkIsDelivery.AutoSize = True
        Me.chkIsDelivery.BackColor = System.Drawing.Color.Transparent
        Me.chkIsDelivery.Location = New System.Drawing.Point(716, 75)
        Me.chkIsDelivery.Name = "chkIsDelivery"
        Me.chkIsDelivery.Size = New System.Drawing.Size(103, 18)
        Me.chkIsDelivery.TabIndex = 15
        Me.chkIsDelivery.Text = "Single Order"
        Me.chkIsDelivery.UseVisualStyleBackColor = False
        Me.chkIsDelivery.Visible = False
        '
        'txtDocument
        '
        Me.txtDocument.Location = New System.Drawing.Point(689, 91)
        Me.txtDocument.Name = "txtDocument"
        Me.txtDocument.Size = New System.Drawing.Size(18, 22)
        Me.txtDocument.TabIndex = 5
        Me.txtDocument.Visible = False
        '
        'txtObjectID
        '
        Me.txtObjectID.DisplayMember = "Name"
        Me.txtObjectID.HeightOfList = 150
        Me.txtObjectID.Location = New System.Drawing.Point(670, 95)
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.Size = New System.Drawing.Size(13, 22)
        Me.txtObjectID.TabIndex = 4
        Me.txtObjectID.ValueMember = "ID"
        Me.txtObjectID.Visible = False
        Me.txtObjectID.WidthOfList = 200
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(713, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 14)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Supplier"
        Me.Label5.Visible = False
        '
        'btnPayAll
        '
        Me.btnPayAll.BackColor = System.Drawing.Color.Transparent
        Me.btnPayAll.FlatAppearance.BorderSize = 0
        Me.btnPayAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPayAll.Location = New System.Drawing.Point(612, 70)
        Me.btnPayAll.Name = "btnPayAll"
        Me.btnPayAll.Size = New System.Drawing.Size(70, 21)
        Me.btnPayAll.TabIndex = 53
        Me.btnPayAll.Text = "Select"
        Me.btnPayAll.UseVisualStyleBackColor = False
        Me.btnPayAll.Visible = False
        '
        'txtContent
        '
        Me.txtContent.Location = New System.Drawing.Point(874, 52)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(12, 22)
        Me.txtContent.TabIndex = 9
        Me.txtContent.Visible = False
        '
        'lblDebitOld_value
        '
        Me.lblDebitOld_value.AutoSize = True
        Me.lblDebitOld_value.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitOld_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDebitOld_value.Location = New System.Drawing.Point(786, 55)
        Me.lblDebitOld_value.Name = "lblDebitOld_value"
        Me.lblDebitOld_value.Size = New System.Drawing.Size(82, 14)
        Me.lblDebitOld_value.TabIndex = 21
        Me.lblDebitOld_value.Text = "Container No"
        Me.lblDebitOld_value.Visible = False
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(924, 50)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(40, 22)
        Me.txtNumber.TabIndex = 9
        Me.txtNumber.Visible = False
        '
        'lblDebitOld
        '
        Me.lblDebitOld.AutoSize = True
        Me.lblDebitOld.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitOld.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDebitOld.Location = New System.Drawing.Point(889, 54)
        Me.lblDebitOld.Name = "lblDebitOld"
        Me.lblDebitOld.Size = New System.Drawing.Size(33, 14)
        Me.lblDebitOld.TabIndex = 19
        Me.lblDebitOld.Text = "No."
        Me.lblDebitOld.Visible = False
        '
        'txtReceiver
        '
        Me.txtReceiver.Location = New System.Drawing.Point(428, 69)
        Me.txtReceiver.Name = "txtReceiver"
        Me.txtReceiver.Size = New System.Drawing.Size(279, 22)
        Me.txtReceiver.TabIndex = 7
        Me.txtReceiver.Visible = False
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(514, 47)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.Size = New System.Drawing.Size(90, 22)
        Me.txtDat.TabIndex = 1
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.DisplayMember = "Name"
        Me.txtEmployeeID.HeightOfList = 150
        Me.txtEmployeeID.Location = New System.Drawing.Point(307, 69)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Size = New System.Drawing.Size(122, 22)
        Me.txtEmployeeID.TabIndex = 6
        Me.txtEmployeeID.ValueMember = "ID"
        Me.txtEmployeeID.Visible = False
        Me.txtEmployeeID.WidthOfList = 200
        '
        'txtTaxCode
        '
        Me.txtTaxCode.Location = New System.Drawing.Point(927, 114)
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(46, 22)
        Me.txtTaxCode.TabIndex = 11
        Me.txtTaxCode.Visible = False
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.Location = New System.Drawing.Point(307, 91)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Size = New System.Drawing.Size(548, 22)
        Me.txtEmployeeName.TabIndex = 11
        '
        'lblSumQty_value
        '
        Me.lblSumQty_value.AutoSize = True
        Me.lblSumQty_value.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQty_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSumQty_value.Location = New System.Drawing.Point(862, 118)
        Me.lblSumQty_value.Name = "lblSumQty_value"
        Me.lblSumQty_value.Size = New System.Drawing.Size(66, 14)
        Me.lblSumQty_value.TabIndex = 0
        Me.lblSumQty_value.Text = "Capacity"
        Me.lblSumQty_value.Visible = False
        '
        'txtDeposit
        '
        Me.txtDeposit.Location = New System.Drawing.Point(830, 116)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.Size = New System.Drawing.Size(18, 22)
        Me.txtDeposit.TabIndex = 8
        Me.txtDeposit.Visible = False
        '
        'lblSumQty2_value
        '
        Me.lblSumQty2_value.AutoSize = True
        Me.lblSumQty2_value.BackColor = System.Drawing.Color.Transparent
        Me.lblSumQty2_value.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQty2_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSumQty2_value.Location = New System.Drawing.Point(217, 96)
        Me.lblSumQty2_value.Name = "lblSumQty2_value"
        Me.lblSumQty2_value.Size = New System.Drawing.Size(62, 14)
        Me.lblSumQty2_value.TabIndex = 0
        Me.lblSumQty2_value.Text = "Note"
        '
        'lblQty2Import_value
        '
        Me.lblQty2Import_value.AutoSize = True
        Me.lblQty2Import_value.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty2Import_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblQty2Import_value.Location = New System.Drawing.Point(777, 119)
        Me.lblQty2Import_value.Name = "lblQty2Import_value"
        Me.lblQty2Import_value.Size = New System.Drawing.Size(47, 14)
        Me.lblQty2Import_value.TabIndex = 0
        Me.lblQty2Import_value.Text = "Weight"
        Me.lblQty2Import_value.Visible = False
        '
        'txtSign
        '
        Me.txtSign.Location = New System.Drawing.Point(363, 47)
        Me.txtSign.Name = "txtSign"
        Me.txtSign.Size = New System.Drawing.Size(66, 22)
        Me.txtSign.TabIndex = 0
        Me.txtSign.TabStop = False
        '
        'lblAmountImport_value
        '
        Me.lblAmountImport_value.AutoSize = True
        Me.lblAmountImport_value.BackColor = System.Drawing.Color.Transparent
        Me.lblAmountImport_value.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountImport_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAmountImport_value.Location = New System.Drawing.Point(216, 74)
        Me.lblAmountImport_value.Name = "lblAmountImport_value"
        Me.lblAmountImport_value.Size = New System.Drawing.Size(79, 14)
        Me.lblAmountImport_value.TabIndex = 0
        Me.lblAmountImport_value.Text = "Object"
        Me.lblAmountImport_value.Visible = False
        '
        'lblQtyImport_value
        '
        Me.lblQtyImport_value.AutoSize = True
        Me.lblQtyImport_value.BackColor = System.Drawing.Color.Transparent
        Me.lblQtyImport_value.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtyImport_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblQtyImport_value.Location = New System.Drawing.Point(469, 51)
        Me.lblQtyImport_value.Name = "lblQtyImport_value"
        Me.lblQtyImport_value.Size = New System.Drawing.Size(37, 14)
        Me.lblQtyImport_value.TabIndex = 0
        Me.lblQtyImport_value.Text = "Date"
        '
        'lblStoreName_value
        '
        Me.lblStoreName_value.AutoSize = True
        Me.lblStoreName_value.BackColor = System.Drawing.Color.Transparent
        Me.lblStoreName_value.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStoreName_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblStoreName_value.Location = New System.Drawing.Point(216, 51)
        Me.lblStoreName_value.Name = "lblStoreName_value"
        Me.lblStoreName_value.Size = New System.Drawing.Size(52, 14)
        Me.lblStoreName_value.TabIndex = 0
        Me.lblStoreName_value.Text = "Export No"
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.lblStore)
        Me.panTop.Controls.Add(Me.dtpMonth)
        Me.panTop.Controls.Add(Me.lblModeTitle)
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblTitle)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(996, 40)
        Me.panTop.TabIndex = 16
        '
        'lblStore
        '
        Me.lblStore.AutoSize = True
        Me.lblStore.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStore.Location = New System.Drawing.Point(692, 11)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(11, 14)
        Me.lblStore.TabIndex = 62
        Me.lblStore.Text = "-"
        '
        'dtpMonth
        '
        Me.dtpMonth.CustomFormat = "dd/MM/yyyy"
        Me.dtpMonth.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonth.Location = New System.Drawing.Point(508, 5)
        Me.dtpMonth.Name = "dtpMonth"
        Me.dtpMonth.ShowUpDown = True
        Me.dtpMonth.Size = New System.Drawing.Size(91, 26)
        Me.dtpMonth.TabIndex = 0
        '
        'lblModeTitle
        '
        Me.lblModeTitle.AutoSize = True
        Me.lblModeTitle.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblModeTitle.Location = New System.Drawing.Point(614, 12)
        Me.lblModeTitle.Name = "lblModeTitle"
        Me.lblModeTitle.Size = New System.Drawing.Size(71, 14)
        Me.lblModeTitle.TabIndex = 61
        Me.lblModeTitle.Text = "Export Date"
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
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(2, 1)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(497, 32)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Internal Export"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.mnuShortKey_Add.Text = "New"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "Edit"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "Delete"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "Copy"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "Previous"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "Next"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Search.Text = "Find"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_App.Text = "Approve"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Print.Text = "Print"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Save.Text = "Save"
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
        Me.mnuShortKey_Exit.Text = "Close"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_OK.Text = "Lock"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = "Export Excel"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = "View Log"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(307, 47)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(57, 22)
        Me.txtAddress.TabIndex = 59
        Me.txtAddress.TabStop = False
        '
        'colProductID_
        '
        Me.colProductID_.DataPropertyName = "productID"
        Me.colProductID_.HeaderText = "Product ID"
        Me.colProductID_.Name = "colProductID_"
        Me.colProductID_.Width = 130
        '
        'colCode_
        '
        Me.colCode_.DataPropertyName = "Code"
        Me.colCode_.HeaderText = "Description"
        Me.colCode_.Name = "colCode_"
        Me.colCode_.Width = 120
        '
        'colProductName_
        '
        Me.colProductName_.DataPropertyName = "description"
        Me.colProductName_.HeaderText = "Made By"
        Me.colProductName_.Name = "colProductName_"
        Me.colProductName_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName_.Width = 200
        '
        'colSpec_
        '
        Me.colSpec_.DataPropertyName = "Spec"
        Me.colSpec_.FillWeight = 90.0!
        Me.colSpec_.HeaderText = "Carton"
        Me.colSpec_.Name = "colSpec_"
        Me.colSpec_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpec_.Visible = False
        Me.colSpec_.Width = 80
        '
        'colStoreID_
        '
        Me.colStoreID_.DataPropertyName = "storeID"
        Me.colStoreID_.HeaderText = "Serial No"
        Me.colStoreID_.Name = "colStoreID_"
        Me.colStoreID_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colStoreID_.Width = 60
        '
        'colProductIDParent
        '
        Me.colProductIDParent.DataPropertyName = "productIDParent"
        Me.colProductIDParent.HeaderText = "Marking"
        Me.colProductIDParent.Name = "colProductIDParent"
        Me.colProductIDParent.Visible = False
        '
        'colUnit_
        '
        Me.colUnit_.DataPropertyName = "unitID"
        Me.colUnit_.HeaderText = "Lifetime"
        Me.colUnit_.Name = "colUnit_"
        Me.colUnit_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit_.Width = 50
        '
        'colQuantity_
        '
        Me.colQuantity_.DataPropertyName = "quantity"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity_.DefaultCellStyle = DataGridViewCellStyle8
        Me.colQuantity_.Digital = 2
        Me.colQuantity_.HeaderText = "Quantity"
        Me.colQuantity_.Name = "colQuantity_"
        Me.colQuantity_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity_.Width = 80
        '
        'colUnitPrice_
        '
        Me.colUnitPrice_.DataPropertyName = "unitPrice"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPrice_.DefaultCellStyle = DataGridViewCellStyle9
        Me.colUnitPrice_.Digital = 2
        Me.colUnitPrice_.HeaderText = "Price"
        Me.colUnitPrice_.Name = "colUnitPrice_"
        Me.colUnitPrice_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnitPrice_.Width = 80
        '
        'colAmount_
        '
        Me.colAmount_.DataPropertyName = "amount"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount_.DefaultCellStyle = DataGridViewCellStyle10
        Me.colAmount_.Digital = 2
        Me.colAmount_.HeaderText = "Amount"
        Me.colAmount_.Name = "colAmount_"
        Me.colAmount_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount_.Width = 90
        '
        'colQuantity2_
        '
        Me.colQuantity2_.DataPropertyName = "quantity2"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2_.DefaultCellStyle = DataGridViewCellStyle11
        Me.colQuantity2_.Digital = 2
        Me.colQuantity2_.HeaderText = "Quantity"
        Me.colQuantity2_.Name = "colQuantity2_"
        Me.colQuantity2_.ReadOnly = True
        Me.colQuantity2_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity2_.Width = 80
        '
        'colUnit2_
        '
        Me.colUnit2_.DataPropertyName = "unitID2"
        Me.colUnit2_.HeaderText = "Lifetime"
        Me.colUnit2_.Name = "colUnit2_"
        Me.colUnit2_.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit2_.Width = 50
        '
        'colNote_
        '
        Me.colNote_.DataPropertyName = "note"
        Me.colNote_.HeaderText = "Stock out date"
        Me.colNote_.Name = "colNote_"
        Me.colNote_.Width = 80
        '
        'colID_
        '
        Me.colID_.DataPropertyName = "ID"
        Me.colID_.HeaderText = "IDRow"
        Me.colID_.Name = "colID_"
        Me.colID_.Visible = False
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        Me.colProductID.HeaderText = "Product ID"
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Width = 130
        '
        'colCode
        '
        Me.colCode.DataPropertyName = "Code"
        Me.colCode.HeaderText = "Description"
        Me.colCode.Name = "colCode"
        Me.colCode.Width = 120
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "Description"
        Me.colProductName.HeaderText = "Made By"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 200
        '
        'colSpec
        '
        Me.colSpec.DataPropertyName = "Spec"
        Me.colSpec.FillWeight = 90.0!
        Me.colSpec.HeaderText = "Carton"
        Me.colSpec.Name = "colSpec"
        Me.colSpec.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpec.Visible = False
        Me.colSpec.Width = 80
        '
        'colStoreID
        '
        Me.colStoreID.DataPropertyName = "StoreID"
        Me.colStoreID.HeaderText = "Serial No"
        Me.colStoreID.Name = "colStoreID"
        Me.colStoreID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colStoreID.Width = 60
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitID"
        Me.colUnit.HeaderText = "Lifetime"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit.Width = 50
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle3
        Me.colQuantity.Digital = 2
        Me.colQuantity.HeaderText = "Quantity"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity.Width = 80
        '
        'colSpecDetail
        '
        Me.colSpecDetail.DataPropertyName = "ViewDetail"
        Me.colSpecDetail.HeaderText = ""
        Me.colSpecDetail.Name = "colSpecDetail"
        Me.colSpecDetail.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpecDetail.Visible = False
        Me.colSpecDetail.Width = 30
        '
        'colUnitPrice
        '
        Me.colUnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPrice.DefaultCellStyle = DataGridViewCellStyle4
        Me.colUnitPrice.Digital = 2
        Me.colUnitPrice.HeaderText = "Price"
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnitPrice.Width = 80
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle5
        Me.colAmount.Digital = 2
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount.Width = 90
        '
        'colQuantity2
        '
        Me.colQuantity2.DataPropertyName = "Quantity2"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2.DefaultCellStyle = DataGridViewCellStyle6
        Me.colQuantity2.Digital = 2
        Me.colQuantity2.HeaderText = "Quantity"
        Me.colQuantity2.Name = "colQuantity2"
        Me.colQuantity2.ReadOnly = True
        Me.colQuantity2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity2.Width = 80
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "UnitID2"
        Me.colUnit2.HeaderText = "Lifetime"
        Me.colUnit2.Name = "colUnit2"
        Me.colUnit2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit2.Width = 50
        '
        'colNote
        '
        Me.colNote.DataPropertyName = "Note"
        Me.colNote.HeaderText = "Stock out date"
        Me.colNote.Name = "colNote"
        Me.colNote.Width = 80
        '
        'colQtyFinishedProduct
        '
        Me.colQtyFinishedProduct.DataPropertyName = "QtyFinishedProduct"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQtyFinishedProduct.DefaultCellStyle = DataGridViewCellStyle7
        Me.colQtyFinishedProduct.Digital = 2
        Me.colQtyFinishedProduct.HeaderText = "Quantity"
        Me.colQtyFinishedProduct.Name = "colQtyFinishedProduct"
        Me.colQtyFinishedProduct.Visible = False
        Me.colQtyFinishedProduct.Width = 70
        '
        'colFinishedProductID
        '
        Me.colFinishedProductID.DataPropertyName = "FinishedProductID"
        Me.colFinishedProductID.HeaderText = "Product ID"
        Me.colFinishedProductID.Name = "colFinishedProductID"
        Me.colFinishedProductID.Visible = False
        Me.colFinishedProductID.Width = 80
        '
        'colFinishedProductName
        '
        Me.colFinishedProductName.DataPropertyName = "FinishedProductName"
        Me.colFinishedProductName.HeaderText = "Made By"
        Me.colFinishedProductName.Name = "colFinishedProductName"
        Me.colFinishedProductName.Visible = False
        Me.colFinishedProductName.Width = 120
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "IDRow"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'frmInnerExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 525)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtDueDayQuantity)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.txtReceivedAmount)
        Me.Controls.Add(Me.panMaster)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblRemain)
        Me.Controls.Add(Me.lblRemain_value)
        Me.Controls.Add(Me.lblInformation)
        Me.Controls.Add(Me.lblOrder)
        Me.Controls.Add(Me.lblDocument)
        Me.Controls.Add(Me.chkReceipt)
        Me.Controls.Add(Me.lblExtras)
        Me.Controls.Add(Me.txtSign)
        Me.Controls.Add(Me.cboOrder)
        Me.Controls.Add(Me.lblStoreName_value)
        Me.Controls.Add(Me.lblDueDayQuantity)
        Me.Controls.Add(Me.lblQtyImport_value)
        Me.Controls.Add(Me.chkIsDelivery)
        Me.Controls.Add(Me.lblQty2Import_value)
        Me.Controls.Add(Me.txtDocument)
        Me.Controls.Add(Me.lblAmountImport_value)
        Me.Controls.Add(Me.txtObjectID)
        Me.Controls.Add(Me.lblSumQty_value)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnPayAll)
        Me.Controls.Add(Me.txtDeposit)
        Me.Controls.Add(Me.lblSumQty2_value)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.txtTaxCode)
        Me.Controls.Add(Me.txtEmployeeName)
        Me.Controls.Add(Me.txtContent)
        Me.Controls.Add(Me.lblDebitOld_value)
        Me.Controls.Add(Me.lblDebitOld)
        Me.Controls.Add(Me.txtDat)
        Me.Controls.Add(Me.txtEmployeeID)
        Me.Controls.Add(Me.txtReceiver)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmInnerExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmInnerExport"
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.tabDetail.ResumeLayout(False)
        Me.tabExportDetail.ResumeLayout(False)
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenu.ResumeLayout(False)
        Me.tabImportDetail.ResumeLayout(False)
        CType(Me.dgImportDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
