<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddDebitVendor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.panTitle = New System.Windows.Forms.Panel
        Me.lblStoreName_value = New System.Windows.Forms.Label
        Me.lblStore = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dtpThang = New System.Windows.Forms.DateTimePicker
        Me.lblAddDebitVendor = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.cboExpense = New System.Windows.Forms.ComboBox
        Me.lblExpenseItem = New System.Windows.Forms.Label
        Me.txtObjectID = New UserCtr.ListTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnApportion = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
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
        Me.panTitle.SuspendLayout()
        Me.panDetail.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTitle
        '
        Me.panTitle.BackColor = System.Drawing.Color.Transparent
        Me.panTitle.Controls.Add(Me.lblStoreName_value)
        Me.panTitle.Controls.Add(Me.lblStore)
        Me.panTitle.Controls.Add(Me.GroupBox2)
        Me.panTitle.Controls.Add(Me.dtpThang)
        Me.panTitle.Controls.Add(Me.lblAddDebitVendor)
        Me.panTitle.Location = New System.Drawing.Point(0, 6)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(779, 42)
        Me.panTitle.TabIndex = 0
        '
        'lblStoreName_value
        '
        Me.lblStoreName_value.AutoSize = True
        Me.lblStoreName_value.BackColor = System.Drawing.Color.Transparent
        Me.lblStoreName_value.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStoreName_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStoreName_value.Location = New System.Drawing.Point(590, 16)
        Me.lblStoreName_value.Name = "lblStoreName_value"
        Me.lblStoreName_value.Size = New System.Drawing.Size(12, 16)
        Me.lblStoreName_value.TabIndex = 70
        Me.lblStoreName_value.Text = "*"
        '
        'lblStore
        '
        Me.lblStore.AutoSize = True
        Me.lblStore.BackColor = System.Drawing.Color.Transparent
        Me.lblStore.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblStore.Location = New System.Drawing.Point(512, 18)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(71, 14)
        Me.lblStore.TabIndex = 69
        Me.lblStore.Text = "Cửa hàng :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(0, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(784, 2)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'dtpThang
        '
        Me.dtpThang.CustomFormat = "MM/yyyy"
        Me.dtpThang.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpThang.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpThang.Location = New System.Drawing.Point(414, 9)
        Me.dtpThang.Name = "dtpThang"
        Me.dtpThang.ShowUpDown = True
        Me.dtpThang.Size = New System.Drawing.Size(91, 26)
        Me.dtpThang.TabIndex = 0
        '
        'lblAddDebitVendor
        '
        Me.lblAddDebitVendor.BackColor = System.Drawing.Color.Transparent
        Me.lblAddDebitVendor.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddDebitVendor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblAddDebitVendor.Location = New System.Drawing.Point(7, 11)
        Me.lblAddDebitVendor.Name = "lblAddDebitVendor"
        Me.lblAddDebitVendor.Size = New System.Drawing.Size(401, 24)
        Me.lblAddDebitVendor.TabIndex = 0
        Me.lblAddDebitVendor.Text = "BẢNG KÊ CÔNG NỢ KHÁCH HÀNG"
        Me.lblAddDebitVendor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.Controls.Add(Me.cboExpense)
        Me.panDetail.Controls.Add(Me.lblExpenseItem)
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
        Me.panDetail.Location = New System.Drawing.Point(3, 48)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(779, 137)
        Me.panDetail.TabIndex = 1
        '
        'cboExpense
        '
        Me.cboExpense.DropDownHeight = 150
        Me.cboExpense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExpense.DropDownWidth = 145
        Me.cboExpense.FormattingEnabled = True
        Me.cboExpense.IntegralHeight = False
        Me.cboExpense.Location = New System.Drawing.Point(497, 75)
        Me.cboExpense.Name = "cboExpense"
        Me.cboExpense.Size = New System.Drawing.Size(273, 22)
        Me.cboExpense.TabIndex = 9
        '
        'lblExpenseItem
        '
        Me.lblExpenseItem.Location = New System.Drawing.Point(431, 78)
        Me.lblExpenseItem.Name = "lblExpenseItem"
        Me.lblExpenseItem.Size = New System.Drawing.Size(60, 14)
        Me.lblExpenseItem.TabIndex = 17
        Me.lblExpenseItem.Text = "Ghi nợ CôngTy"
        Me.lblExpenseItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtObjectID
        '
        Me.txtObjectID.DisplayMember = Nothing
        Me.txtObjectID.HeightOfList = 100
        Me.txtObjectID.Location = New System.Drawing.Point(76, 30)
        Me.txtObjectID.MaxLength = 20
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.Size = New System.Drawing.Size(113, 22)
        Me.txtObjectID.TabIndex = 3
        Me.txtObjectID.ValueMember = ""
        Me.txtObjectID.WidthOfList = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnApportion)
        Me.GroupBox1.Controls.Add(Me.btnExit)
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Location = New System.Drawing.Point(213, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(456, 38)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'btnApportion
        '
        Me.btnApportion.Location = New System.Drawing.Point(303, 10)
        Me.btnApportion.Name = "btnApportion"
        Me.btnApportion.Size = New System.Drawing.Size(75, 24)
        Me.btnApportion.TabIndex = 22
        Me.btnApportion.Text = "Phân bổ"
        Me.btnApportion.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(378, 10)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 24)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = g.ax(736421944)
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(228, 10)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Tag = g.ax(736421923)
        Me.btnPrint.Text = "In"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(153, 10)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Tag = g.ax(736421892)
        Me.btnDelete.Text = "Xóa"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(78, 10)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Tag = g.ax(736422116)
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(3, 10)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Tag = g.ax(736422086)
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(76, 72)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(113, 22)
        Me.txtAmount.TabIndex = 8
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(13, 76)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(46, 14)
        Me.lblAmount.TabIndex = 12
        Me.lblAmount.Text = "Số tiền"
        '
        'txtDoccument
        '
        Me.txtDoccument.Location = New System.Drawing.Point(497, 52)
        Me.txtDoccument.Name = "txtDoccument"
        Me.txtDoccument.Size = New System.Drawing.Size(273, 22)
        Me.txtDoccument.TabIndex = 7
        '
        'lblDoccument
        '
        Me.lblDoccument.AutoSize = True
        Me.lblDoccument.Location = New System.Drawing.Point(432, 56)
        Me.lblDoccument.Name = "lblDoccument"
        Me.lblDoccument.Size = New System.Drawing.Size(61, 14)
        Me.lblDoccument.TabIndex = 10
        Me.lblDoccument.Text = "Kèm theo :"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(76, 51)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(350, 22)
        Me.txtDescription.TabIndex = 6
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(13, 55)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(41, 14)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "Diễn giải"
        '
        'txtObjectAddress
        '
        Me.txtObjectAddress.Location = New System.Drawing.Point(497, 31)
        Me.txtObjectAddress.Name = "txtObjectAddress"
        Me.txtObjectAddress.Size = New System.Drawing.Size(273, 22)
        Me.txtObjectAddress.TabIndex = 5
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(432, 33)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(42, 14)
        Me.lblAddress.TabIndex = 6
        Me.lblAddress.Text = g.ax(736422881)
        '
        'txtObjectName
        '
        Me.txtObjectName.Location = New System.Drawing.Point(188, 30)
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(238, 22)
        Me.txtObjectName.TabIndex = 4
        '
        'lblFullName
        '
        Me.lblFullName.AutoSize = True
        Me.lblFullName.Location = New System.Drawing.Point(13, 34)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Size = New System.Drawing.Size(45, 14)
        Me.lblFullName.TabIndex = 4
        Me.lblFullName.Text = g.ax(736422828)
        '
        'dtpDate
        '
        Me.dtpDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(325, 9)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(101, 22)
        Me.dtpDate.TabIndex = 2
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(274, 14)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(34, 14)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Text = "Ngày CT"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(76, 9)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(113, 22)
        Me.txtNumber.TabIndex = 1
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(13, 13)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(55, 14)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "Số chứng từ"
        '
        'lblList
        '
        Me.lblList.AutoSize = True
        Me.lblList.BackColor = System.Drawing.Color.Transparent
        Me.lblList.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblList.Location = New System.Drawing.Point(12, 190)
        Me.lblList.Name = "lblList"
        Me.lblList.Size = New System.Drawing.Size(108, 14)
        Me.lblList.TabIndex = 15
        Me.lblList.Text = "Bảng kê công nợ NCC"
        '
        'lsv
        '
        Me.lsv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colNumber, Me.colDate, Me.colName, Me.colDescription, Me.colAmount, Me.colApportionStatus})
        Me.lsv.FullRowSelect = True
        Me.lsv.GridLines = True
        Me.lsv.Location = New System.Drawing.Point(12, 207)
        Me.lsv.MultiSelect = False
        Me.lsv.Name = "lsv"
        Me.lsv.Size = New System.Drawing.Size(758, 304)
        Me.lsv.TabIndex = 0
        Me.lsv.UseCompatibleStateImageBehavior = False
        Me.lsv.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Text = "ID"
        Me.colID.Width = 0
        '
        'colNumber
        '
        Me.colNumber.Text = "Số chứng từ"
        Me.colNumber.Width = 120
        '
        'colDate
        '
        Me.colDate.Text = "Ngày CT"
        Me.colDate.Width = 90
        '
        'colName
        '
        Me.colName.Text = g.ax(736422828)
        Me.colName.Width = 190
        '
        'colDescription
        '
        Me.colDescription.Text = "Tai khoan nguon"
        Me.colDescription.Width = 140
        '
        'colAmount
        '
        Me.colAmount.Text = "Số tiền"
        Me.colAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAmount.Width = 100
        '
        'colApportionStatus
        '
        Me.colApportionStatus.Text = "Phân bổ"
        Me.colApportionStatus.Width = 90
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.BackColor = System.Drawing.Color.Transparent
        Me.lblCount.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblCount.Location = New System.Drawing.Point(132, 190)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(11, 14)
        Me.lblCount.TabIndex = 16
        Me.lblCount.Text = "*"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(782, 6)
        Me.Label9.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label10.Location = New System.Drawing.Point(0, 519)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(782, 4)
        Me.Label10.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label11.Location = New System.Drawing.Point(0, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(4, 513)
        Me.Label11.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label12.Location = New System.Drawing.Point(778, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(4, 513)
        Me.Label12.TabIndex = 20
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.DropShadowEnabled = False
        Me.cMenuShortKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(190, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Add.Text = "Thêm"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Edit.Text = "Sửa"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Delete.Text = "Xóa"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Copy.Text = "Copy"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Pre.Text = "Pre"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Next.Text = "Next"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Search.Text = "Tìm kiếm"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_App.Text = "In chứng từ"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Print.Text = "In"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Save.Text = "Lưu"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Cancel.Text = "Bỏ qua"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Exit.Text = "Thoát"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_OK.Text = "Đồng ý"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_AddDetail.Text = "Thêm chi tiết"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Xóa chi tiết"
        '
        'frmAddDebitVendor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(782, 523)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lsv)
        Me.Controls.Add(Me.lblList)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.panTitle)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAddDebitVendor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAddDebitVendor"
        Me.panTitle.ResumeLayout(False)
        Me.panTitle.PerformLayout()
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents lblAddDebitVendor As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents txtDoccument As System.Windows.Forms.TextBox
    Friend WithEvents lblDoccument As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtObjectAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents lblFullName As System.Windows.Forms.Label
    Friend WithEvents txtAmount As UserCtr.NumBerTextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblList As System.Windows.Forms.Label
    Friend WithEvents lsv As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtpThang As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtObjectID As UserCtr.ListTextBox
    Friend WithEvents cMenuShortKey As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuShortKey_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Pre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_App As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Cancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_OK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_AddDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_DeleteDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblStoreName_value As System.Windows.Forms.Label
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents btnApportion As System.Windows.Forms.Button
    Friend WithEvents cboExpense As System.Windows.Forms.ComboBox
    Friend WithEvents lblExpenseItem As System.Windows.Forms.Label
    Friend WithEvents colApportionStatus As System.Windows.Forms.ColumnHeader
End Class
