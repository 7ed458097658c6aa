Partial Class frmReceiptBank
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent() Handles MyBase.Load
        Me.components = New System.ComponentModel.Container
        Me.pnlHead = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dtpBilDate = New System.Windows.Forms.DateTimePicker
        Me.Label24 = New System.Windows.Forms.Label
        Me.pnl = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboBankID = New System.Windows.Forms.ComboBox
        Me.rdoBankCash = New System.Windows.Forms.RadioButton
        Me.txtCUS01ID = New UserCtr.ListTextBox
        Me.txtCUS02Name = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.rdoSafe = New System.Windows.Forms.RadioButton
        Me.rdoTransfer = New System.Windows.Forms.RadioButton
        Me.rdoVoucher = New System.Windows.Forms.RadioButton
        Me.rdoCheck = New System.Windows.Forms.RadioButton
        Me.rdoCash = New System.Windows.Forms.RadioButton
        Me.txtCUS01Name = New UserCtr.ListTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtAmount = New UserCtr.NumBerTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtChequeNo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtScaleNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.dtpChequeDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBilNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lvw = New System.Windows.Forms.ListView
        Me.chSN = New System.Windows.Forms.ColumnHeader
        Me.chBilNo = New System.Windows.Forms.ColumnHeader
        Me.chBilDate = New System.Windows.Forms.ColumnHeader
        Me.chCode = New System.Windows.Forms.ColumnHeader
        Me.chCus01Name = New System.Windows.Forms.ColumnHeader
        Me.chAmount = New System.Windows.Forms.ColumnHeader
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmsDTL = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmlNew = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlFind = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlPrev = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlNext = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlLast = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmClose = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlEDIT = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlTRANSAC = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlMONEY = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmlADV = New System.Windows.Forms.ToolStripMenuItem
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboEmpName = New System.Windows.Forms.ComboBox
        Me.cboBilNo = New System.Windows.Forms.ComboBox
        Me.pnlHead.SuspendLayout()
        Me.pnl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.cmsDTL.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHead
        '
        Me.pnlHead.BackColor = System.Drawing.Color.Transparent
        Me.pnlHead.Controls.Add(Me.Label30)
        Me.pnlHead.Controls.Add(Me.Label31)
        Me.pnlHead.Controls.Add(Me.GroupBox2)
        Me.pnlHead.Controls.Add(Me.dtpBilDate)
        Me.pnlHead.Controls.Add(Me.Label24)
        Me.pnlHead.Location = New System.Drawing.Point(0, 6)
        Me.pnlHead.Name = "pnlHead"
        Me.pnlHead.Size = New System.Drawing.Size(779, 42)
        Me.pnlHead.TabIndex = 0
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
        Me.dtpBilDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpBilDate.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBilDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBilDate.Location = New System.Drawing.Point(428, 9)
        Me.dtpBilDate.Name = "dtpBilDate"
        Me.dtpBilDate.ShowUpDown = True
        Me.dtpBilDate.Size = New System.Drawing.Size(91, 26)
        Me.dtpBilDate.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(46, 11)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(374, 24)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "PHIẾU THU - NGÂN HÀNG"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnl
        '
        Me.pnl.BackColor = System.Drawing.Color.Transparent
        Me.pnl.Controls.Add(Me.cboBilNo)
        Me.pnl.Controls.Add(Me.Label18)
        Me.pnl.Controls.Add(Me.cboBankID)
        Me.pnl.Controls.Add(Me.rdoBankCash)
        Me.pnl.Controls.Add(Me.txtCUS01ID)
        Me.pnl.Controls.Add(Me.txtCUS02Name)
        Me.pnl.Controls.Add(Me.Label26)
        Me.pnl.Controls.Add(Me.rdoSafe)
        Me.pnl.Controls.Add(Me.rdoTransfer)
        Me.pnl.Controls.Add(Me.rdoVoucher)
        Me.pnl.Controls.Add(Me.rdoCheck)
        Me.pnl.Controls.Add(Me.rdoCash)
        Me.pnl.Controls.Add(Me.txtCUS01Name)
        Me.pnl.Controls.Add(Me.GroupBox1)
        Me.pnl.Controls.Add(Me.txtAmount)
        Me.pnl.Controls.Add(Me.Label8)
        Me.pnl.Controls.Add(Me.txtChequeNo)
        Me.pnl.Controls.Add(Me.Label11)
        Me.pnl.Controls.Add(Me.txtScaleNo)
        Me.pnl.Controls.Add(Me.Label6)
        Me.pnl.Controls.Add(Me.txtAddress)
        Me.pnl.Controls.Add(Me.Label32)
        Me.pnl.Controls.Add(Me.txtDes)
        Me.pnl.Controls.Add(Me.Label7)
        Me.pnl.Controls.Add(Me.dtpChequeDate)
        Me.pnl.Controls.Add(Me.Label5)
        Me.pnl.Controls.Add(Me.txtBilNo)
        Me.pnl.Controls.Add(Me.Label1)
        Me.pnl.Location = New System.Drawing.Point(3, 48)
        Me.pnl.Name = "pnl"
        Me.pnl.Size = New System.Drawing.Size(779, 183)
        Me.pnl.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 14)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "NỢ TK ( F2 )"
        '
        'cboBankID
        '
        Me.cboBankID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBankID.DropDownWidth = 580
        Me.cboBankID.FormattingEnabled = True
        Me.cboBankID.Location = New System.Drawing.Point(85, 31)
        Me.cboBankID.Name = "cboBankID"
        Me.cboBankID.Size = New System.Drawing.Size(341, 22)
        Me.cboBankID.TabIndex = 3
        '
        'rdoBankCash
        '
        Me.rdoBankCash.AutoSize = True
        Me.rdoBankCash.Location = New System.Drawing.Point(466, 37)
        Me.rdoBankCash.Name = "rdoBankCash"
        Me.rdoBankCash.Size = New System.Drawing.Size(174, 18)
        Me.rdoBankCash.TabIndex = 26
        Me.rdoBankCash.Text = "Nhận bằng tiền mặt Việt Nam"
        Me.rdoBankCash.UseVisualStyleBackColor = True
        '
        'txtCUS01ID
        '
        Me.txtCUS01ID.DisplayMember = Nothing
        Me.txtCUS01ID.HeightOfList = 100
        Me.txtCUS01ID.Location = New System.Drawing.Point(85, 76)
        Me.txtCUS01ID.MaxLength = 20
        Me.txtCUS01ID.Name = "txtCUS01ID"
        Me.txtCUS01ID.Size = New System.Drawing.Size(111, 22)
        Me.txtCUS01ID.TabIndex = 6
        Me.txtCUS01ID.ValueMember = String.Empty
        Me.txtCUS01ID.WidthOfList = 0
        '
        'txtCUS02Name
        '
        Me.txtCUS02Name.Location = New System.Drawing.Point(193, 76)
        Me.txtCUS02Name.Name = "txtCUS02Name"
        Me.txtCUS02Name.Size = New System.Drawing.Size(233, 22)
        Me.txtCUS02Name.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(13, 80)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 14)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "Mã khách ( F9 )"
        '
        'rdoSafe
        '
        Me.rdoSafe.AutoSize = True
        Me.rdoSafe.Location = New System.Drawing.Point(466, 90)
        Me.rdoSafe.Name = "rdoSafe"
        Me.rdoSafe.Size = New System.Drawing.Size(210, 18)
        Me.rdoSafe.TabIndex = 19
        Me.rdoSafe.Text = "Chuyển Tiền Mặt vào Két bằng Ngoại Tệ"
        Me.rdoSafe.UseVisualStyleBackColor = True
        Me.rdoSafe.Visible = False
        '
        'rdoTransfer
        '
        Me.rdoTransfer.AutoSize = True
        Me.rdoTransfer.Location = New System.Drawing.Point(616, 63)
        Me.rdoTransfer.Name = "rdoTransfer"
        Me.rdoTransfer.Size = New System.Drawing.Size(130, 18)
        Me.rdoTransfer.TabIndex = 18
        Me.rdoTransfer.Text = "Khách Phải Chuyển K"
        Me.rdoTransfer.UseVisualStyleBackColor = True
        '
        'rdoVoucher
        '
        Me.rdoVoucher.AutoSize = True
        Me.rdoVoucher.Location = New System.Drawing.Point(615, 9)
        Me.rdoVoucher.Name = "rdoVoucher"
        Me.rdoVoucher.Size = New System.Drawing.Size(125, 18)
        Me.rdoVoucher.TabIndex = 16
        Me.rdoVoucher.Text = "Nhận bằng tiền gửi"
        Me.rdoVoucher.UseVisualStyleBackColor = True
        '
        'rdoCheck
        '
        Me.rdoCheck.AutoSize = True
        Me.rdoCheck.Location = New System.Drawing.Point(466, 66)
        Me.rdoCheck.Name = "rdoCheck"
        Me.rdoCheck.Size = New System.Drawing.Size(104, 18)
        Me.rdoCheck.TabIndex = 16
        Me.rdoCheck.Text = "Séc ngân hàng"
        Me.rdoCheck.UseVisualStyleBackColor = True
        '
        'rdoCash
        '
        Me.rdoCash.AutoSize = True
        Me.rdoCash.Checked = True
        Me.rdoCash.Location = New System.Drawing.Point(466, 9)
        Me.rdoCash.Name = "rdoCash"
        Me.rdoCash.Size = New System.Drawing.Size(114, 18)
        Me.rdoCash.TabIndex = 15
        Me.rdoCash.TabStop = True
        Me.rdoCash.Text = "Tiền mặt Ngoại tệ"
        Me.rdoCash.UseVisualStyleBackColor = True
        '
        'txtCUS01Name
        '
        Me.txtCUS01Name.DisplayMember = Nothing
        Me.txtCUS01Name.HeightOfList = 100
        Me.txtCUS01Name.Location = New System.Drawing.Point(85, 54)
        Me.txtCUS01Name.MaxLength = 20
        Me.txtCUS01Name.Name = "txtCUS01Name"
        Me.txtCUS01Name.Size = New System.Drawing.Size(111, 22)
        Me.txtCUS01Name.TabIndex = 4
        Me.txtCUS01Name.ValueMember = String.Empty
        Me.txtCUS01Name.WidthOfList = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Location = New System.Drawing.Point(208, 139)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(382, 38)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(303, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 24)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Lưu"
        Me.btnSave.UseVisualStyleBackColor = True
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
        Me.btnClose.Location = New System.Drawing.Point(3, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Tag = "Close"
        Me.btnClose.Text = "Đóng"
        Me.btnClose.UseVisualStyleBackColor = True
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
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 14)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Số tiền"
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Location = New System.Drawing.Point(277, 119)
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(149, 22)
        Me.txtChequeNo.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(212, 123)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 14)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Số seri tờ"
        '
        'txtScaleNo
        '
        Me.txtScaleNo.Location = New System.Drawing.Point(85, 98)
        Me.txtScaleNo.Name = "txtScaleNo"
        Me.txtScaleNo.Size = New System.Drawing.Size(341, 22)
        Me.txtScaleNo.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 14)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Sản phẩm"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(683, 123)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(88, 22)
        Me.txtAddress.TabIndex = 5
        Me.txtAddress.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(612, 94)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(42, 14)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "Địa chỉ"
        Me.Label32.Visible = False
        '
        'txtDes
        '
        Me.txtDes.Location = New System.Drawing.Point(193, 54)
        Me.txtDes.Name = "txtDes"
        Me.txtDes.Size = New System.Drawing.Size(233, 22)
        Me.txtDes.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 14)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Diễn giải"
        '
        'dtpChequeDate
        '
        Me.dtpChequeDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpChequeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpChequeDate.Location = New System.Drawing.Point(325, 9)
        Me.dtpChequeDate.Name = "dtpChequeDate"
        Me.dtpChequeDate.Size = New System.Drawing.Size(101, 22)
        Me.dtpChequeDate.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(274, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 14)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Ngày"
        '
        'txtBilNo
        '
        Me.txtBilNo.Location = New System.Drawing.Point(85, 9)
        Me.txtBilNo.Name = "txtBilNo"
        Me.txtBilNo.Size = New System.Drawing.Size(111, 22)
        Me.txtBilNo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Số bill"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.Location = New System.Drawing.Point(12, 239)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(134, 14)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Label23"
        '
        'lvw
        '
        Me.lvw.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chSN, Me.chBilNo, Me.chBilDate, Me.chCode, Me.chCus01Name, Me.chAmount})
        Me.lvw.FullRowSelect = True
        Me.lvw.GridLines = True
        Me.lvw.Location = New System.Drawing.Point(12, 256)
        Me.lvw.MultiSelect = False
        Me.lvw.Name = "lvw"
        Me.lvw.Size = New System.Drawing.Size(758, 318)
        Me.lvw.TabIndex = 0
        Me.lvw.UseCompatibleStateImageBehavior = False
        Me.lvw.View = System.Windows.Forms.View.Details
        '
        'chSN
        '
        Me.chSN.Text = "SN"
        Me.chSN.Width = 0
        '
        'chBilNo
        '
        Me.chBilNo.Text = "Số bill"
        Me.chBilNo.Width = 120
        '
        'chBilDate
        '
        Me.chBilDate.Text = "Ngày"
        Me.chBilDate.Width = 100
        '
        'chCode
        '
        Me.chCode.Text = "Diễn giải"
        Me.chCode.Width = 200
        '
        'chCus01Name
        '
        Me.chCus01Name.Text = "Sản phẩm"
        Me.chCus01Name.Width = 180
        '
        'chAmount
        '
        Me.chAmount.Text = "Số tiền"
        Me.chAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chAmount.Width = 120
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label19.Location = New System.Drawing.Point(151, 239)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 14)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "-"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(782, 6)
        Me.Label20.TabIndex = 17
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label21.Location = New System.Drawing.Point(0, 581)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(782, 4)
        Me.Label21.TabIndex = 18
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label27.Location = New System.Drawing.Point(0, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(4, 575)
        Me.Label27.TabIndex = 19
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.SteelBlue
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label28.Location = New System.Drawing.Point(778, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(4, 575)
        Me.Label28.TabIndex = 20
        '
        'cmsDTL
        '
        Me.cmsDTL.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.cmsDTL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmlNew, Me.tsmlFind, Me.tsmlFirst, Me.tsmlPrev, Me.tsmlNext, Me.tsmlLast, Me.tsmClose, Me.tsmlPrint, Me.tsmlDelete, Me.tsmlEDIT, Me.tsmlAdd, Me.tsmlAll, Me.tsmlTRANSAC, Me.tsmlMONEY, Me.tsmlADV})
        Me.cmsDTL.Name = "cmsDTL"
        Me.cmsDTL.Size = New System.Drawing.Size(190, 334)
        '
        'tsmlNew
        '
        Me.tsmlNew.Name = "tsmlNew"
        Me.tsmlNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmlNew.Size = New System.Drawing.Size(189, 22)
        Me.tsmlNew.Text = "Phiếu thu - Ngân hàng"
        '
        'tsmlFind
        '
        Me.tsmlFind.Name = "tsmlFind"
        Me.tsmlFind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.tsmlFind.Size = New System.Drawing.Size(189, 22)
        Me.tsmlFind.Text = "Phiếu thu - Tiền mặt"
        '
        'tsmlFirst
        '
        Me.tsmlFirst.Name = "tsmlFirst"
        Me.tsmlFirst.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.tsmlFirst.Size = New System.Drawing.Size(189, 22)
        Me.tsmlFirst.Text = "Đầu"
        '
        'tsmlPrev
        '
        Me.tsmlPrev.Name = "tsmlPrev"
        Me.tsmlPrev.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmlPrev.Size = New System.Drawing.Size(189, 22)
        Me.tsmlPrev.Text = "Trước"
        '
        'tsmlNext
        '
        Me.tsmlNext.Name = "tsmlNext"
        Me.tsmlNext.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.tsmlNext.Size = New System.Drawing.Size(189, 22)
        Me.tsmlNext.Text = "Sau"
        '
        'tsmlLast
        '
        Me.tsmlLast.Name = "tsmlLast"
        Me.tsmlLast.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.tsmlLast.Size = New System.Drawing.Size(189, 22)
        Me.tsmlLast.Text = "Cuối"
        '
        'tsmClose
        '
        Me.tsmClose.Name = "tsmClose"
        Me.tsmClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsmClose.Size = New System.Drawing.Size(189, 22)
        Me.tsmClose.Text = "Đóng"
        '
        'tsmlPrint
        '
        Me.tsmlPrint.Name = "tsmlPrint"
        Me.tsmlPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmlPrint.Size = New System.Drawing.Size(189, 22)
        Me.tsmlPrint.Text = "Đưa vào Tạm chi"
        '
        'tsmlDelete
        '
        Me.tsmlDelete.Name = "tsmlDelete"
        Me.tsmlDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmlDelete.Size = New System.Drawing.Size(189, 22)
        Me.tsmlDelete.Text = "Thêm"
        '
        'tsmlEDIT
        '
        Me.tsmlEDIT.Name = "tsmlEDIT"
        Me.tsmlEDIT.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmlEDIT.Size = New System.Drawing.Size(189, 22)
        Me.tsmlEDIT.Text = "Đưa vào Quỹ tiền"
        '
        'tsmlAdd
        '
        Me.tsmlAdd.Name = "tsmlAdd"
        Me.tsmlAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.tsmlAdd.Size = New System.Drawing.Size(189, 22)
        Me.tsmlAdd.Text = "Đưa vào Ngân hàng"
        '
        'tsmlAll
        '
        Me.tsmlAll.Name = "tsmlAll"
        Me.tsmlAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.tsmlAll.Size = New System.Drawing.Size(189, 22)
        Me.tsmlAll.Text = "Đang chuyển"
        '
        'tsmlTRANSAC
        '
        Me.tsmlTRANSAC.Name = "tsmlTRANSAC"
        Me.tsmlTRANSAC.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.tsmlTRANSAC.Size = New System.Drawing.Size(189, 22)
        Me.tsmlTRANSAC.Text = "Đưa vào tạm thu"
        '
        'tsmlMONEY
        '
        Me.tsmlMONEY.Name = "tsmlMONEY"
        Me.tsmlMONEY.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.tsmlMONEY.Size = New System.Drawing.Size(189, 22)
        Me.tsmlMONEY.Text = "Phiếu chi"
        '
        'tsmlADV
        '
        Me.tsmlADV.Name = "tsmlADV"
        Me.tsmlADV.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.tsmlADV.Size = New System.Drawing.Size(189, 22)
        Me.tsmlADV.Text = "Tạm ứng"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label29.Location = New System.Drawing.Point(522, 239)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 14)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "Nhân viên :"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(603, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(134, 14)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "XXX"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboEmpName
        '
        Me.cboEmpName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpName.FormattingEnabled = True
        Me.cboEmpName.Location = New System.Drawing.Point(211, 233)
        Me.cboEmpName.Name = "cboEmpName"
        Me.cboEmpName.Size = New System.Drawing.Size(206, 22)
        Me.cboEmpName.TabIndex = 45
        '
        'cboBilNo
        '
        Me.cboBilNo.DropDownHeight = 150
        Me.cboBilNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBilNo.DropDownWidth = 145
        Me.cboBilNo.FormattingEnabled = True
        Me.cboBilNo.IntegralHeight = False
        Me.cboBilNo.Location = New System.Drawing.Point(466, 98)
        Me.cboBilNo.Name = "cboBilNo"
        Me.cboBilNo.Size = New System.Drawing.Size(301, 22)
        Me.cboBilNo.TabIndex = 40
        '
        'frmReceiptBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(782, 585)
        Me.ContextMenuStrip = Me.cmsDTL
        Me.Controls.Add(Me.cboEmpName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lvw)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.pnl)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.pnlHead)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmReceiptBank"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReceiptBank"
        Me.pnlHead.ResumeLayout(False)
        Me.pnlHead.PerformLayout()
        Me.pnl.ResumeLayout(False)
        Me.pnl.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.cmsDTL.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
