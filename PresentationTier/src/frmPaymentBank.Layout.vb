Partial Class frmPaymentBank
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        ' The constructors call this; it creates every control the form shows.
        Me.components = New System.ComponentModel.Container
        Me.panTitle = New System.Windows.Forms.Panel
        Me.lblStoreName_value = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblStore = New System.Windows.Forms.Label
        Me.dtpThang = New System.Windows.Forms.DateTimePicker
        Me.lblPaymentBank = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.radOther = New System.Windows.Forms.RadioButton
        Me.txtBankID = New UserCtr.ListTextBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.lblBank = New System.Windows.Forms.Label
        Me.radBankToCash = New System.Windows.Forms.RadioButton
        Me.radEmployee = New System.Windows.Forms.RadioButton
        Me.radCustomer = New System.Windows.Forms.RadioButton
        Me.cboExpense = New System.Windows.Forms.ComboBox
        Me.lblExpenseItem = New System.Windows.Forms.Label
        Me.radExpense = New System.Windows.Forms.RadioButton
        Me.radVendor = New System.Windows.Forms.RadioButton
        Me.txtObjectID = New UserCtr.ListTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnApportion = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtAmount = New UserCtr.NumBerTextBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtDoccument = New System.Windows.Forms.TextBox
        Me.lblDoccument = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtObjectAddress = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtObjectName = New System.Windows.Forms.TextBox
        Me.lblFullName = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.lblNumber = New System.Windows.Forms.Label
        Me.lblList = New System.Windows.Forms.Label
        Me.lsv = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colNumber = New System.Windows.Forms.ColumnHeader
        Me.colDate = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.colAmount = New System.Windows.Forms.ColumnHeader
        Me.colApportionStatus = New System.Windows.Forms.ColumnHeader
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        ' Passing the components container registers the strip with it, so the strip is disposed
        ' along with the container. Controls placed in a Controls collection are disposed through
        ' their parent instead.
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
        Me.lblSum = New System.Windows.Forms.Label
        Me.lblSum_value = New System.Windows.Forms.Label
        Me.cboStore = New System.Windows.Forms.ComboBox
        Me.radContractor = New System.Windows.Forms.RadioButton
        ' Layout is suspended on every container before any property is set, so docking and
        ' positioning run once at the end rather than after each assignment. Each SuspendLayout
        ' here has a matching ResumeLayout below, and removing one of a pair leaves that
        ' container's layout suspended or repeated.
        Me.panTitle.SuspendLayout()
        Me.panDetail.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        'pn
        Me.panTitle.BackColor = System.Drawing.Color.Transparent
        ' Controls.Add order sets z-order, and the first control added is drawn on top.
        ' Overlapping controls in this panel depend on this order.
        Me.panTitle.Controls.Add(Me.lblStoreName_value)
        Me.panTitle.Controls.Add(Me.GroupBox2)
        Me.panTitle.Controls.Add(Me.lblStore)
        Me.panTitle.Controls.Add(Me.dtpThang)
        Me.panTitle.Controls.Add(Me.lblPaymentBank)
        ' The panel starts at y=6, directly under the 6-pixel top strip Label21. Its height is 42,
        ' so pnCustomer starts at 6 + 42 = 48.
        Me.panTitle.Location = New System.Drawing.Point(0, 6)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(779, 42)
        Me.panTitle.TabIndex = 0
        'Label7
        Me.lblStoreName_value.AutoSize = True
        Me.lblStoreName_value.BackColor = System.Drawing.Color.Transparent
        Me.lblStoreName_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' FromArgb with three arguments takes red, green and blue and makes the colour fully
        ' opaque.
        Me.lblStoreName_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStoreName_value.Location = New System.Drawing.Point(605, 19)
        Me.lblStoreName_value.Name = "lblStoreName_value"
        Me.lblStoreName_value.Size = New System.Drawing.Size(11, 14)
        Me.lblStoreName_value.TabIndex = 62
        Me.lblStoreName_value.Text = ":"
        'GroupBox4
        Me.GroupBox2.Location = New System.Drawing.Point(0, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(784, 2)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        'lblPrintDate
        Me.lblStore.AutoSize = True
        Me.lblStore.BackColor = System.Drawing.Color.Transparent
        Me.lblStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblStore.Location = New System.Drawing.Point(527, 19)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(71, 14)
        Me.lblStore.TabIndex = 61
        Me.lblStore.Text = "Ngày lập :"
        'dtpDate
        Me.dtpThang.CustomFormat = "dd/MM/yyyy"
        Me.dtpThang.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpThang.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpThang.Location = New System.Drawing.Point(428, 13)
        Me.dtpThang.Name = "dtpThang"
        ' ShowUpDown replaces the drop-down calendar with spin buttons, so the date is changed one
        ' part at a time.
        Me.dtpThang.ShowUpDown = True
        Me.dtpThang.Size = New System.Drawing.Size(90, 26)
        Me.dtpThang.TabIndex = 0
        'Label4
        Me.lblPaymentBank.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaymentBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblPaymentBank.Location = New System.Drawing.Point(48, 11)
        Me.lblPaymentBank.Name = "lblPaymentBank"
        Me.lblPaymentBank.Size = New System.Drawing.Size(373, 24)
        Me.lblPaymentBank.TabIndex = 0
        Me.lblPaymentBank.Text = "Phiếu thu tiền kí gửi"
        Me.lblPaymentBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'pnCustomer
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        ' Every RadioButton in this panel shares the same parent, so they form a single group and
        ' checking any one clears all the others. That group includes the currency choices, the
        ' three VAT options, rdoDiscountPP and radDomestic. Moving a radio button into its own
        ' container is the only way to make it independent.
        Me.panDetail.Controls.Add(Me.radContractor)
        Me.panDetail.Controls.Add(Me.radOther)
        Me.panDetail.Controls.Add(Me.txtBankID)
        Me.panDetail.Controls.Add(Me.txtBankName)
        Me.panDetail.Controls.Add(Me.lblBank)
        Me.panDetail.Controls.Add(Me.radBankToCash)
        Me.panDetail.Controls.Add(Me.radEmployee)
        Me.panDetail.Controls.Add(Me.radCustomer)
        Me.panDetail.Controls.Add(Me.cboExpense)
        Me.panDetail.Controls.Add(Me.lblExpenseItem)
        Me.panDetail.Controls.Add(Me.radExpense)
        Me.panDetail.Controls.Add(Me.radVendor)
        Me.panDetail.Controls.Add(Me.txtObjectID)
        Me.panDetail.Controls.Add(Me.GroupBox1)
        Me.panDetail.Controls.Add(Me.txtAmount)
        Me.panDetail.Controls.Add(Me.lblAmount)
        Me.panDetail.Controls.Add(Me.txtDoccument)
        Me.panDetail.Controls.Add(Me.lblDoccument)
        Me.panDetail.Controls.Add(Me.txtDescription)
        Me.panDetail.Controls.Add(Me.lblDescription)
        Me.panDetail.Controls.Add(Me.txtObjectAddress)
        Me.panDetail.Controls.Add(Me.lblAddress)
        Me.panDetail.Controls.Add(Me.txtObjectName)
        Me.panDetail.Controls.Add(Me.lblFullName)
        Me.panDetail.Controls.Add(Me.dtpDate)
        Me.panDetail.Controls.Add(Me.lblDate)
        Me.panDetail.Controls.Add(Me.txtNumber)
        Me.panDetail.Controls.Add(Me.lblNumber)
        ' The panel spans y=48 to 48 + 159 = 207. The "Chi tiết" caption sits at y=210 and the
        ' list at y=227, so growing this panel pushes it over them.
        Me.panDetail.Location = New System.Drawing.Point(3, 48)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(779, 159)
        Me.panDetail.TabIndex = 1
        'rdoDiscountPP
        Me.radOther.AutoSize = True
        Me.radOther.Location = New System.Drawing.Point(479, 50)
        Me.radOther.Name = "radOther"
        Me.radOther.Size = New System.Drawing.Size(195, 18)
        Me.radOther.TabIndex = 25
        Me.radOther.Text = "Thu tiền đặt mua sản phẩm"
        Me.radOther.UseVisualStyleBackColor = True
        'txtName_KH
        Me.txtBankID.DisplayMember = Nothing
        Me.txtBankID.HeightOfList = 100
        Me.txtBankID.Location = New System.Drawing.Point(88, 51)
        Me.txtBankID.MaxLength = 20
        Me.txtBankID.Name = "txtBankID"
        Me.txtBankID.Size = New System.Drawing.Size(113, 22)
        Me.txtBankID.TabIndex = 8
        Me.txtBankID.ValueMember = ""
        Me.txtBankID.WidthOfList = 0
        'txtAddress_KH
        Me.txtBankName.Location = New System.Drawing.Point(200, 51)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(238, 22)
        Me.txtBankName.TabIndex = 9
        'lblAddress_KH
        Me.lblBank.AutoSize = True
        Me.lblBank.Location = New System.Drawing.Point(16, 55)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(66, 14)
        Me.lblBank.TabIndex = 24
        Me.lblBank.Text = "Người nộp"
        'rdoVAT_0
        Me.radBankToCash.AutoSize = True
        Me.radBankToCash.Location = New System.Drawing.Point(697, 50)
        Me.radBankToCash.Name = "radBankToCash"
        Me.radBankToCash.Size = New System.Drawing.Size(70, 18)
        Me.radBankToCash.TabIndex = 21
        Me.radBankToCash.Text = "VAT - 0%"
        Me.radBankToCash.UseVisualStyleBackColor = True
        ' rdoVAT_0 is hidden but still belongs to the panel's radio group. If code checks it,
        ' every visible radio button in the panel shows unchecked.
        Me.radBankToCash.Visible = False
        'rdoVAT_5
        Me.radEmployee.AutoSize = True
        Me.radEmployee.Location = New System.Drawing.Point(626, 26)
        Me.radEmployee.Name = "radEmployee"
        Me.radEmployee.Size = New System.Drawing.Size(98, 18)
        Me.radEmployee.TabIndex = 20
        Me.radEmployee.Text = "VAT - 5% - 07"
        Me.radEmployee.UseVisualStyleBackColor = True
        'rdoVAT_10
        Me.radCustomer.AutoSize = True
        Me.radCustomer.Location = New System.Drawing.Point(479, 26)
        Me.radCustomer.Name = "radCustomer"
        Me.radCustomer.Size = New System.Drawing.Size(108, 18)
        Me.radCustomer.TabIndex = 19
        Me.radCustomer.Text = "VAT - 10% - 01"
        Me.radCustomer.UseVisualStyleBackColor = True
        'cboCurrency
        Me.cboExpense.DropDownHeight = 150
        ' DropDownList allows only items that are already in the list, with no free typing.
        ' SelectedIndex stays -1 until an item is chosen or set.
        Me.cboExpense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExpense.DropDownWidth = 145
        Me.cboExpense.FormattingEnabled = True
        ' IntegralHeight is False so the drop-down keeps exactly DropDownHeight (150 pixels)
        ' instead of shrinking to a whole number of rows.
        Me.cboExpense.IntegralHeight = False
        Me.cboExpense.Location = New System.Drawing.Point(496, 94)
        Me.cboExpense.Name = "cboExpense"
        Me.cboExpense.Size = New System.Drawing.Size(271, 22)
        Me.cboExpense.TabIndex = 11
        'Label11
        Me.lblExpenseItem.Location = New System.Drawing.Point(443, 97)
        Me.lblExpenseItem.Name = "lblExpenseItem"
        Me.lblExpenseItem.Size = New System.Drawing.Size(50, 14)
        Me.lblExpenseItem.TabIndex = 18
        Me.lblExpenseItem.Text = "Ngoại tệ"
        Me.lblExpenseItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'rdoNggvu
        Me.radExpense.AutoSize = True
        Me.radExpense.Location = New System.Drawing.Point(626, 4)
        Me.radExpense.Name = "radExpense"
        Me.radExpense.Size = New System.Drawing.Size(84, 18)
        Me.radExpense.TabIndex = 4
        Me.radExpense.Text = "Ngầm định"
        Me.radExpense.UseVisualStyleBackColor = True
        'rdoNgoaite
        Me.radVendor.AutoSize = True
        ' This is the only radio button checked at design time, which makes it the default for the
        ' whole panel group. A checked radio button holds the group's tab stop, so Tab enters the
        ' group here and the arrow keys move within it.
        Me.radVendor.Checked = True
        Me.radVendor.Location = New System.Drawing.Point(479, 4)
        Me.radVendor.Name = "radVendor"
        Me.radVendor.Size = New System.Drawing.Size(86, 18)
        Me.radVendor.TabIndex = 3
        Me.radVendor.TabStop = True
        Me.radVendor.Text = "Ngoại tệ"
        Me.radVendor.UseVisualStyleBackColor = True
        'txtCus_Code
        Me.txtObjectID.DisplayMember = Nothing
        Me.txtObjectID.HeightOfList = 100
        Me.txtObjectID.Location = New System.Drawing.Point(88, 30)
        Me.txtObjectID.MaxLength = 20
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.Size = New System.Drawing.Size(113, 22)
        Me.txtObjectID.TabIndex = 5
        Me.txtObjectID.ValueMember = ""
        Me.txtObjectID.WidthOfList = 0
        'gbAction
        Me.GroupBox1.Controls.Add(Me.btnApportion)
        Me.GroupBox1.Controls.Add(Me.btnExit)
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        ' Positions inside gbAction are relative to the group box, and its own position is
        ' relative to pnCustomer. 116 + 38 = 154 keeps it inside the panel's 159-pixel height.
        Me.GroupBox1.Location = New System.Drawing.Point(193, 116)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(456, 38)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        'cmdAttachChequeFile
        Me.btnApportion.Location = New System.Drawing.Point(303, 10)
        Me.btnApportion.Name = "btnApportion"
        Me.btnApportion.Size = New System.Drawing.Size(75, 24)
        Me.btnApportion.TabIndex = 26
        Me.btnApportion.Text = "N-Ảnh Seq"
        Me.btnApportion.UseVisualStyleBackColor = True
        'cmdBack
        Me.btnExit.Location = New System.Drawing.Point(378, 10)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 24)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "Ghi qua"
        Me.btnExit.UseVisualStyleBackColor = True
        'cmdSave
        Me.btnPrint.Location = New System.Drawing.Point(228, 10)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 3
        ' Only cmdSave, cmdEdit, cmdAddNe and cmdAddVofo carry this Tag value. cmdBack and
        ' cmdAttachChequeFile have no Tag.
        Me.btnPrint.Tag = "61"
        Me.btnPrint.Text = "Ghi lại"
        Me.btnPrint.UseVisualStyleBackColor = True
        'cmdEdit
        Me.btnEdit.Location = New System.Drawing.Point(153, 10)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Tag = "61"
        Me.btnEdit.Text = "Sửa [F2]"
        Me.btnEdit.UseVisualStyleBackColor = True
        'cmdAddNe
        Me.btnDelete.Location = New System.Drawing.Point(78, 10)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Tag = "61"
        Me.btnDelete.Text = "Thêm ne [F8]"
        Me.btnDelete.UseVisualStyleBackColor = True
        'cmdAddVofo
        Me.btnAdd.Location = New System.Drawing.Point(3, 10)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Tag = "61"
        Me.btnAdd.Text = "Thêm vô"
        Me.btnAdd.UseVisualStyleBackColor = True
        'txtBank_Balance
        Me.txtAmount.Location = New System.Drawing.Point(88, 94)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(113, 22)
        Me.txtAmount.TabIndex = 12
        ' Amounts are right-aligned so their digits line up with the right-aligned amount column
        ' in the list.
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label1
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(16, 98)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(46, 14)
        Me.lblAmount.TabIndex = 12
        Me.lblAmount.Text = "Số tiền"
        'txtBank_Name
        Me.txtDoccument.Location = New System.Drawing.Point(275, 94)
        Me.txtDoccument.Name = "txtDoccument"
        Me.txtDoccument.Size = New System.Drawing.Size(163, 22)
        Me.txtDoccument.TabIndex = 13
        'lblBank_Name
        Me.lblDoccument.AutoSize = True
        Me.lblDoccument.Location = New System.Drawing.Point(210, 99)
        Me.lblDoccument.Name = "lblDoccument"
        Me.lblDoccument.Size = New System.Drawing.Size(61, 14)
        Me.lblDoccument.TabIndex = 10
        Me.lblDoccument.Text = "Bằng chữ"
        'txtBank_Account
        Me.txtDescription.Location = New System.Drawing.Point(88, 73)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(350, 22)
        Me.txtDescription.TabIndex = 10
        'lblBank_Account
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(16, 77)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(56, 14)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "Diễn giải"
        'txtVat_Code
        Me.txtObjectAddress.Location = New System.Drawing.Point(727, 127)
        Me.txtObjectAddress.Name = "txtObjectAddress"
        Me.txtObjectAddress.Size = New System.Drawing.Size(30, 22)
        Me.txtObjectAddress.TabIndex = 7
        ' Hidden controls are skipped by Tab, so TabIndex 7 is passed over while txtVat_Code and
        ' Label33 stay invisible. Tab moves from txtVAT_Account (6) to txtName_KH (8).
        Me.txtObjectAddress.Visible = False
        'Label33
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(664, 130)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(42, 14)
        Me.lblAddress.TabIndex = 6
        Me.lblAddress.Text = "Mã VAT"
        Me.lblAddress.Visible = False
        'txtVAT_Account
        Me.txtObjectName.Location = New System.Drawing.Point(200, 30)
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(238, 22)
        Me.txtObjectName.TabIndex = 6
        'lblVAT_Account
        Me.lblFullName.AutoSize = True
        Me.lblFullName.Location = New System.Drawing.Point(16, 34)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Size = New System.Drawing.Size(45, 14)
        Me.lblFullName.TabIndex = 4
        Me.lblFullName.Text = "Tên KH"
        'dtpEndDate
        Me.dtpDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(337, 9)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(101, 22)
        Me.dtpDate.TabIndex = 2
        'Label3
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(286, 14)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(34, 14)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Text = "Ngày"
        'cboBank_Code
        Me.txtNumber.Location = New System.Drawing.Point(88, 9)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(113, 22)
        Me.txtNumber.TabIndex = 1
        'Label10
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(16, 13)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(55, 14)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "Số phiếu"
        'GroupBox1
        Me.lblList.AutoSize = True
        Me.lblList.BackColor = System.Drawing.Color.Transparent
        Me.lblList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblList.Location = New System.Drawing.Point(12, 210)
        Me.lblList.Name = "lblList"
        Me.lblList.Size = New System.Drawing.Size(129, 14)
        Me.lblList.TabIndex = 15
        Me.lblList.Text = "Chi tiết"
        'lvDetail
        Me.lsv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colNumber, Me.colDate, Me.colName, Me.colDescription, Me.colAmount, Me.colApportionStatus})
        Me.lsv.FullRowSelect = True
        Me.lsv.GridLines = True
        Me.lsv.Location = New System.Drawing.Point(12, 227)
        ' With MultiSelect False, SelectedItems holds zero or one row. FullRowSelect lets a click
        ' on any cell select that row.
        Me.lsv.MultiSelect = False
        Me.lsv.Name = "lsv"
        Me.lsv.Size = New System.Drawing.Size(758, 284)
        Me.lsv.TabIndex = 0
        Me.lsv.UseCompatibleStateImageBehavior = False
        Me.lsv.View = System.Windows.Forms.View.Details
        'Col_GD_BankID
        Me.colID.Text = ""
        Me.colID.Width = 0
        'Col_GD_No
        Me.colNumber.Text = "Số phiếu"
        Me.colNumber.Width = 110
        'ColInvoice_Date
        Me.colDate.Text = "Ngày"
        Me.colDate.Width = 80
        'ColRecord_Date
        Me.colName.Text = "Tên KH"
        Me.colName.Width = 190
        'Col_Customer_Code
        Me.colDescription.Text = "Diễn giải"
        Me.colDescription.Width = 150
        'Col_Bank_Balance
        Me.colAmount.Text = "Số tiền"
        ' Right alignment works here because this is not the first column, which a ListView always
        ' left-aligns.
        Me.colAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAmount.Width = 110
        'ColVat_Code
        Me.colApportionStatus.Text = "N-Ảnh Seq"
        Me.colApportionStatus.Width = 90
        'Label20
        Me.lblCount.AutoSize = True
        Me.lblCount.BackColor = System.Drawing.Color.Transparent
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCount.Location = New System.Drawing.Point(147, 210)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(11, 14)
        Me.lblCount.TabIndex = 16
        Me.lblCount.Text = ":"
        'Label21
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        ' The four SteelBlue labels frame the form. Docking runs in reverse order of Controls.Add,
        ' and Label21 is added last, so Top and Bottom take the full 782-pixel width and Left and
        ' Right fit between them (513 = 523 - 6 - 4 pixels tall). Changing the add order changes
        ' which strips own the corners. The Location values of docked controls are recalculated by
        ' docking.
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(782, 6)
        Me.Label9.TabIndex = 17
        'Label22
        Me.Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label10.Location = New System.Drawing.Point(0, 519)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(782, 4)
        Me.Label10.TabIndex = 18
        'Label23
        Me.Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label11.Location = New System.Drawing.Point(0, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(4, 513)
        Me.Label11.TabIndex = 19
        'Label24
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label12.Location = New System.Drawing.Point(778, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(4, 513)
        Me.Label12.TabIndex = 20
        'ContextMenuStrip1
        Me.cMenuShortKey.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ' This array sets the menu's display order. Each ShortcutKeys value must be unique across
        ' the items, or more than one item answers the same keys.
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(191, 334)
        'mnuNew
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        ' The key flags are combined with Or and converted back to Keys, because Or on two enum
        ' values yields their underlying number.
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Add.Text = "Create New"
        'mnuDiscount
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Edit.Text = "Create Minute"
        'mnuAdd
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Delete.Text = "Add New"
        'mnuEdit
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Copy.Text = "Edit"
        'mnuUpdate
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Pre.Text = "Update"
        'mnuDelete
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Next.Text = "Delete Line"
        'mnuAttachCheque
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Search.Text = "Attach Cheque"
        'mnuSeeAttachedCheque
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_App.Text = "View Attach Files"
        'Label20_1
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        ' Label20_1 is a menu item, not a label, and Ctrl+P triggers it.
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Print.Text = "Ghi lại"
        'mnuFind
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Save.Text = "Find"
        'mnuPrint
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Cancel.Text = "Print"
        'mnuSaveAndNew
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Exit.Text = "Save & New"
        'mnuUndo
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_OK.Text = "Undo Truong"
        'mnuReload
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_AddDetail.Text = "Reload"
        'mnuSendMail
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Send Mail"
        'Label19
        Me.lblSum.BackColor = System.Drawing.Color.Transparent
        Me.lblSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSum.Location = New System.Drawing.Point(633, 210)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(134, 14)
        Me.lblSum.TabIndex = 24
        Me.lblSum.Text = "Số dư TK tiền gửi VNĐ :"
        Me.lblSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblBalance_USD
        Me.lblSum_value.AutoSize = True
        Me.lblSum_value.BackColor = System.Drawing.Color.Transparent
        Me.lblSum_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSum_value.Location = New System.Drawing.Point(552, 210)
        Me.lblSum_value.Name = "lblSum_value"
        Me.lblSum_value.Size = New System.Drawing.Size(72, 14)
        Me.lblSum_value.TabIndex = 23
        Me.lblSum_value.Text = "Số dư USD :"
        'cboBank_Item
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(199, 204)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(203, 22)
        Me.cboStore.TabIndex = 45
        'radDomestic
        Me.radContractor.AutoSize = True
        Me.radContractor.Location = New System.Drawing.Point(479, 72)
        Me.radContractor.Name = "radContractor"
        Me.radContractor.Size = New System.Drawing.Size(94, 18)
        Me.radContractor.TabIndex = 82
        Me.radContractor.Text = "Nội địa thường"
        Me.radContractor.UseVisualStyleBackColor = True
        'frmPaymentBank
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        ' 782×523 matches the border strips: Label22 starts at y=519 and is 4 high (519 + 4 =
        ' 523), and Label24 starts at x=778 and is 4 wide.
        Me.ClientSize = New System.Drawing.Size(782, 523)
        ' Assigning the strip to the form makes it open on right-click over any child control that
        ' has no menu of its own. It also makes the form check the items' shortcut keys without
        ' opening the menu.
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.cboStore)
        Me.Controls.Add(Me.lblSum)
        Me.Controls.Add(Me.lblSum_value)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lsv)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.lblList)
        Me.Controls.Add(Me.panTitle)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' FixedDialog together with MaximizeBox False stops resizing. No control is anchored, so
        ' the fixed coordinates above hold only because the client size never changes.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmPaymentCus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPaymentCus"
        ' The inner containers resume before the form does, so the final PerformLayout on the form
        ' places pn, pnCustomer and the docked strips using their completed child layouts.
        Me.panTitle.ResumeLayout(False)
        Me.panTitle.PerformLayout()
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
