Partial Class frmReceiptBank
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.panTitle = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dtpThang = New System.Windows.Forms.DateTimePicker
        Me.lblReceiptBank = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.lblExportCbo = New System.Windows.Forms.Label
        Me.cboExport = New System.Windows.Forms.ComboBox
        Me.radOther = New System.Windows.Forms.RadioButton
        Me.txtObjectID = New UserCtr.ListTextBox
        Me.txtObjectName = New System.Windows.Forms.TextBox
        Me.lblFullName = New System.Windows.Forms.Label
        Me.radCashToBank = New System.Windows.Forms.RadioButton
        Me.radEmployee = New System.Windows.Forms.RadioButton
        Me.radIncome = New System.Windows.Forms.RadioButton
        Me.radVendor = New System.Windows.Forms.RadioButton
        Me.radCustomer = New System.Windows.Forms.RadioButton
        Me.txtBankID = New UserCtr.ListTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.txtAmount = New UserCtr.NumBerTextBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtDoccument = New System.Windows.Forms.TextBox
        Me.lblDoccument = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtObjectAddress = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.lblNumber = New System.Windows.Forms.Label
        Me.lblVoucherList = New System.Windows.Forms.Label
        Me.lsv = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colNumber = New System.Windows.Forms.ColumnHeader
        Me.colDate = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.colAmount = New System.Windows.Forms.ColumnHeader
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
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
        Me.lblStore = New System.Windows.Forms.Label
        Me.lblStoreName_value = New System.Windows.Forms.Label
        Me.cboStore = New System.Windows.Forms.ComboBox
        Me.cboIncome = New System.Windows.Forms.ComboBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.lblBank = New System.Windows.Forms.Label
        Me.lblSum = New System.Windows.Forms.Label
        Me.lblSum_value = New System.Windows.Forms.Label
        Me.panTitle.SuspendLayout()
        Me.panDetail.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHead
        '
        Me.panTitle.BackColor = System.Drawing.Color.Transparent
        Me.panTitle.Controls.Add(Me.Label30)
        Me.panTitle.Controls.Add(Me.Label31)
        Me.panTitle.Controls.Add(Me.GroupBox2)
        Me.panTitle.Controls.Add(Me.dtpThang)
        Me.panTitle.Controls.Add(Me.lblReceiptBank)
        Me.panTitle.Location = New System.Drawing.Point(0, 6)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(779, 42)
        Me.panTitle.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(605, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(11, 14)
        Me.Label30.TabIndex = 60
        Me.Label30.Text = "-"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(527, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 14)
        Me.Label31.TabIndex = 59
        Me.Label31.Text = "Chứng từ :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(0, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(784, 2)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'dtpBilDate
        '
        Me.dtpThang.CustomFormat = "dd/MM/yyyy"
        Me.dtpThang.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpThang.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpThang.Location = New System.Drawing.Point(428, 9)
        Me.dtpThang.Name = "dtpThang"
        Me.dtpThang.ShowUpDown = True
        Me.dtpThang.Size = New System.Drawing.Size(91, 26)
        Me.dtpThang.TabIndex = 0
        '
        'Label24
        '
        Me.lblReceiptBank.BackColor = System.Drawing.Color.Transparent
        Me.lblReceiptBank.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblReceiptBank.Location = New System.Drawing.Point(46, 11)
        Me.lblReceiptBank.Name = "lblReceiptBank"
        Me.lblReceiptBank.Size = New System.Drawing.Size(374, 24)
        Me.lblReceiptBank.TabIndex = 0
        Me.lblReceiptBank.Text = "PHIẾU THU - NGÂN HÀNG"
        Me.lblReceiptBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnl
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.Controls.Add(Me.cboIncome)
        Me.panDetail.Controls.Add(Me.lblExportCbo)
        Me.panDetail.Controls.Add(Me.cboExport)
        Me.panDetail.Controls.Add(Me.radOther)
        Me.panDetail.Controls.Add(Me.txtObjectID)
        Me.panDetail.Controls.Add(Me.txtObjectName)
        Me.panDetail.Controls.Add(Me.lblFullName)
        Me.panDetail.Controls.Add(Me.radCashToBank)
        Me.panDetail.Controls.Add(Me.radEmployee)
        Me.panDetail.Controls.Add(Me.radIncome)
        Me.panDetail.Controls.Add(Me.radVendor)
        Me.panDetail.Controls.Add(Me.radCustomer)
        Me.panDetail.Controls.Add(Me.txtBankID)
        Me.panDetail.Controls.Add(Me.GroupBox1)
        Me.panDetail.Controls.Add(Me.txtAmount)
        Me.panDetail.Controls.Add(Me.lblAmount)
        Me.panDetail.Controls.Add(Me.txtDoccument)
        Me.panDetail.Controls.Add(Me.lblDoccument)
        Me.panDetail.Controls.Add(Me.txtDescription)
        Me.panDetail.Controls.Add(Me.lblDescription)
        Me.panDetail.Controls.Add(Me.txtObjectAddress)
        Me.panDetail.Controls.Add(Me.lblAddress)
        Me.panDetail.Controls.Add(Me.txtBankName)
        Me.panDetail.Controls.Add(Me.lblBank)
        Me.panDetail.Controls.Add(Me.dtpDate)
        Me.panDetail.Controls.Add(Me.lblDate)
        Me.panDetail.Controls.Add(Me.txtNumber)
        Me.panDetail.Controls.Add(Me.lblNumber)
        Me.panDetail.Location = New System.Drawing.Point(3, 48)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(779, 183)
        Me.panDetail.TabIndex = 1
        '
        'Label18
        '
        Me.lblExportCbo.AutoSize = True
        Me.lblExportCbo.Location = New System.Drawing.Point(13, 34)
        Me.lblExportCbo.Name = "lblExportCbo"
        Me.lblExportCbo.Size = New System.Drawing.Size(65, 14)
        Me.lblExportCbo.TabIndex = 39
        Me.lblExportCbo.Text = "NỢ TK ( F2 )"
        '
        'cboBankID
        '
        Me.cboExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExport.DropDownWidth = 580
        Me.cboExport.FormattingEnabled = True
        Me.cboExport.Location = New System.Drawing.Point(85, 31)
        Me.cboExport.Name = "cboExport"
        Me.cboExport.Size = New System.Drawing.Size(341, 22)
        Me.cboExport.TabIndex = 3
        '
        'rdoBankCash
        '
        Me.radOther.AutoSize = True
        Me.radOther.Location = New System.Drawing.Point(466, 37)
        Me.radOther.Name = "radOther"
        Me.radOther.Size = New System.Drawing.Size(174, 18)
        Me.radOther.TabIndex = 26
        Me.radOther.Text = "Nhận bằng tiền mặt Việt Nam"
        Me.radOther.UseVisualStyleBackColor = True
        '
        'txtCUS01ID
        '
        Me.txtObjectID.DisplayMember = Nothing
        Me.txtObjectID.HeightOfList = 100
        Me.txtObjectID.Location = New System.Drawing.Point(85, 76)
        Me.txtObjectID.MaxLength = 20
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.Size = New System.Drawing.Size(111, 22)
        Me.txtObjectID.TabIndex = 6
        Me.txtObjectID.ValueMember = String.Empty
        Me.txtObjectID.WidthOfList = 0
        '
        'txtCUS02Name
        '
        Me.txtObjectName.Location = New System.Drawing.Point(193, 76)
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(233, 22)
        Me.txtObjectName.TabIndex = 7
        '
        'Label26
        '
        Me.lblFullName.AutoSize = True
        Me.lblFullName.Location = New System.Drawing.Point(13, 80)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Size = New System.Drawing.Size(66, 14)
        Me.lblFullName.TabIndex = 21
        Me.lblFullName.Text = "Mã khách ( F9 )"
        '
        'rdoSafe
        '
        Me.radCashToBank.AutoSize = True
        Me.radCashToBank.Location = New System.Drawing.Point(466, 90)
        Me.radCashToBank.Name = "radCashToBank"
        Me.radCashToBank.Size = New System.Drawing.Size(210, 18)
        Me.radCashToBank.TabIndex = 19
        Me.radCashToBank.Text = "Chuyển Tiền Mặt vào Két bằng Ngoại Tệ"
        Me.radCashToBank.UseVisualStyleBackColor = True
        Me.radCashToBank.Visible = False
        '
        'rdoTransfer
        '
        Me.radEmployee.AutoSize = True
        Me.radEmployee.Location = New System.Drawing.Point(616, 63)
        Me.radEmployee.Name = "radEmployee"
        Me.radEmployee.Size = New System.Drawing.Size(130, 18)
        Me.radEmployee.TabIndex = 18
        Me.radEmployee.Text = "Khách Phải Chuyển K"
        Me.radEmployee.UseVisualStyleBackColor = True
        '
        'rdoVoucher
        '
        Me.radIncome.AutoSize = True
        Me.radIncome.Location = New System.Drawing.Point(615, 9)
        Me.radIncome.Name = "radIncome"
        Me.radIncome.Size = New System.Drawing.Size(125, 18)
        Me.radIncome.TabIndex = 16
        Me.radIncome.Text = "Nhận bằng tiền gửi"
        Me.radIncome.UseVisualStyleBackColor = True
        '
        'rdoCheck
        '
        Me.radVendor.AutoSize = True
        Me.radVendor.Location = New System.Drawing.Point(466, 66)
        Me.radVendor.Name = "radVendor"
        Me.radVendor.Size = New System.Drawing.Size(104, 18)
        Me.radVendor.TabIndex = 16
        Me.radVendor.Text = "Séc ngân hàng"
        Me.radVendor.UseVisualStyleBackColor = True
        '
        'rdoCash
        '
        Me.radCustomer.AutoSize = True
        Me.radCustomer.Checked = True
        Me.radCustomer.Location = New System.Drawing.Point(466, 9)
        Me.radCustomer.Name = "radCustomer"
        Me.radCustomer.Size = New System.Drawing.Size(114, 18)
        Me.radCustomer.TabIndex = 15
        Me.radCustomer.TabStop = True
        Me.radCustomer.Text = "Tiền mặt Ngoại tệ"
        Me.radCustomer.UseVisualStyleBackColor = True
        '
        'txtCUS01Name
        '
        Me.txtBankID.DisplayMember = Nothing
        Me.txtBankID.HeightOfList = 100
        Me.txtBankID.Location = New System.Drawing.Point(85, 54)
        Me.txtBankID.MaxLength = 20
        Me.txtBankID.Name = "txtBankID"
        Me.txtBankID.Size = New System.Drawing.Size(111, 22)
        Me.txtBankID.TabIndex = 4
        Me.txtBankID.ValueMember = String.Empty
        Me.txtBankID.WidthOfList = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnExit)
        Me.GroupBox1.Location = New System.Drawing.Point(208, 139)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(382, 38)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'btnSave
        '
        Me.btnPrint.Location = New System.Drawing.Point(303, 10)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Lưu"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(228, 10)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Tag = "Add"
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(153, 10)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Tag = "Add"
        Me.btnEdit.Text = "Hiệu chỉnh"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(78, 10)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Tag = "Undo"
        Me.btnDelete.Text = "Xóa"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnExit.Location = New System.Drawing.Point(3, 10)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 24)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Tag = "Close"
        Me.btnExit.Text = "Đóng"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(85, 119)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(111, 22)
        Me.txtAmount.TabIndex = 9
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(13, 123)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(46, 14)
        Me.lblAmount.TabIndex = 12
        Me.lblAmount.Text = "Số tiền"
        '
        'txtChequeNo
        '
        Me.txtDoccument.Location = New System.Drawing.Point(277, 119)
        Me.txtDoccument.Name = "txtDoccument"
        Me.txtDoccument.Size = New System.Drawing.Size(149, 22)
        Me.txtDoccument.TabIndex = 10
        '
        'Label11
        '
        Me.lblDoccument.AutoSize = True
        Me.lblDoccument.Location = New System.Drawing.Point(212, 123)
        Me.lblDoccument.Name = "lblDoccument"
        Me.lblDoccument.Size = New System.Drawing.Size(61, 14)
        Me.lblDoccument.TabIndex = 10
        Me.lblDoccument.Text = "Số seri tờ"
        '
        'txtScaleNo
        '
        Me.txtDescription.Location = New System.Drawing.Point(85, 98)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(341, 22)
        Me.txtDescription.TabIndex = 8
        '
        'Label6
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(13, 102)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(62, 14)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "Sản phẩm"
        '
        'txtAddress
        '
        Me.txtObjectAddress.Location = New System.Drawing.Point(683, 123)
        Me.txtObjectAddress.Name = "txtObjectAddress"
        Me.txtObjectAddress.Size = New System.Drawing.Size(88, 22)
        Me.txtObjectAddress.TabIndex = 5
        Me.txtObjectAddress.Visible = False
        '
        'Label32
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(612, 94)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(42, 14)
        Me.lblAddress.TabIndex = 6
        Me.lblAddress.Text = "Địa chỉ"
        Me.lblAddress.Visible = False
        '
        'txtDes
        '
        Me.txtBankName.Location = New System.Drawing.Point(193, 54)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(233, 22)
        Me.txtBankName.TabIndex = 5
        '
        'Label7
        '
        Me.lblBank.AutoSize = True
        Me.lblBank.Location = New System.Drawing.Point(13, 58)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(45, 14)
        Me.lblBank.TabIndex = 4
        Me.lblBank.Text = "Diễn giải"
        '
        'dtpChequeDate
        '
        Me.dtpDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(325, 9)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(101, 22)
        Me.dtpDate.TabIndex = 2
        '
        'Label5
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(274, 14)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(34, 14)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Text = "Ngày"
        '
        'txtBilNo
        '
        Me.txtNumber.Location = New System.Drawing.Point(85, 9)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(111, 22)
        Me.txtNumber.TabIndex = 1
        '
        'Label1
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(13, 13)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(55, 14)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "Số bill"
        '
        'Label23
        '
        Me.lblVoucherList.AutoSize = True
        Me.lblVoucherList.BackColor = System.Drawing.Color.Transparent
        Me.lblVoucherList.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoucherList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblVoucherList.Location = New System.Drawing.Point(12, 239)
        Me.lblVoucherList.Name = "lblVoucherList"
        Me.lblVoucherList.Size = New System.Drawing.Size(134, 14)
        Me.lblVoucherList.TabIndex = 15
        Me.lblVoucherList.Text = "lblVoucherList"
        '
        'lvw
        '
        Me.lsv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colNumber, Me.colDate, Me.colName, Me.colDescription, Me.colAmount})
        Me.lsv.FullRowSelect = True
        Me.lsv.GridLines = True
        Me.lsv.Location = New System.Drawing.Point(12, 256)
        Me.lsv.MultiSelect = False
        Me.lsv.Name = "lsv"
        Me.lsv.Size = New System.Drawing.Size(758, 318)
        Me.lsv.TabIndex = 0
        Me.lsv.UseCompatibleStateImageBehavior = False
        Me.lsv.View = System.Windows.Forms.View.Details
        '
        'chSN
        '
        Me.colID.Text = "SN"
        Me.colID.Width = 0
        '
        'chBilNo
        '
        Me.colNumber.Text = "Số bill"
        Me.colNumber.Width = 120
        '
        'chBilDate
        '
        Me.colDate.Text = "Ngày"
        Me.colDate.Width = 100
        '
        'chCode
        '
        Me.colName.Text = "Diễn giải"
        Me.colName.Width = 200
        '
        'chCus01Name
        '
        Me.colDescription.Text = "Sản phẩm"
        Me.colDescription.Width = 180
        '
        'chAmount
        '
        Me.colAmount.Text = "Số tiền"
        Me.colAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAmount.Width = 120
        '
        'Label19
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.BackColor = System.Drawing.Color.Transparent
        Me.lblCount.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCount.Location = New System.Drawing.Point(151, 239)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(11, 14)
        Me.lblCount.TabIndex = 16
        Me.lblCount.Text = "-"
        '
        'Label20
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(782, 6)
        Me.Label9.TabIndex = 17
        '
        'Label21
        '
        Me.Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label10.Location = New System.Drawing.Point(0, 581)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(782, 4)
        Me.Label10.TabIndex = 18
        '
        'Label27
        '
        Me.Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label11.Location = New System.Drawing.Point(0, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(4, 575)
        Me.Label11.TabIndex = 19
        '
        'Label28
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label12.Location = New System.Drawing.Point(778, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(4, 575)
        Me.Label12.TabIndex = 20
        '
        'cmsDTL
        '
        Me.cMenuShortKey.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(190, 334)
        '
        'tsmlNew
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Add.Text = "Phiếu thu - Ngân hàng"
        '
        'tsmlFind
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Edit.Text = "Phiếu thu - Tiền mặt"
        '
        'tsmlFirst
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Delete.Text = "Đầu"
        '
        'tsmlPrev
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Copy.Text = "Trước"
        '
        'tsmlNext
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Pre.Text = "Sau"
        '
        'tsmlLast
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Next.Text = "Cuối"
        '
        'tsmClose
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Search.Text = "Đóng"
        '
        'tsmlPrint
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_App.Text = "Đưa vào Tạm chi"
        '
        'tsmlDelete
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Print.Text = "Thêm"
        '
        'tsmlEDIT
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Save.Text = "Đưa vào Quỹ tiền"
        '
        'tsmlAdd
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Cancel.Text = "Đưa vào Ngân hàng"
        '
        'tsmlAll
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Exit.Text = "Đang chuyển"
        '
        'tsmlTRANSAC
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_OK.Text = "Đưa vào tạm thu"
        '
        'tsmlMONEY
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_AddDetail.Text = "Phiếu chi"
        '
        'tsmlADV
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Tạm ứng"
        '
        'Label29
        '
        Me.lblStore.AutoSize = True
        Me.lblStore.BackColor = System.Drawing.Color.Transparent
        Me.lblStore.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStore.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblStore.Location = New System.Drawing.Point(522, 239)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(72, 14)
        Me.lblStore.TabIndex = 21
        Me.lblStore.Text = "Nhân viên :"
        '
        'Label9
        '
        Me.lblStoreName_value.BackColor = System.Drawing.Color.Transparent
        Me.lblStoreName_value.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStoreName_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStoreName_value.Location = New System.Drawing.Point(603, 239)
        Me.lblStoreName_value.Name = "lblStoreName_value"
        Me.lblStoreName_value.Size = New System.Drawing.Size(134, 14)
        Me.lblStoreName_value.TabIndex = 22
        Me.lblStoreName_value.Text = "XXX"
        Me.lblStoreName_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboEmpName
        '
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(211, 233)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(206, 22)
        Me.cboStore.TabIndex = 45
        '
        'cboBilNo
        '
        Me.cboIncome.DropDownHeight = 150
        Me.cboIncome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncome.DropDownWidth = 145
        Me.cboIncome.FormattingEnabled = True
        Me.cboIncome.IntegralHeight = False
        Me.cboIncome.Location = New System.Drawing.Point(466, 98)
        Me.cboIncome.Name = "cboIncome"
        Me.cboIncome.Size = New System.Drawing.Size(301, 22)
        Me.cboIncome.TabIndex = 40
        '
        'frmReceiptBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(782, 585)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.cboStore)
        Me.Controls.Add(Me.lblStoreName_value)
        Me.Controls.Add(Me.lblStore)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lsv)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.lblVoucherList)
        Me.Controls.Add(Me.panTitle)
        Me.lblSum.Location = New System.Drawing.Point(425, 239) : Me.lblSum.Size = New System.Drawing.Size(35, 14) : Me.lblSum.Name = "lblSum"
        Me.lblSum_value.Location = New System.Drawing.Point(460, 239) : Me.lblSum_value.Size = New System.Drawing.Size(60, 14) : Me.lblSum_value.Name = "lblSum_value"
        Me.Controls.Add(Me.lblSum)
        Me.Controls.Add(Me.lblSum_value)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmReceiptBank"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReceiptBank"
        Me.panTitle.ResumeLayout(False)
        Me.panTitle.PerformLayout()
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
