<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployeeList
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
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblEmployeeList = New System.Windows.Forms.Label
        Me.panLeft = New System.Windows.Forms.Panel
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.lsvEmployeeList = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.panRight = New System.Windows.Forms.Panel
        Me.grpDetailInfo = New System.Windows.Forms.GroupBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblEmployeeName = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtTaxCode = New System.Windows.Forms.TextBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.lblTaxCode = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblTel = New System.Windows.Forms.Label
        Me.lblEmployeeID = New System.Windows.Forms.Label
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
        Me.panTop.SuspendLayout()
        Me.panLeft.SuspendLayout()
        Me.panRight.SuspendLayout()
        Me.grpDetailInfo.SuspendLayout()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(886, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 494)
        Me.Label4.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 494)
        Me.Label3.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 500)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(892, 6)
        Me.Label2.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(892, 6)
        Me.Label1.TabIndex = 4
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.lblEmployeeList)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(880, 34)
        Me.panTop.TabIndex = 8
        '
        'lblEmployeeList
        '
        Me.lblEmployeeList.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployeeList.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblEmployeeList.Location = New System.Drawing.Point(2, 2)
        Me.lblEmployeeList.Name = "lblEmployeeList"
        Me.lblEmployeeList.Size = New System.Drawing.Size(876, 28)
        Me.lblEmployeeList.TabIndex = 0
        Me.lblEmployeeList.Text = "NHÂN VIÊN"
        Me.lblEmployeeList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panLeft
        '
        Me.panLeft.BackColor = System.Drawing.Color.Transparent
        Me.panLeft.Controls.Add(Me.cboSearch)
        Me.panLeft.Controls.Add(Me.lsvEmployeeList)
        Me.panLeft.Controls.Add(Me.btnSearch)
        Me.panLeft.Controls.Add(Me.txtSearch)
        Me.panLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.panLeft.Location = New System.Drawing.Point(6, 40)
        Me.panLeft.Name = "panLeft"
        Me.panLeft.Size = New System.Drawing.Size(360, 460)
        Me.panLeft.TabIndex = 9
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(6, 433)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(103, 22)
        Me.cboSearch.TabIndex = 2
        '
        'lsvEmployeeList
        '
        Me.lsvEmployeeList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName})
        Me.lsvEmployeeList.FullRowSelect = True
        Me.lsvEmployeeList.GridLines = True
        Me.lsvEmployeeList.Location = New System.Drawing.Point(6, 6)
        Me.lsvEmployeeList.MultiSelect = False
        Me.lsvEmployeeList.Name = "lsvEmployeeList"
        Me.lsvEmployeeList.Size = New System.Drawing.Size(352, 421)
        Me.lsvEmployeeList.TabIndex = 1
        Me.lsvEmployeeList.UseCompatibleStateImageBehavior = False
        Me.lsvEmployeeList.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Tag = "QLBH_Branch.BranchName"
        Me.colID.Text = "Mã nv"
        Me.colID.Width = 100
        '
        'colName
        '
        Me.colName.Tag = "QLBH_Grant.Name"
        Me.colName.Text = "Tên nhân viên"
        Me.colName.Width = 229
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(287, 432)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = "TRUE"
        Me.btnSearch.Text = "Tìm"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(115, 433)
        Me.txtSearch.MaxLength = 400
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(167, 22)
        Me.txtSearch.TabIndex = 3
        '
        'panRight
        '
        Me.panRight.BackColor = System.Drawing.Color.Transparent
        Me.panRight.Controls.Add(Me.grpDetailInfo)
        Me.panRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.panRight.Location = New System.Drawing.Point(373, 40)
        Me.panRight.Name = "panRight"
        Me.panRight.Size = New System.Drawing.Size(513, 460)
        Me.panRight.TabIndex = 10
        '
        'grpDetailInfo
        '
        Me.grpDetailInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpDetailInfo.Controls.Add(Me.btnPrint)
        Me.grpDetailInfo.Controls.Add(Me.btnExit)
        Me.grpDetailInfo.Controls.Add(Me.btnEdit)
        Me.grpDetailInfo.Controls.Add(Me.btnDelete)
        Me.grpDetailInfo.Controls.Add(Me.txtAddress)
        Me.grpDetailInfo.Controls.Add(Me.btnAdd)
        Me.grpDetailInfo.Controls.Add(Me.lblAddress)
        Me.grpDetailInfo.Controls.Add(Me.txtNote)
        Me.grpDetailInfo.Controls.Add(Me.lblNote)
        Me.grpDetailInfo.Controls.Add(Me.txtName)
        Me.grpDetailInfo.Controls.Add(Me.lblEmployeeName)
        Me.grpDetailInfo.Controls.Add(Me.txtEmail)
        Me.grpDetailInfo.Controls.Add(Me.txtTaxCode)
        Me.grpDetailInfo.Controls.Add(Me.txtFax)
        Me.grpDetailInfo.Controls.Add(Me.lblEmail)
        Me.grpDetailInfo.Controls.Add(Me.txtTel)
        Me.grpDetailInfo.Controls.Add(Me.lblTaxCode)
        Me.grpDetailInfo.Controls.Add(Me.lblFax)
        Me.grpDetailInfo.Controls.Add(Me.txtID)
        Me.grpDetailInfo.Controls.Add(Me.lblTel)
        Me.grpDetailInfo.Controls.Add(Me.lblEmployeeID)
        Me.grpDetailInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailInfo.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpDetailInfo.Location = New System.Drawing.Point(9, 4)
        Me.grpDetailInfo.Name = "grpDetailInfo"
        Me.grpDetailInfo.Size = New System.Drawing.Size(498, 450)
        Me.grpDetailInfo.TabIndex = 0
        Me.grpDetailInfo.TabStop = False
        Me.grpDetailInfo.Text = "Thông tin chi tiết"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Location = New System.Drawing.Point(339, 161)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 11
        Me.btnPrint.Tag = "FALSE"
        Me.btnPrint.Text = "In DS"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(414, 161)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Location = New System.Drawing.Point(264, 161)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 10
        Me.btnEdit.Tag = "FALSE"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(189, 161)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Tag = "FALSE"
        Me.btnDelete.Text = "Xoá"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(116, 64)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(372, 22)
        Me.txtAddress.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Location = New System.Drawing.Point(114, 161)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 8
        Me.btnAdd.Tag = "FALSE"
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.Black
        Me.lblAddress.Location = New System.Drawing.Point(8, 69)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(42, 14)
        Me.lblAddress.TabIndex = 6
        Me.lblAddress.Text = "Địa chỉ"
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        Me.txtNote.Location = New System.Drawing.Point(116, 127)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(372, 22)
        Me.txtNote.TabIndex = 7
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Black
        Me.lblNote.Location = New System.Drawing.Point(8, 130)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(48, 14)
        Me.lblNote.TabIndex = 2
        Me.lblNote.Text = "Ghi chú"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(116, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(372, 22)
        Me.txtName.TabIndex = 1
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.AutoSize = True
        Me.lblEmployeeName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeName.ForeColor = System.Drawing.Color.Black
        Me.lblEmployeeName.Location = New System.Drawing.Point(8, 47)
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Size = New System.Drawing.Size(86, 14)
        Me.lblEmployeeName.TabIndex = 2
        Me.lblEmployeeName.Text = "Họ tên"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(349, 106)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(139, 22)
        Me.txtEmail.TabIndex = 6
        '
        'txtTaxCode
        '
        Me.txtTaxCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCode.ForeColor = System.Drawing.Color.Black
        Me.txtTaxCode.Location = New System.Drawing.Point(349, 85)
        Me.txtTaxCode.MaxLength = 100
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(139, 22)
        Me.txtTaxCode.TabIndex = 4
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.ForeColor = System.Drawing.Color.Black
        Me.txtFax.Location = New System.Drawing.Point(116, 106)
        Me.txtFax.MaxLength = 100
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(139, 22)
        Me.txtFax.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.Location = New System.Drawing.Point(265, 111)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(34, 14)
        Me.lblEmail.TabIndex = 0
        Me.lblEmail.Text = "Email"
        '
        'txtTel
        '
        Me.txtTel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel.ForeColor = System.Drawing.Color.Black
        Me.txtTel.Location = New System.Drawing.Point(116, 85)
        Me.txtTel.MaxLength = 100
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(139, 22)
        Me.txtTel.TabIndex = 3
        '
        'lblTaxCode
        '
        Me.lblTaxCode.AutoSize = True
        Me.lblTaxCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxCode.ForeColor = System.Drawing.Color.Black
        Me.lblTaxCode.Location = New System.Drawing.Point(265, 90)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(68, 14)
        Me.lblTaxCode.TabIndex = 0
        Me.lblTaxCode.Text = "Fax"
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.lblFax.Location = New System.Drawing.Point(8, 109)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(25, 14)
        Me.lblFax.TabIndex = 0
        Me.lblFax.Text = "Số CMND"
        '
        'txtID
        '
        Me.txtID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(116, 22)
        Me.txtID.MaxLength = 20
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(139, 22)
        Me.txtID.TabIndex = 0
        '
        'lblTel
        '
        Me.lblTel.AutoSize = True
        Me.lblTel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel.ForeColor = System.Drawing.Color.Black
        Me.lblTel.Location = New System.Drawing.Point(8, 90)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(62, 14)
        Me.lblTel.TabIndex = 0
        Me.lblTel.Text = "Số điện thoại"
        '
        'lblEmployeeID
        '
        Me.lblEmployeeID.AutoSize = True
        Me.lblEmployeeID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeID.ForeColor = System.Drawing.Color.Black
        Me.lblEmployeeID.Location = New System.Drawing.Point(8, 24)
        Me.lblEmployeeID.Name = "lblEmployeeID"
        Me.lblEmployeeID.Size = New System.Drawing.Size(79, 14)
        Me.lblEmployeeID.TabIndex = 0
        Me.lblEmployeeID.Text = "Mã nhân viên"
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
        Me.mnuShortKey_Add.Text = "Thêm mới"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Edit.Text = "Chỉnh sửa"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Delete.Text = "Xoá"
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
        Me.mnuShortKey_Pre.Text = "Trước"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Next.Text = "Tiếp theo"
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
        Me.mnuShortKey_App.Text = "Áp dụng"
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
        Me.mnuShortKey_Cancel.Text = "Không lưu"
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
        Me.mnuShortKey_AddDetail.Text = "Thêm dòng"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Xoá dòng hiện tại"
        '
        'frmEmployeeList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(892, 506)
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
        Me.Name = "frmEmployeeList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEmployeeList"
        Me.panTop.ResumeLayout(False)
        Me.panLeft.ResumeLayout(False)
        Me.panLeft.PerformLayout()
        Me.panRight.ResumeLayout(False)
        Me.grpDetailInfo.ResumeLayout(False)
        Me.grpDetailInfo.PerformLayout()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblEmployeeList As System.Windows.Forms.Label
    Friend WithEvents panLeft As System.Windows.Forms.Panel
    Friend WithEvents panRight As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents grpDetailInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployeeName As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployeeID As System.Windows.Forms.Label
    Friend WithEvents lsvEmployeeList As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxCode As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxCode As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cMenuShortKey As ContextMenuStrip
    Friend WithEvents mnuShortKey_Add As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Edit As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Delete As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Copy As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Pre As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Next As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Search As ToolStripMenuItem
    Friend WithEvents mnuShortKey_App As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Print As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Save As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Cancel As ToolStripMenuItem
    Friend WithEvents mnuShortKey_Exit As ToolStripMenuItem
    Friend WithEvents mnuShortKey_OK As ToolStripMenuItem
    Friend WithEvents mnuShortKey_AddDetail As ToolStripMenuItem
    Friend WithEvents mnuShortKey_DeleteDetail As ToolStripMenuItem
End Class
