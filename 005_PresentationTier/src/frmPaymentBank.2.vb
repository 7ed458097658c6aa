Partial Class frmPaymentBank
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub hid() Handles MyBase.Load
        ' This runs from the form's Load event and creates every control the form shows. Any
        ' change to a position, size or tab order below takes effect on the next load only.
        Me.components = New System.ComponentModel.Container
        Me.pn = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblPrintDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnCustomer = New System.Windows.Forms.Panel
        Me.rdoDiscountPP = New System.Windows.Forms.RadioButton
        Me.txtName_KH = New UserCtr.ListTextBox
        Me.txtAddress_KH = New System.Windows.Forms.TextBox
        Me.lblAddress_KH = New System.Windows.Forms.Label
        Me.rdoVAT_0 = New System.Windows.Forms.RadioButton
        Me.rdoVAT_5 = New System.Windows.Forms.RadioButton
        Me.rdoVAT_10 = New System.Windows.Forms.RadioButton
        Me.cboCurrency = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.rdoNggvu = New System.Windows.Forms.RadioButton
        Me.rdoNgoaite = New System.Windows.Forms.RadioButton
        Me.txtCus_Code = New UserCtr.ListTextBox
        Me.gbAction = New System.Windows.Forms.GroupBox
        Me.cmdAttachChequeFile = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdAddNe = New System.Windows.Forms.Button
        Me.cmdAddVofo = New System.Windows.Forms.Button
        Me.txtBank_Balance = New UserCtr.NumBerTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBank_Name = New System.Windows.Forms.TextBox
        Me.lblBank_Name = New System.Windows.Forms.Label
        Me.txtBank_Account = New System.Windows.Forms.TextBox
        Me.lblBank_Account = New System.Windows.Forms.Label
        Me.txtVat_Code = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtVAT_Account = New System.Windows.Forms.TextBox
        Me.lblVAT_Account = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboBank_Code = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.Label
        Me.lvDetail = New System.Windows.Forms.ListView
        Me.Col_GD_BankID = New System.Windows.Forms.ColumnHeader
        Me.Col_GD_No = New System.Windows.Forms.ColumnHeader
        Me.ColInvoice_Date = New System.Windows.Forms.ColumnHeader
        Me.ColRecord_Date = New System.Windows.Forms.ColumnHeader
        Me.Col_Customer_Code = New System.Windows.Forms.ColumnHeader
        Me.Col_Bank_Balance = New System.Windows.Forms.ColumnHeader
        Me.ColVat_Code = New System.Windows.Forms.ColumnHeader
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        ' Passing the components container registers the strip with it, so the strip is disposed
        ' along with the container. Controls placed in a Controls collection are disposed through
        ' their parent instead.
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDiscount = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAttachCheque = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeeAttachedCheque = New System.Windows.Forms.ToolStripMenuItem
        Me.Label20_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAndNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReload = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSendMail = New System.Windows.Forms.ToolStripMenuItem
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblBalance_USD = New System.Windows.Forms.Label
        Me.cboBank_Item = New System.Windows.Forms.ComboBox
        Me.radDomestic = New System.Windows.Forms.RadioButton
        ' Layout is suspended on every container before any property is set, so docking and
        ' positioning run once at the end rather than after each assignment. Each SuspendLayout
        ' here has a matching ResumeLayout below, and removing one of a pair leaves that
        ' container's layout suspended or repeated.
        Me.pn.SuspendLayout()
        Me.pnCustomer.SuspendLayout()
        Me.gbAction.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        'pn
        Me.pn.BackColor = System.Drawing.Color.Transparent
        ' Controls.Add order sets z-order, and the first control added is drawn on top.
        ' Overlapping controls in this panel depend on this order.
        Me.pn.Controls.Add(Me.Label7)
        Me.pn.Controls.Add(Me.GroupBox4)
        Me.pn.Controls.Add(Me.lblPrintDate)
        Me.pn.Controls.Add(Me.dtpDate)
        Me.pn.Controls.Add(Me.Label4)
        ' The panel starts at y=6, directly under the 6-pixel top strip Label21. Its height is 42,
        ' so pnCustomer starts at 6 + 42 = 48.
        Me.pn.Location = New System.Drawing.Point(0, 6)
        Me.pn.Name = "pn"
        Me.pn.Size = New System.Drawing.Size(779, 42)
        Me.pn.TabIndex = 0
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' FromArgb with three arguments takes red, green and blue and makes the colour fully
        ' opaque.
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(605, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 14)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = ":"
        'GroupBox4
        Me.GroupBox4.Location = New System.Drawing.Point(0, 37)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(784, 2)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        'lblPrintDate
        Me.lblPrintDate.AutoSize = True
        Me.lblPrintDate.BackColor = System.Drawing.Color.Transparent
        Me.lblPrintDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblPrintDate.Location = New System.Drawing.Point(527, 19)
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Size = New System.Drawing.Size(71, 14)
        Me.lblPrintDate.TabIndex = 61
        Me.lblPrintDate.Text = "Ngày lập :"
        'dtpDate
        Me.dtpDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(428, 13)
        Me.dtpDate.Name = "dtpDate"
        ' ShowUpDown replaces the drop-down calendar with spin buttons, so the date is changed one
        ' part at a time.
        Me.dtpDate.ShowUpDown = True
        Me.dtpDate.Size = New System.Drawing.Size(90, 26)
        Me.dtpDate.TabIndex = 0
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(48, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(373, 24)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Phiếu thu tiền kí gửi"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'pnCustomer
        Me.pnCustomer.BackColor = System.Drawing.Color.Transparent
        ' Every RadioButton in this panel shares the same parent, so they form a single group and
        ' checking any one clears all the others. That group includes the currency choices, the
        ' three VAT options, rdoDiscountPP and radDomestic. Moving a radio button into its own
        ' container is the only way to make it independent.
        Me.pnCustomer.Controls.Add(Me.radDomestic)
        Me.pnCustomer.Controls.Add(Me.rdoDiscountPP)
        Me.pnCustomer.Controls.Add(Me.txtName_KH)
        Me.pnCustomer.Controls.Add(Me.txtAddress_KH)
        Me.pnCustomer.Controls.Add(Me.lblAddress_KH)
        Me.pnCustomer.Controls.Add(Me.rdoVAT_0)
        Me.pnCustomer.Controls.Add(Me.rdoVAT_5)
        Me.pnCustomer.Controls.Add(Me.rdoVAT_10)
        Me.pnCustomer.Controls.Add(Me.cboCurrency)
        Me.pnCustomer.Controls.Add(Me.Label11)
        Me.pnCustomer.Controls.Add(Me.rdoNggvu)
        Me.pnCustomer.Controls.Add(Me.rdoNgoaite)
        Me.pnCustomer.Controls.Add(Me.txtCus_Code)
        Me.pnCustomer.Controls.Add(Me.gbAction)
        Me.pnCustomer.Controls.Add(Me.txtBank_Balance)
        Me.pnCustomer.Controls.Add(Me.Label1)
        Me.pnCustomer.Controls.Add(Me.txtBank_Name)
        Me.pnCustomer.Controls.Add(Me.lblBank_Name)
        Me.pnCustomer.Controls.Add(Me.txtBank_Account)
        Me.pnCustomer.Controls.Add(Me.lblBank_Account)
        Me.pnCustomer.Controls.Add(Me.txtVat_Code)
        Me.pnCustomer.Controls.Add(Me.Label33)
        Me.pnCustomer.Controls.Add(Me.txtVAT_Account)
        Me.pnCustomer.Controls.Add(Me.lblVAT_Account)
        Me.pnCustomer.Controls.Add(Me.dtpEndDate)
        Me.pnCustomer.Controls.Add(Me.Label3)
        Me.pnCustomer.Controls.Add(Me.cboBank_Code)
        Me.pnCustomer.Controls.Add(Me.Label10)
        ' The panel spans y=48 to 48 + 159 = 207. The "Chi tiết" caption sits at y=210 and the
        ' list at y=227, so growing this panel pushes it over them.
        Me.pnCustomer.Location = New System.Drawing.Point(3, 48)
        Me.pnCustomer.Name = "pnCustomer"
        Me.pnCustomer.Size = New System.Drawing.Size(779, 159)
        Me.pnCustomer.TabIndex = 1
        'rdoDiscountPP
        Me.rdoDiscountPP.AutoSize = True
        Me.rdoDiscountPP.Location = New System.Drawing.Point(479, 50)
        Me.rdoDiscountPP.Name = "rdoDiscountPP"
        Me.rdoDiscountPP.Size = New System.Drawing.Size(195, 18)
        Me.rdoDiscountPP.TabIndex = 25
        Me.rdoDiscountPP.Text = "Thu tiền đặt mua sản phẩm"
        Me.rdoDiscountPP.UseVisualStyleBackColor = True
        'txtName_KH
        Me.txtName_KH.DisplayMember = Nothing
        Me.txtName_KH.HeightOfList = 100
        Me.txtName_KH.Location = New System.Drawing.Point(88, 51)
        Me.txtName_KH.MaxLength = 20
        Me.txtName_KH.Name = "txtName_KH"
        Me.txtName_KH.Size = New System.Drawing.Size(113, 22)
        Me.txtName_KH.TabIndex = 8
        Me.txtName_KH.ValueMember = ""
        Me.txtName_KH.WidthOfList = 0
        'txtAddress_KH
        Me.txtAddress_KH.Location = New System.Drawing.Point(200, 51)
        Me.txtAddress_KH.Name = "txtAddress_KH"
        Me.txtAddress_KH.Size = New System.Drawing.Size(238, 22)
        Me.txtAddress_KH.TabIndex = 9
        'lblAddress_KH
        Me.lblAddress_KH.AutoSize = True
        Me.lblAddress_KH.Location = New System.Drawing.Point(16, 55)
        Me.lblAddress_KH.Name = "lblAddress_KH"
        Me.lblAddress_KH.Size = New System.Drawing.Size(66, 14)
        Me.lblAddress_KH.TabIndex = 24
        Me.lblAddress_KH.Text = "Người nộp"
        'rdoVAT_0
        Me.rdoVAT_0.AutoSize = True
        Me.rdoVAT_0.Location = New System.Drawing.Point(697, 50)
        Me.rdoVAT_0.Name = "rdoVAT_0"
        Me.rdoVAT_0.Size = New System.Drawing.Size(70, 18)
        Me.rdoVAT_0.TabIndex = 21
        Me.rdoVAT_0.Text = "VAT - 0%"
        Me.rdoVAT_0.UseVisualStyleBackColor = True
        ' rdoVAT_0 is hidden but still belongs to the panel's radio group. If code checks it,
        ' every visible radio button in the panel shows unchecked.
        Me.rdoVAT_0.Visible = False
        'rdoVAT_5
        Me.rdoVAT_5.AutoSize = True
        Me.rdoVAT_5.Location = New System.Drawing.Point(626, 26)
        Me.rdoVAT_5.Name = "rdoVAT_5"
        Me.rdoVAT_5.Size = New System.Drawing.Size(98, 18)
        Me.rdoVAT_5.TabIndex = 20
        Me.rdoVAT_5.Text = "VAT - 5% - 07"
        Me.rdoVAT_5.UseVisualStyleBackColor = True
        'rdoVAT_10
        Me.rdoVAT_10.AutoSize = True
        Me.rdoVAT_10.Location = New System.Drawing.Point(479, 26)
        Me.rdoVAT_10.Name = "rdoVAT_10"
        Me.rdoVAT_10.Size = New System.Drawing.Size(108, 18)
        Me.rdoVAT_10.TabIndex = 19
        Me.rdoVAT_10.Text = "VAT - 10% - 01"
        Me.rdoVAT_10.UseVisualStyleBackColor = True
        'cboCurrency
        Me.cboCurrency.DropDownHeight = 150
        ' DropDownList allows only items that are already in the list, with no free typing.
        ' SelectedIndex stays -1 until an item is chosen or set.
        Me.cboCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrency.DropDownWidth = 145
        Me.cboCurrency.FormattingEnabled = True
        ' IntegralHeight is False so the drop-down keeps exactly DropDownHeight (150 pixels)
        ' instead of shrinking to a whole number of rows.
        Me.cboCurrency.IntegralHeight = False
        Me.cboCurrency.Location = New System.Drawing.Point(496, 94)
        Me.cboCurrency.Name = "cboCurrency"
        Me.cboCurrency.Size = New System.Drawing.Size(271, 22)
        Me.cboCurrency.TabIndex = 11
        'Label11
        Me.Label11.Location = New System.Drawing.Point(443, 97)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 14)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Ngoại tệ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'rdoNggvu
        Me.rdoNggvu.AutoSize = True
        Me.rdoNggvu.Location = New System.Drawing.Point(626, 4)
        Me.rdoNggvu.Name = "rdoNggvu"
        Me.rdoNggvu.Size = New System.Drawing.Size(84, 18)
        Me.rdoNggvu.TabIndex = 4
        Me.rdoNggvu.Text = "Ngầm định"
        Me.rdoNggvu.UseVisualStyleBackColor = True
        'rdoNgoaite
        Me.rdoNgoaite.AutoSize = True
        ' This is the only radio button checked at design time, which makes it the default for the
        ' whole panel group. A checked radio button holds the group's tab stop, so Tab enters the
        ' group here and the arrow keys move within it.
        Me.rdoNgoaite.Checked = True
        Me.rdoNgoaite.Location = New System.Drawing.Point(479, 4)
        Me.rdoNgoaite.Name = "rdoNgoaite"
        Me.rdoNgoaite.Size = New System.Drawing.Size(86, 18)
        Me.rdoNgoaite.TabIndex = 3
        Me.rdoNgoaite.TabStop = True
        Me.rdoNgoaite.Text = "Ngoại tệ"
        Me.rdoNgoaite.UseVisualStyleBackColor = True
        'txtCus_Code
        Me.txtCus_Code.DisplayMember = Nothing
        Me.txtCus_Code.HeightOfList = 100
        Me.txtCus_Code.Location = New System.Drawing.Point(88, 30)
        Me.txtCus_Code.MaxLength = 20
        Me.txtCus_Code.Name = "txtCus_Code"
        Me.txtCus_Code.Size = New System.Drawing.Size(113, 22)
        Me.txtCus_Code.TabIndex = 5
        Me.txtCus_Code.ValueMember = ""
        Me.txtCus_Code.WidthOfList = 0
        'gbAction
        Me.gbAction.Controls.Add(Me.cmdAttachChequeFile)
        Me.gbAction.Controls.Add(Me.cmdBack)
        Me.gbAction.Controls.Add(Me.cmdSave)
        Me.gbAction.Controls.Add(Me.cmdEdit)
        Me.gbAction.Controls.Add(Me.cmdAddNe)
        Me.gbAction.Controls.Add(Me.cmdAddVofo)
        ' Positions inside gbAction are relative to the group box, and its own position is
        ' relative to pnCustomer. 116 + 38 = 154 keeps it inside the panel's 159-pixel height.
        Me.gbAction.Location = New System.Drawing.Point(193, 116)
        Me.gbAction.Name = "gbAction"
        Me.gbAction.Size = New System.Drawing.Size(456, 38)
        Me.gbAction.TabIndex = 14
        Me.gbAction.TabStop = False
        'cmdAttachChequeFile
        Me.cmdAttachChequeFile.Location = New System.Drawing.Point(303, 10)
        Me.cmdAttachChequeFile.Name = "cmdAttachChequeFile"
        Me.cmdAttachChequeFile.Size = New System.Drawing.Size(75, 24)
        Me.cmdAttachChequeFile.TabIndex = 26
        Me.cmdAttachChequeFile.Text = "N-Ảnh Seq"
        Me.cmdAttachChequeFile.UseVisualStyleBackColor = True
        'cmdBack
        Me.cmdBack.Location = New System.Drawing.Point(378, 10)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(75, 24)
        Me.cmdBack.TabIndex = 4
        Me.cmdBack.Text = "Ghi qua"
        Me.cmdBack.UseVisualStyleBackColor = True
        'cmdSave
        Me.cmdSave.Location = New System.Drawing.Point(228, 10)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 24)
        Me.cmdSave.TabIndex = 3
        ' Only cmdSave, cmdEdit, cmdAddNe and cmdAddVofo carry this Tag value. cmdBack and
        ' cmdAttachChequeFile have no Tag.
        Me.cmdSave.Tag = "61"
        Me.cmdSave.Text = "Ghi lại"
        Me.cmdSave.UseVisualStyleBackColor = True
        'cmdEdit
        Me.cmdEdit.Location = New System.Drawing.Point(153, 10)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(75, 24)
        Me.cmdEdit.TabIndex = 2
        Me.cmdEdit.Tag = "61"
        Me.cmdEdit.Text = "Sửa [F2]"
        Me.cmdEdit.UseVisualStyleBackColor = True
        'cmdAddNe
        Me.cmdAddNe.Location = New System.Drawing.Point(78, 10)
        Me.cmdAddNe.Name = "cmdAddNe"
        Me.cmdAddNe.Size = New System.Drawing.Size(75, 24)
        Me.cmdAddNe.TabIndex = 1
        Me.cmdAddNe.Tag = "61"
        Me.cmdAddNe.Text = "Thêm ne [F8]"
        Me.cmdAddNe.UseVisualStyleBackColor = True
        'cmdAddVofo
        Me.cmdAddVofo.Location = New System.Drawing.Point(3, 10)
        Me.cmdAddVofo.Name = "cmdAddVofo"
        Me.cmdAddVofo.Size = New System.Drawing.Size(75, 24)
        Me.cmdAddVofo.TabIndex = 0
        Me.cmdAddVofo.Tag = "61"
        Me.cmdAddVofo.Text = "Thêm vô"
        Me.cmdAddVofo.UseVisualStyleBackColor = True
        'txtBank_Balance
        Me.txtBank_Balance.Location = New System.Drawing.Point(88, 94)
        Me.txtBank_Balance.Name = "txtBank_Balance"
        Me.txtBank_Balance.Size = New System.Drawing.Size(113, 22)
        Me.txtBank_Balance.TabIndex = 12
        ' Amounts are right-aligned so their digits line up with the right-aligned amount column
        ' in the list.
        Me.txtBank_Balance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 14)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Số tiền"
        'txtBank_Name
        Me.txtBank_Name.Location = New System.Drawing.Point(275, 94)
        Me.txtBank_Name.Name = "txtBank_Name"
        Me.txtBank_Name.Size = New System.Drawing.Size(163, 22)
        Me.txtBank_Name.TabIndex = 13
        'lblBank_Name
        Me.lblBank_Name.AutoSize = True
        Me.lblBank_Name.Location = New System.Drawing.Point(210, 99)
        Me.lblBank_Name.Name = "lblBank_Name"
        Me.lblBank_Name.Size = New System.Drawing.Size(61, 14)
        Me.lblBank_Name.TabIndex = 10
        Me.lblBank_Name.Text = "Bằng chữ"
        'txtBank_Account
        Me.txtBank_Account.Location = New System.Drawing.Point(88, 73)
        Me.txtBank_Account.Name = "txtBank_Account"
        Me.txtBank_Account.Size = New System.Drawing.Size(350, 22)
        Me.txtBank_Account.TabIndex = 10
        'lblBank_Account
        Me.lblBank_Account.AutoSize = True
        Me.lblBank_Account.Location = New System.Drawing.Point(16, 77)
        Me.lblBank_Account.Name = "lblBank_Account"
        Me.lblBank_Account.Size = New System.Drawing.Size(56, 14)
        Me.lblBank_Account.TabIndex = 8
        Me.lblBank_Account.Text = "Diễn giải"
        'txtVat_Code
        Me.txtVat_Code.Location = New System.Drawing.Point(727, 127)
        Me.txtVat_Code.Name = "txtVat_Code"
        Me.txtVat_Code.Size = New System.Drawing.Size(30, 22)
        Me.txtVat_Code.TabIndex = 7
        ' Hidden controls are skipped by Tab, so TabIndex 7 is passed over while txtVat_Code and
        ' Label33 stay invisible. Tab moves from txtVAT_Account (6) to txtName_KH (8).
        Me.txtVat_Code.Visible = False
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(664, 130)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 14)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Mã VAT"
        Me.Label33.Visible = False
        'txtVAT_Account
        Me.txtVAT_Account.Location = New System.Drawing.Point(200, 30)
        Me.txtVAT_Account.Name = "txtVAT_Account"
        Me.txtVAT_Account.Size = New System.Drawing.Size(238, 22)
        Me.txtVAT_Account.TabIndex = 6
        'lblVAT_Account
        Me.lblVAT_Account.AutoSize = True
        Me.lblVAT_Account.Location = New System.Drawing.Point(16, 34)
        Me.lblVAT_Account.Name = "lblVAT_Account"
        Me.lblVAT_Account.Size = New System.Drawing.Size(45, 14)
        Me.lblVAT_Account.TabIndex = 4
        Me.lblVAT_Account.Text = "Tên KH"
        'dtpEndDate
        Me.dtpEndDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndDate.Location = New System.Drawing.Point(337, 9)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(101, 22)
        Me.dtpEndDate.TabIndex = 2
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(286, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Ngày"
        'cboBank_Code
        Me.cboBank_Code.Location = New System.Drawing.Point(88, 9)
        Me.cboBank_Code.Name = "cboBank_Code"
        Me.cboBank_Code.Size = New System.Drawing.Size(113, 22)
        Me.cboBank_Code.TabIndex = 1
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 14)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Số phiếu"
        'GroupBox1
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.GroupBox1.Location = New System.Drawing.Point(12, 210)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(129, 14)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.Text = "Chi tiết"
        'lvDetail
        Me.lvDetail.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col_GD_BankID, Me.Col_GD_No, Me.ColInvoice_Date, Me.ColRecord_Date, Me.Col_Customer_Code, Me.Col_Bank_Balance, Me.ColVat_Code})
        Me.lvDetail.FullRowSelect = True
        Me.lvDetail.GridLines = True
        Me.lvDetail.Location = New System.Drawing.Point(12, 227)
        ' With MultiSelect False, SelectedItems holds zero or one row. FullRowSelect lets a click
        ' on any cell select that row.
        Me.lvDetail.MultiSelect = False
        Me.lvDetail.Name = "lvDetail"
        Me.lvDetail.Size = New System.Drawing.Size(758, 284)
        Me.lvDetail.TabIndex = 0
        Me.lvDetail.UseCompatibleStateImageBehavior = False
        Me.lvDetail.View = System.Windows.Forms.View.Details
        'Col_GD_BankID
        Me.Col_GD_BankID.Text = ""
        Me.Col_GD_BankID.Width = 0
        'Col_GD_No
        Me.Col_GD_No.Text = "Số phiếu"
        Me.Col_GD_No.Width = 110
        'ColInvoice_Date
        Me.ColInvoice_Date.Text = "Ngày"
        Me.ColInvoice_Date.Width = 80
        'ColRecord_Date
        Me.ColRecord_Date.Text = "Tên KH"
        Me.ColRecord_Date.Width = 190
        'Col_Customer_Code
        Me.Col_Customer_Code.Text = "Diễn giải"
        Me.Col_Customer_Code.Width = 150
        'Col_Bank_Balance
        Me.Col_Bank_Balance.Text = "Số tiền"
        ' Right alignment works here because this is not the first column, which a ListView always
        ' left-aligns.
        Me.Col_Bank_Balance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Col_Bank_Balance.Width = 110
        'ColVat_Code
        Me.ColVat_Code.Text = "N-Ảnh Seq"
        Me.ColVat_Code.Width = 90
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label20.Location = New System.Drawing.Point(147, 210)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(11, 14)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = ":"
        'Label21
        Me.Label21.BackColor = System.Drawing.Color.SteelBlue
        ' The four SteelBlue labels frame the form. Docking runs in reverse order of Controls.Add,
        ' and Label21 is added last, so Top and Bottom take the full 782-pixel width and Left and
        ' Right fit between them (513 = 523 - 6 - 4 pixels tall). Changing the add order changes
        ' which strips own the corners. The Location values of docked controls are recalculated by
        ' docking.
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label21.Location = New System.Drawing.Point(0, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(782, 6)
        Me.Label21.TabIndex = 17
        'Label22
        Me.Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label22.Location = New System.Drawing.Point(0, 519)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(782, 4)
        Me.Label22.TabIndex = 18
        'Label23
        Me.Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label23.Location = New System.Drawing.Point(0, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(4, 513)
        Me.Label23.TabIndex = 19
        'Label24
        Me.Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label24.Location = New System.Drawing.Point(778, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(4, 513)
        Me.Label24.TabIndex = 20
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        ' This array sets the menu's display order. Each ShortcutKeys value must be unique across
        ' the items, or more than one item answers the same keys.
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuDiscount, Me.mnuAdd, Me.mnuEdit, Me.mnuUpdate, Me.mnuDelete, Me.mnuAttachCheque, Me.mnuSeeAttachedCheque, Me.Label20_1, Me.mnuFind, Me.mnuPrint, Me.mnuSaveAndNew, Me.mnuUndo, Me.mnuReload, Me.mnuSendMail})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(191, 334)
        'mnuNew
        Me.mnuNew.Name = "mnuNew"
        ' The key flags are combined with Or and converted back to Keys, because Or on two enum
        ' values yields their underlying number.
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNew.Size = New System.Drawing.Size(190, 22)
        Me.mnuNew.Text = "Create New"
        'mnuDiscount
        Me.mnuDiscount.Name = "mnuDiscount"
        Me.mnuDiscount.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuDiscount.Size = New System.Drawing.Size(190, 22)
        Me.mnuDiscount.Text = "Create Minute"
        'mnuAdd
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuAdd.Size = New System.Drawing.Size(190, 22)
        Me.mnuAdd.Text = "Add New"
        'mnuEdit
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuEdit.Size = New System.Drawing.Size(190, 22)
        Me.mnuEdit.Text = "Edit"
        'mnuUpdate
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuUpdate.Size = New System.Drawing.Size(190, 22)
        Me.mnuUpdate.Text = "Update"
        'mnuDelete
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(190, 22)
        Me.mnuDelete.Text = "Delete Line"
        'mnuAttachCheque
        Me.mnuAttachCheque.Name = "mnuAttachCheque"
        Me.mnuAttachCheque.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuAttachCheque.Size = New System.Drawing.Size(190, 22)
        Me.mnuAttachCheque.Text = "Attach Cheque"
        'mnuSeeAttachedCheque
        Me.mnuSeeAttachedCheque.Name = "mnuSeeAttachedCheque"
        Me.mnuSeeAttachedCheque.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSeeAttachedCheque.Size = New System.Drawing.Size(190, 22)
        Me.mnuSeeAttachedCheque.Text = "View Attach Files"
        'Label20_1
        Me.Label20_1.Name = "Label20_1"
        ' Label20_1 is a menu item, not a label, and Ctrl+P triggers it.
        Me.Label20_1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.Label20_1.Size = New System.Drawing.Size(190, 22)
        Me.Label20_1.Text = "Ghi lại"
        'mnuFind
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFind.Size = New System.Drawing.Size(190, 22)
        Me.mnuFind.Text = "Find"
        'mnuPrint
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(190, 22)
        Me.mnuPrint.Text = "Print"
        'mnuSaveAndNew
        Me.mnuSaveAndNew.Name = "mnuSaveAndNew"
        Me.mnuSaveAndNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuSaveAndNew.Size = New System.Drawing.Size(190, 22)
        Me.mnuSaveAndNew.Text = "Save & New"
        'mnuUndo
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuUndo.Size = New System.Drawing.Size(190, 22)
        Me.mnuUndo.Text = "Undo Truong"
        'mnuReload
        Me.mnuReload.Name = "mnuReload"
        Me.mnuReload.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuReload.Size = New System.Drawing.Size(190, 22)
        Me.mnuReload.Text = "Reload"
        'mnuSendMail
        Me.mnuSendMail.Name = "mnuSendMail"
        Me.mnuSendMail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuSendMail.Size = New System.Drawing.Size(190, 22)
        Me.mnuSendMail.Text = "Send Mail"
        'Label19
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(633, 210)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(134, 14)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Số dư TK tiền gửi VNĐ :"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblBalance_USD
        Me.lblBalance_USD.AutoSize = True
        Me.lblBalance_USD.BackColor = System.Drawing.Color.Transparent
        Me.lblBalance_USD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance_USD.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblBalance_USD.Location = New System.Drawing.Point(552, 210)
        Me.lblBalance_USD.Name = "lblBalance_USD"
        Me.lblBalance_USD.Size = New System.Drawing.Size(72, 14)
        Me.lblBalance_USD.TabIndex = 23
        Me.lblBalance_USD.Text = "Số dư USD :"
        'cboBank_Item
        Me.cboBank_Item.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBank_Item.FormattingEnabled = True
        Me.cboBank_Item.Location = New System.Drawing.Point(199, 204)
        Me.cboBank_Item.Name = "cboBank_Item"
        Me.cboBank_Item.Size = New System.Drawing.Size(203, 22)
        Me.cboBank_Item.TabIndex = 45
        'radDomestic
        Me.radDomestic.AutoSize = True
        Me.radDomestic.Location = New System.Drawing.Point(479, 72)
        Me.radDomestic.Name = "radDomestic"
        Me.radDomestic.Size = New System.Drawing.Size(94, 18)
        Me.radDomestic.TabIndex = 82
        Me.radDomestic.Text = "Nội địa thường"
        Me.radDomestic.UseVisualStyleBackColor = True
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
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.cboBank_Item)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblBalance_USD)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lvDetail)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.pnCustomer)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pn)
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
        Me.pn.ResumeLayout(False)
        Me.pn.PerformLayout()
        Me.pnCustomer.ResumeLayout(False)
        Me.pnCustomer.PerformLayout()
        Me.gbAction.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
