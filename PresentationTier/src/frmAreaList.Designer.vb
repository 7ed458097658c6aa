<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAreaList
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
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblAreaList = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panRight = New System.Windows.Forms.Panel
        Me.grpDetailInfo = New System.Windows.Forms.GroupBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblAreaName = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblAreaID = New System.Windows.Forms.Label
        Me.panLeft = New System.Windows.Forms.Panel
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.lsvList = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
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
        Me.panRight.SuspendLayout()
        Me.grpDetailInfo.SuspendLayout()
        Me.panLeft.SuspendLayout()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.lblAreaList)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(750, 30)
        Me.panTop.TabIndex = 17
        '
        'lblAreaList
        '
        Me.lblAreaList.BackColor = System.Drawing.Color.Transparent
        Me.lblAreaList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAreaList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblAreaList.Location = New System.Drawing.Point(2, 2)
        Me.lblAreaList.Name = "lblAreaList"
        Me.lblAreaList.Size = New System.Drawing.Size(746, 24)
        Me.lblAreaList.TabIndex = 0
        Me.lblAreaList.Text = "Khu vực"
        Me.lblAreaList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(756, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 327)
        Me.Label4.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 327)
        Me.Label3.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 333)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(762, 6)
        Me.Label2.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(762, 6)
        Me.Label1.TabIndex = 13
        '
        'panRight
        '
        Me.panRight.BackColor = System.Drawing.Color.Transparent
        Me.panRight.Controls.Add(Me.grpDetailInfo)
        Me.panRight.Location = New System.Drawing.Point(350, 36)
        Me.panRight.Name = "panRight"
        Me.panRight.Size = New System.Drawing.Size(405, 296)
        Me.panRight.TabIndex = 19
        '
        'grpDetailInfo
        '
        Me.grpDetailInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpDetailInfo.Controls.Add(Me.btnExit)
        Me.grpDetailInfo.Controls.Add(Me.btnEdit)
        Me.grpDetailInfo.Controls.Add(Me.btnDelete)
        Me.grpDetailInfo.Controls.Add(Me.btnAdd)
        Me.grpDetailInfo.Controls.Add(Me.txtNote)
        Me.grpDetailInfo.Controls.Add(Me.lblNote)
        Me.grpDetailInfo.Controls.Add(Me.txtName)
        Me.grpDetailInfo.Controls.Add(Me.lblAreaName)
        Me.grpDetailInfo.Controls.Add(Me.txtID)
        Me.grpDetailInfo.Controls.Add(Me.lblAreaID)
        Me.grpDetailInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailInfo.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpDetailInfo.Location = New System.Drawing.Point(11, 4)
        Me.grpDetailInfo.Name = "grpDetailInfo"
        Me.grpDetailInfo.Size = New System.Drawing.Size(387, 285)
        Me.grpDetailInfo.TabIndex = 0
        Me.grpDetailInfo.TabStop = False
        Me.grpDetailInfo.Text = "Thông tin đăng ký mã khu vực"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(291, 111)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 23)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Location = New System.Drawing.Point(225, 111)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(65, 23)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Tag = "EDIT"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(159, 111)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(65, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Tag = "DEL"
        Me.btnDelete.Text = "Xóa"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Location = New System.Drawing.Point(83, 111)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Tag = "ADD"
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        Me.txtNote.Location = New System.Drawing.Point(96, 68)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(277, 22)
        Me.txtNote.TabIndex = 2
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Black
        Me.lblNote.Location = New System.Drawing.Point(9, 72)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(48, 14)
        Me.lblNote.TabIndex = 4
        Me.lblNote.Text = "Ghi chú"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(96, 47)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(277, 22)
        Me.txtName.TabIndex = 1
        '
        'lblAreaName
        '
        Me.lblAreaName.AutoSize = True
        Me.lblAreaName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAreaName.ForeColor = System.Drawing.Color.Black
        Me.lblAreaName.Location = New System.Drawing.Point(8, 51)
        Me.lblAreaName.Name = "lblAreaName"
        Me.lblAreaName.Size = New System.Drawing.Size(77, 14)
        Me.lblAreaName.TabIndex = 2
        Me.lblAreaName.Text = "Tên khu vực"
        '
        'txtID
        '
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(96, 26)
        Me.txtID.MaxLength = 20
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(103, 22)
        Me.txtID.TabIndex = 0
        '
        'lblAreaID
        '
        Me.lblAreaID.AutoSize = True
        Me.lblAreaID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAreaID.ForeColor = System.Drawing.Color.Black
        Me.lblAreaID.Location = New System.Drawing.Point(8, 29)
        Me.lblAreaID.Name = "lblAreaID"
        Me.lblAreaID.Size = New System.Drawing.Size(70, 14)
        Me.lblAreaID.TabIndex = 0
        Me.lblAreaID.Text = "Mã khu vực"
        '
        'panLeft
        '
        Me.panLeft.BackColor = System.Drawing.Color.Transparent
        Me.panLeft.Controls.Add(Me.cboSearch)
        Me.panLeft.Controls.Add(Me.lsvList)
        Me.panLeft.Controls.Add(Me.btnSearch)
        Me.panLeft.Controls.Add(Me.txtSearch)
        Me.panLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.panLeft.Location = New System.Drawing.Point(6, 36)
        Me.panLeft.Name = "panLeft"
        Me.panLeft.Size = New System.Drawing.Size(342, 297)
        Me.panLeft.TabIndex = 18
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(8, 267)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(77, 22)
        Me.cboSearch.TabIndex = 2
        '
        'lsvList
        '
        Me.lsvList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName})
        Me.lsvList.FullRowSelect = True
        Me.lsvList.GridLines = True
        Me.lsvList.Location = New System.Drawing.Point(8, 9)
        Me.lsvList.MultiSelect = False
        Me.lsvList.Name = "lsvList"
        Me.lsvList.Size = New System.Drawing.Size(328, 250)
        Me.lsvList.TabIndex = 1
        Me.lsvList.UseCompatibleStateImageBehavior = False
        Me.lsvList.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Tag = "ID"
        Me.colID.Text = "Mã"
        Me.colID.Width = 73
        '
        'colName
        '
        Me.colName.Tag = "Name"
        Me.colName.Text = "Tên khu vực"
        Me.colName.Width = 225
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(266, 266)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = "ADD"
        Me.btnSearch.Text = "Tìm kiếm"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(91, 267)
        Me.txtSearch.MaxLength = 1000
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(169, 22)
        Me.txtSearch.TabIndex = 3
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
        Me.mnuShortKey_Copy.Text = "Nhân bản (Ctrl+Y)"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Pre.Text = "Previous (Shift+Left)"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Next.Text = "Next (Shift+Right)"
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
        Me.mnuShortKey_App.Text = "Chuẩn y (Ctrl+A)"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Print.Text = "In (Ctrl+P)"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Save.Text = "Ghi (Ctrl+S)"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Cancel.Text = "Bỏ qua (Ctrl+Z)"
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
        Me.mnuShortKey_OK.Text = "Kết thúc (Ctrl+K)"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_AddDetail.Text = "Thêm chi tiết (Ctrl+F4)"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Xóa chi tiết (Ctrl+F8)"
        '
        'frmAreaList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(762, 339)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.panRight)
        Me.Controls.Add(Me.panLeft)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAreaList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAreaList"
        Me.panTop.ResumeLayout(False)
        Me.panRight.ResumeLayout(False)
        Me.grpDetailInfo.ResumeLayout(False)
        Me.grpDetailInfo.PerformLayout()
        Me.panLeft.ResumeLayout(False)
        Me.panLeft.PerformLayout()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblAreaList As System.Windows.Forms.Label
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
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAreaName As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblAreaID As System.Windows.Forms.Label
    Friend WithEvents panLeft As System.Windows.Forms.Panel
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents lsvList As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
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
End Class
