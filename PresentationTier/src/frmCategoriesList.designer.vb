<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCategoriesList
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panRight = New System.Windows.Forms.Panel
        Me.grpDetailInfo = New System.Windows.Forms.GroupBox
        Me.chkIsMaterial = New System.Windows.Forms.CheckBox
        Me.txtUnitIDwidth = New UserCtr.ListTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtUnitIDlength = New UserCtr.ListTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkIsCode = New System.Windows.Forms.CheckBox
        Me.chkService = New System.Windows.Forms.CheckBox
        Me.txtUnitIDSpec = New UserCtr.ListTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkExportBySpec = New System.Windows.Forms.CheckBox
        Me.chkUnit2Out = New System.Windows.Forms.CheckBox
        Me.chkUnit1Out = New System.Windows.Forms.CheckBox
        Me.chkUnit2In = New System.Windows.Forms.CheckBox
        Me.chkUnit1In = New System.Windows.Forms.CheckBox
        Me.txtUnit2 = New UserCtr.ListTextBox
        Me.lblUnit2 = New System.Windows.Forms.Label
        Me.txtUnit1 = New UserCtr.ListTextBox
        Me.lblUnit1 = New System.Windows.Forms.Label
        Me.rad1Unit = New System.Windows.Forms.RadioButton
        Me.rad2Unit = New System.Windows.Forms.RadioButton
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.txtOrigin = New System.Windows.Forms.TextBox
        Me.lblOrigin = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblCategoryName = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblCategoryID = New System.Windows.Forms.Label
        Me.panLeft = New System.Windows.Forms.Panel
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.lsvCategoriesList = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblCategoryList = New System.Windows.Forms.Label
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
        Me.lblNoteCategory = New System.Windows.Forms.Label
        Me.panRight.SuspendLayout()
        Me.grpDetailInfo.SuspendLayout()
        Me.panLeft.SuspendLayout()
        Me.panTop.SuspendLayout()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(827, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 403)
        Me.Label4.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 403)
        Me.Label3.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 409)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(833, 6)
        Me.Label2.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(833, 6)
        Me.Label1.TabIndex = 18
        '
        'panRight
        '
        Me.panRight.BackColor = System.Drawing.Color.Transparent
        Me.panRight.Controls.Add(Me.grpDetailInfo)
        Me.panRight.Dock = System.Windows.Forms.DockStyle.Top
        Me.panRight.Location = New System.Drawing.Point(366, 36)
        Me.panRight.Name = "panRight"
        Me.panRight.Size = New System.Drawing.Size(461, 373)
        Me.panRight.TabIndex = 24
        '
        'grpDetailInfo
        '
        Me.grpDetailInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpDetailInfo.Controls.Add(Me.lblNoteCategory)
        Me.grpDetailInfo.Controls.Add(Me.chkIsMaterial)
        Me.grpDetailInfo.Controls.Add(Me.txtUnitIDwidth)
        Me.grpDetailInfo.Controls.Add(Me.Label7)
        Me.grpDetailInfo.Controls.Add(Me.txtUnitIDlength)
        Me.grpDetailInfo.Controls.Add(Me.Label6)
        Me.grpDetailInfo.Controls.Add(Me.chkIsCode)
        Me.grpDetailInfo.Controls.Add(Me.chkService)
        Me.grpDetailInfo.Controls.Add(Me.txtUnitIDSpec)
        Me.grpDetailInfo.Controls.Add(Me.Label5)
        Me.grpDetailInfo.Controls.Add(Me.chkExportBySpec)
        Me.grpDetailInfo.Controls.Add(Me.chkUnit2Out)
        Me.grpDetailInfo.Controls.Add(Me.chkUnit1Out)
        Me.grpDetailInfo.Controls.Add(Me.chkUnit2In)
        Me.grpDetailInfo.Controls.Add(Me.chkUnit1In)
        Me.grpDetailInfo.Controls.Add(Me.txtUnit2)
        Me.grpDetailInfo.Controls.Add(Me.lblUnit2)
        Me.grpDetailInfo.Controls.Add(Me.txtUnit1)
        Me.grpDetailInfo.Controls.Add(Me.lblUnit1)
        Me.grpDetailInfo.Controls.Add(Me.rad1Unit)
        Me.grpDetailInfo.Controls.Add(Me.rad2Unit)
        Me.grpDetailInfo.Controls.Add(Me.btnExit)
        Me.grpDetailInfo.Controls.Add(Me.btnEdit)
        Me.grpDetailInfo.Controls.Add(Me.btnDelete)
        Me.grpDetailInfo.Controls.Add(Me.btnAdd)
        Me.grpDetailInfo.Controls.Add(Me.txtNote)
        Me.grpDetailInfo.Controls.Add(Me.lblNote)
        Me.grpDetailInfo.Controls.Add(Me.txtOrigin)
        Me.grpDetailInfo.Controls.Add(Me.lblOrigin)
        Me.grpDetailInfo.Controls.Add(Me.txtName)
        Me.grpDetailInfo.Controls.Add(Me.lblCategoryName)
        Me.grpDetailInfo.Controls.Add(Me.txtID)
        Me.grpDetailInfo.Controls.Add(Me.lblCategoryID)
        Me.grpDetailInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailInfo.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpDetailInfo.Location = New System.Drawing.Point(16, 4)
        Me.grpDetailInfo.Name = "grpDetailInfo"
        Me.grpDetailInfo.Size = New System.Drawing.Size(435, 363)
        Me.grpDetailInfo.TabIndex = 0
        Me.grpDetailInfo.TabStop = False
        Me.grpDetailInfo.Text = "Chi tiết danh mục vật tư hàng hóa"
        '
        'chkIsMaterial
        '
        Me.chkIsMaterial.AutoSize = True
        Me.chkIsMaterial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsMaterial.ForeColor = System.Drawing.Color.Black
        Me.chkIsMaterial.Location = New System.Drawing.Point(294, 112)
        Me.chkIsMaterial.Name = "chkIsMaterial"
        Me.chkIsMaterial.Size = New System.Drawing.Size(90, 18)
        Me.chkIsMaterial.TabIndex = 71
        Me.chkIsMaterial.Text = "Là nguyên vật liệu"
        Me.chkIsMaterial.UseVisualStyleBackColor = True
        '
        'txtUnitIDwidth
        '
        Me.txtUnitIDwidth.DisplayMember = Nothing
        Me.txtUnitIDwidth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnitIDwidth.ForeColor = System.Drawing.Color.Black
        Me.txtUnitIDwidth.HeightOfList = 100
        Me.txtUnitIDwidth.Location = New System.Drawing.Point(182, 293)
        Me.txtUnitIDwidth.MaxLength = 20
        Me.txtUnitIDwidth.Name = "txtUnitIDwidth"
        Me.txtUnitIDwidth.Size = New System.Drawing.Size(98, 22)
        Me.txtUnitIDwidth.TabIndex = 15
        Me.txtUnitIDwidth.ValueMember = ""
        Me.txtUnitIDwidth.WidthOfList = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 297)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 14)
        Me.Label7.TabIndex = 70
        Me.Label7.Text = "Qui cách chiều rộng"
        '
        'txtUnitIDlength
        '
        Me.txtUnitIDlength.DisplayMember = Nothing
        Me.txtUnitIDlength.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnitIDlength.ForeColor = System.Drawing.Color.Black
        Me.txtUnitIDlength.HeightOfList = 100
        Me.txtUnitIDlength.Location = New System.Drawing.Point(182, 272)
        Me.txtUnitIDlength.MaxLength = 20
        Me.txtUnitIDlength.Name = "txtUnitIDlength"
        Me.txtUnitIDlength.Size = New System.Drawing.Size(98, 22)
        Me.txtUnitIDlength.TabIndex = 14
        Me.txtUnitIDlength.ValueMember = ""
        Me.txtUnitIDlength.WidthOfList = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 275)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 14)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Qui cách rộng dài"
        '
        'chkIsCode
        '
        Me.chkIsCode.AutoSize = True
        Me.chkIsCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsCode.ForeColor = System.Drawing.Color.Black
        Me.chkIsCode.Location = New System.Drawing.Point(108, 112)
        Me.chkIsCode.Name = "chkIsCode"
        Me.chkIsCode.Size = New System.Drawing.Size(137, 18)
        Me.chkIsCode.TabIndex = 63
        Me.chkIsCode.Text = "Qui cách theo màu sắc"
        Me.chkIsCode.UseVisualStyleBackColor = True
        '
        'chkService
        '
        Me.chkService.AutoSize = True
        Me.chkService.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkService.ForeColor = System.Drawing.Color.Black
        Me.chkService.Location = New System.Drawing.Point(265, 21)
        Me.chkService.Name = "chkService"
        Me.chkService.Size = New System.Drawing.Size(161, 18)
        Me.chkService.TabIndex = 62
        Me.chkService.Text = "Là dịch vụ không tồn kho"
        Me.chkService.UseVisualStyleBackColor = True
        '
        'txtUnitIDSpec
        '
        Me.txtUnitIDSpec.DisplayMember = Nothing
        Me.txtUnitIDSpec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnitIDSpec.ForeColor = System.Drawing.Color.Black
        Me.txtUnitIDSpec.HeightOfList = 100
        Me.txtUnitIDSpec.Location = New System.Drawing.Point(182, 251)
        Me.txtUnitIDSpec.MaxLength = 20
        Me.txtUnitIDSpec.Name = "txtUnitIDSpec"
        Me.txtUnitIDSpec.Size = New System.Drawing.Size(98, 22)
        Me.txtUnitIDSpec.TabIndex = 13
        Me.txtUnitIDSpec.ValueMember = ""
        Me.txtUnitIDSpec.WidthOfList = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 254)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(163, 14)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Qui cách quy đổi theo bề dày"
        '
        'chkExportBySpec
        '
        Me.chkExportBySpec.AutoSize = True
        Me.chkExportBySpec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExportBySpec.ForeColor = System.Drawing.Color.Brown
        Me.chkExportBySpec.Location = New System.Drawing.Point(11, 227)
        Me.chkExportBySpec.Name = "chkExportBySpec"
        Me.chkExportBySpec.Size = New System.Drawing.Size(158, 18)
        Me.chkExportBySpec.TabIndex = 12
        Me.chkExportBySpec.Text = "Cho nhập/xuất qui đổi bề dày"
        Me.chkExportBySpec.UseVisualStyleBackColor = True
        '
        'chkUnit2Out
        '
        Me.chkUnit2Out.AutoSize = True
        Me.chkUnit2Out.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUnit2Out.ForeColor = System.Drawing.Color.Black
        Me.chkUnit2Out.Location = New System.Drawing.Point(294, 191)
        Me.chkUnit2Out.Name = "chkUnit2Out"
        Me.chkUnit2Out.Size = New System.Drawing.Size(82, 18)
        Me.chkUnit2Out.TabIndex = 11
        Me.chkUnit2Out.Text = "Xuất đơn vị 1"
        Me.chkUnit2Out.UseVisualStyleBackColor = True
        '
        'chkUnit1Out
        '
        Me.chkUnit1Out.AutoSize = True
        Me.chkUnit1Out.Checked = True
        Me.chkUnit1Out.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnit1Out.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUnit1Out.ForeColor = System.Drawing.Color.Black
        Me.chkUnit1Out.Location = New System.Drawing.Point(294, 168)
        Me.chkUnit1Out.Name = "chkUnit1Out"
        Me.chkUnit1Out.Size = New System.Drawing.Size(82, 18)
        Me.chkUnit1Out.TabIndex = 8
        Me.chkUnit1Out.Text = "Xuất đơn vị 1"
        Me.chkUnit1Out.UseVisualStyleBackColor = True
        '
        'chkUnit2In
        '
        Me.chkUnit2In.AutoSize = True
        Me.chkUnit2In.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUnit2In.ForeColor = System.Drawing.Color.Black
        Me.chkUnit2In.Location = New System.Drawing.Point(195, 191)
        Me.chkUnit2In.Name = "chkUnit2In"
        Me.chkUnit2In.Size = New System.Drawing.Size(85, 18)
        Me.chkUnit2In.TabIndex = 10
        Me.chkUnit2In.Text = "Nhập đơn vị 1"
        Me.chkUnit2In.UseVisualStyleBackColor = True
        '
        'chkUnit1In
        '
        Me.chkUnit1In.AutoSize = True
        Me.chkUnit1In.Checked = True
        Me.chkUnit1In.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnit1In.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUnit1In.ForeColor = System.Drawing.Color.Black
        Me.chkUnit1In.Location = New System.Drawing.Point(195, 168)
        Me.chkUnit1In.Name = "chkUnit1In"
        Me.chkUnit1In.Size = New System.Drawing.Size(85, 18)
        Me.chkUnit1In.TabIndex = 7
        Me.chkUnit1In.Text = "Nhập đơn vị 1"
        Me.chkUnit1In.UseVisualStyleBackColor = True
        '
        'txtUnit2
        '
        Me.txtUnit2.DisplayMember = Nothing
        Me.txtUnit2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnit2.ForeColor = System.Drawing.Color.Black
        Me.txtUnit2.HeightOfList = 100
        Me.txtUnit2.Location = New System.Drawing.Point(108, 187)
        Me.txtUnit2.MaxLength = 20
        Me.txtUnit2.Name = "txtUnit2"
        Me.txtUnit2.Size = New System.Drawing.Size(75, 22)
        Me.txtUnit2.TabIndex = 9
        Me.txtUnit2.ValueMember = Nothing
        Me.txtUnit2.WidthOfList = 0
        '
        'lblUnit2
        '
        Me.lblUnit2.AutoSize = True
        Me.lblUnit2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit2.ForeColor = System.Drawing.Color.Black
        Me.lblUnit2.Location = New System.Drawing.Point(8, 190)
        Me.lblUnit2.Name = "lblUnit2"
        Me.lblUnit2.Size = New System.Drawing.Size(77, 14)
        Me.lblUnit2.TabIndex = 58
        Me.lblUnit2.Text = "Qui đổi đơn vị 2"
        '
        'txtUnit1
        '
        Me.txtUnit1.DisplayMember = Nothing
        Me.txtUnit1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnit1.ForeColor = System.Drawing.Color.Black
        Me.txtUnit1.HeightOfList = 100
        Me.txtUnit1.Location = New System.Drawing.Point(108, 166)
        Me.txtUnit1.MaxLength = 20
        Me.txtUnit1.Name = "txtUnit1"
        Me.txtUnit1.Size = New System.Drawing.Size(75, 22)
        Me.txtUnit1.TabIndex = 6
        Me.txtUnit1.ValueMember = ""
        Me.txtUnit1.WidthOfList = 0
        '
        'lblUnit1
        '
        Me.lblUnit1.AutoSize = True
        Me.lblUnit1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit1.ForeColor = System.Drawing.Color.Black
        Me.lblUnit1.Location = New System.Drawing.Point(8, 169)
        Me.lblUnit1.Name = "lblUnit1"
        Me.lblUnit1.Size = New System.Drawing.Size(77, 14)
        Me.lblUnit1.TabIndex = 57
        Me.lblUnit1.Text = "Qui đổi đơn vị 1"
        '
        'rad1Unit
        '
        Me.rad1Unit.AutoSize = True
        Me.rad1Unit.Checked = True
        Me.rad1Unit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad1Unit.ForeColor = System.Drawing.Color.Black
        Me.rad1Unit.Location = New System.Drawing.Point(106, 137)
        Me.rad1Unit.Name = "rad1Unit"
        Me.rad1Unit.Size = New System.Drawing.Size(94, 18)
        Me.rad1Unit.TabIndex = 5
        Me.rad1Unit.TabStop = True
        Me.rad1Unit.Text = "Theo đơn vị 1"
        Me.rad1Unit.UseVisualStyleBackColor = True
        '
        'rad2Unit
        '
        Me.rad2Unit.AutoSize = True
        Me.rad2Unit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad2Unit.ForeColor = System.Drawing.Color.Black
        Me.rad2Unit.Location = New System.Drawing.Point(219, 137)
        Me.rad2Unit.Name = "rad2Unit"
        Me.rad2Unit.Size = New System.Drawing.Size(94, 18)
        Me.rad2Unit.TabIndex = 4
        Me.rad2Unit.Text = "Theo đơn vị 2"
        Me.rad2Unit.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(314, 330)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 19
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Location = New System.Drawing.Point(248, 330)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(65, 24)
        Me.btnEdit.TabIndex = 18
        Me.btnEdit.Tag = "EDIT"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(182, 330)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(65, 24)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Tag = "BALO"
        Me.btnDelete.Text = "Xóa"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Location = New System.Drawing.Point(106, 330)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 16
        Me.btnAdd.Tag = "THUNG"
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        Me.txtNote.Location = New System.Drawing.Point(108, 84)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(313, 22)
        Me.txtNote.TabIndex = 3
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Black
        Me.lblNote.Location = New System.Drawing.Point(8, 88)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(48, 14)
        Me.lblNote.TabIndex = 4
        Me.lblNote.Text = "Ghi chú"
        '
        'txtOrigin
        '
        Me.txtOrigin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigin.ForeColor = System.Drawing.Color.Black
        Me.txtOrigin.Location = New System.Drawing.Point(108, 63)
        Me.txtOrigin.Name = "txtOrigin"
        Me.txtOrigin.Size = New System.Drawing.Size(313, 22)
        Me.txtOrigin.TabIndex = 2
        '
        'lblOrigin
        '
        Me.lblOrigin.AutoSize = True
        Me.lblOrigin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigin.ForeColor = System.Drawing.Color.Black
        Me.lblOrigin.Location = New System.Drawing.Point(8, 67)
        Me.lblOrigin.Name = "lblOrigin"
        Me.lblOrigin.Size = New System.Drawing.Size(50, 14)
        Me.lblOrigin.TabIndex = 4
        Me.lblOrigin.Text = "Xuất xứ"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(108, 42)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(313, 22)
        Me.txtName.TabIndex = 1
        '
        'lblCategoryName
        '
        Me.lblCategoryName.AutoSize = True
        Me.lblCategoryName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategoryName.ForeColor = System.Drawing.Color.Black
        Me.lblCategoryName.Location = New System.Drawing.Point(8, 46)
        Me.lblCategoryName.Name = "lblCategoryName"
        Me.lblCategoryName.Size = New System.Drawing.Size(64, 14)
        Me.lblCategoryName.TabIndex = 2
        Me.lblCategoryName.Text = "Tên hàng hóa"
        '
        'txtID
        '
        Me.txtID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(108, 21)
        Me.txtID.MaxLength = 20
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(139, 22)
        Me.txtID.TabIndex = 0
        '
        'lblCategoryID
        '
        Me.lblCategoryID.AutoSize = True
        Me.lblCategoryID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategoryID.ForeColor = System.Drawing.Color.Black
        Me.lblCategoryID.Location = New System.Drawing.Point(8, 23)
        Me.lblCategoryID.Name = "lblCategoryID"
        Me.lblCategoryID.Size = New System.Drawing.Size(57, 14)
        Me.lblCategoryID.TabIndex = 0
        Me.lblCategoryID.Text = "Mã hàng hóa"
        '
        'panLeft
        '
        Me.panLeft.BackColor = System.Drawing.Color.Transparent
        Me.panLeft.Controls.Add(Me.cboSearch)
        Me.panLeft.Controls.Add(Me.lsvCategoriesList)
        Me.panLeft.Controls.Add(Me.btnSearch)
        Me.panLeft.Controls.Add(Me.txtSearch)
        Me.panLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.panLeft.Location = New System.Drawing.Point(6, 36)
        Me.panLeft.Name = "panLeft"
        Me.panLeft.Size = New System.Drawing.Size(360, 373)
        Me.panLeft.TabIndex = 23
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(8, 323)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(101, 22)
        Me.cboSearch.TabIndex = 2
        '
        'lsvCategoriesList
        '
        Me.lsvCategoriesList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName})
        Me.lsvCategoriesList.FullRowSelect = True
        Me.lsvCategoriesList.GridLines = True
        Me.lsvCategoriesList.Location = New System.Drawing.Point(8, 6)
        Me.lsvCategoriesList.MultiSelect = False
        Me.lsvCategoriesList.Name = "lsvCategoriesList"
        Me.lsvCategoriesList.Size = New System.Drawing.Size(349, 309)
        Me.lsvCategoriesList.TabIndex = 1
        Me.lsvCategoriesList.UseCompatibleStateImageBehavior = False
        Me.lsvCategoriesList.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Tag = "ID"
        Me.colID.Text = "Mã hàng hóa"
        Me.colID.Width = 98
        '
        'colName
        '
        Me.colName.Tag = "Name"
        Me.colName.Text = "Tên hàng hóa"
        Me.colName.Width = 217
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(287, 322)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = "THUNG"
        Me.btnSearch.Text = "Tìm kiếm"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(115, 323)
        Me.txtSearch.MaxLength = 400
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(167, 22)
        Me.txtSearch.TabIndex = 3
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.lblCategoryList)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(821, 30)
        Me.panTop.TabIndex = 22
        '
        'lblCategoryList
        '
        Me.lblCategoryList.BackColor = System.Drawing.Color.Transparent
        Me.lblCategoryList.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategoryList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblCategoryList.Location = New System.Drawing.Point(2, 2)
        Me.lblCategoryList.Name = "lblCategoryList"
        Me.lblCategoryList.Size = New System.Drawing.Size(818, 24)
        Me.lblCategoryList.TabIndex = 0
        Me.lblCategoryList.Text = "Bảng mã vật tư hàng hóa"
        Me.lblCategoryList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.DropShadowEnabled = False
        Me.cMenuShortKey.Font = New System.Drawing.Font("Arial", 9.0!)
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
        Me.mnuShortKey_Edit.Text = "Bổ xung"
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
        Me.mnuShortKey_Pre.Text = "Quyển trước"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Next.Text = "Quyển sau"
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
        Me.mnuShortKey_App.Text = "Chứng từ ghi sổ"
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
        Me.mnuShortKey_Cancel.Text = "Hủy"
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
        Me.mnuShortKey_OK.Text = "Cho phép thêm"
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
        'lblNoteCategory
        '
        Me.lblNoteCategory.Enabled = False
        Me.lblNoteCategory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoteCategory.ForeColor = System.Drawing.Color.RosyBrown
        Me.lblNoteCategory.Location = New System.Drawing.Point(291, 272)
        Me.lblNoteCategory.Name = "lblNoteCategory"
        Me.lblNoteCategory.Size = New System.Drawing.Size(142, 42)
        Me.lblNoteCategory.TabIndex = 73
        Me.lblNoteCategory.Text = "Thông tin này phục vụ chi tiết trong bảng tính thuế GTGT đầu ra và đầu vào"
        '
        'frmCategoriesList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(833, 415)
        Me.Controls.Add(Me.panRight)
        Me.Controls.Add(Me.panLeft)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmCategoriesList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCategoriesList"
        Me.panRight.ResumeLayout(False)
        Me.grpDetailInfo.ResumeLayout(False)
        Me.grpDetailInfo.PerformLayout()
        Me.panLeft.ResumeLayout(False)
        Me.panLeft.PerformLayout()
        Me.panTop.ResumeLayout(False)
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panRight As System.Windows.Forms.Panel
    Friend WithEvents grpDetailInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtOrigin As System.Windows.Forms.TextBox
    Friend WithEvents lblOrigin As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblCategoryName As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblCategoryID As System.Windows.Forms.Label
    Friend WithEvents panLeft As System.Windows.Forms.Panel
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents lsvCategoriesList As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblCategoryList As System.Windows.Forms.Label
    Friend WithEvents rad1Unit As System.Windows.Forms.RadioButton
    Friend WithEvents rad2Unit As System.Windows.Forms.RadioButton
    Friend WithEvents chkUnit2Out As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnit1Out As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnit2In As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnit1In As System.Windows.Forms.CheckBox
    Friend WithEvents txtUnit2 As UserCtr.ListTextBox
    Friend WithEvents lblUnit2 As System.Windows.Forms.Label
    Friend WithEvents txtUnit1 As UserCtr.ListTextBox
    Friend WithEvents lblUnit1 As System.Windows.Forms.Label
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
    Friend WithEvents txtUnitIDSpec As UserCtr.ListTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkExportBySpec As System.Windows.Forms.CheckBox
    Friend WithEvents chkService As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsCode As System.Windows.Forms.CheckBox
    Friend WithEvents txtUnitIDwidth As UserCtr.ListTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUnitIDlength As UserCtr.ListTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkIsMaterial As System.Windows.Forms.CheckBox
    Friend WithEvents lblNoteCategory As System.Windows.Forms.Label
End Class
