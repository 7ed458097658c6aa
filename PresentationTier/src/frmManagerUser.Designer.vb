<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManagerUser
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grpListUser = New System.Windows.Forms.GroupBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnViewRight = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSetPass = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lsv = New System.Windows.Forms.ListView
        Me.colUserName = New System.Windows.Forms.ColumnHeader
        Me.colFullName = New System.Windows.Forms.ColumnHeader
        Me.grpInformation = New System.Windows.Forms.GroupBox
        Me.chkIsHidePrice = New System.Windows.Forms.CheckBox
        Me.chkIsEditCode = New System.Windows.Forms.CheckBox
        Me.dgStore = New UserCtr.DataGridView
        Me.colStoreID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBranchName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.lblViewDataBranchOther = New System.Windows.Forms.Label
        Me.cboStore = New System.Windows.Forms.ComboBox
        Me.lblOfBranch = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.lblPass2 = New System.Windows.Forms.Label
        Me.lblPass1 = New System.Windows.Forms.Label
        Me.txtComfirm = New System.Windows.Forms.TextBox
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.txtFullName = New System.Windows.Forms.TextBox
        Me.lblFullName = New System.Windows.Forms.Label
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.lblUserName = New System.Windows.Forms.Label
        Me.grpListUser.SuspendLayout()
        Me.grpInformation.SuspendLayout()
        CType(Me.dgStore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpListUser
        '
        Me.grpListUser.BackColor = System.Drawing.Color.Transparent
        Me.grpListUser.Controls.Add(Me.btnEdit)
        Me.grpListUser.Controls.Add(Me.btnExit)
        Me.grpListUser.Controls.Add(Me.btnViewRight)
        Me.grpListUser.Controls.Add(Me.btnDelete)
        Me.grpListUser.Controls.Add(Me.btnSetPass)
        Me.grpListUser.Controls.Add(Me.btnAdd)
        Me.grpListUser.Controls.Add(Me.lsv)
        Me.grpListUser.Location = New System.Drawing.Point(8, 11)
        Me.grpListUser.Name = "grpListUser"
        Me.grpListUser.Size = New System.Drawing.Size(467, 383)
        Me.grpListUser.TabIndex = 0
        Me.grpListUser.TabStop = False
        Me.grpListUser.Text = "Danh sách"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(78, 350)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(66, 25)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Tag = "0"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(390, 350)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(67, 25)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Xóa"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnViewRight
        '
        Me.btnViewRight.Location = New System.Drawing.Point(315, 350)
        Me.btnViewRight.Name = "btnViewRight"
        Me.btnViewRight.Size = New System.Drawing.Size(75, 25)
        Me.btnViewRight.TabIndex = 5
        Me.btnViewRight.Tag = "0"
        Me.btnViewRight.Text = "Mật khẩu"
        Me.btnViewRight.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(144, 350)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 25)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Tag = "1"
        Me.btnDelete.Text = "Thêm"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnSetPass
        '
        Me.btnSetPass.Location = New System.Drawing.Point(206, 350)
        Me.btnSetPass.Name = "btnSetPass"
        Me.btnSetPass.Size = New System.Drawing.Size(109, 25)
        Me.btnSetPass.TabIndex = 4
        Me.btnSetPass.Tag = "0"
        Me.btnSetPass.Text = "Danh mục quyền"
        Me.btnSetPass.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(8, 350)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(70, 25)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Tag = "0"
        Me.btnAdd.Text = "Cập nhật"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lsv
        '
        Me.lsv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUserName, Me.colFullName})
        Me.lsv.FullRowSelect = True
        Me.lsv.GridLines = True
        Me.lsv.Location = New System.Drawing.Point(8, 21)
        Me.lsv.MultiSelect = False
        Me.lsv.Name = "lsv"
        Me.lsv.Size = New System.Drawing.Size(451, 321)
        Me.lsv.TabIndex = 0
        Me.lsv.Tag = ""
        Me.lsv.UseCompatibleStateImageBehavior = False
        Me.lsv.View = System.Windows.Forms.View.Details
        '
        'colUserName
        '
        Me.colUserName.Tag = "0"
        Me.colUserName.Text = "Tên truy cập"
        Me.colUserName.Width = 134
        '
        'colFullName
        '
        Me.colFullName.Tag = "1"
        Me.colFullName.Text = "Họ tên"
        Me.colFullName.Width = 287
        '
        'grpInformation
        '
        Me.grpInformation.BackColor = System.Drawing.Color.Transparent
        Me.grpInformation.Controls.Add(Me.chkIsHidePrice)
        Me.grpInformation.Controls.Add(Me.chkIsEditCode)
        Me.grpInformation.Controls.Add(Me.dgStore)
        Me.grpInformation.Controls.Add(Me.lblViewDataBranchOther)
        Me.grpInformation.Controls.Add(Me.cboStore)
        Me.grpInformation.Controls.Add(Me.lblOfBranch)
        Me.grpInformation.Controls.Add(Me.btnCancel)
        Me.grpInformation.Controls.Add(Me.btnSave)
        Me.grpInformation.Controls.Add(Me.lblPass2)
        Me.grpInformation.Controls.Add(Me.lblPass1)
        Me.grpInformation.Controls.Add(Me.txtComfirm)
        Me.grpInformation.Controls.Add(Me.txtPass)
        Me.grpInformation.Controls.Add(Me.txtFullName)
        Me.grpInformation.Controls.Add(Me.lblFullName)
        Me.grpInformation.Controls.Add(Me.txtUserID)
        Me.grpInformation.Controls.Add(Me.lblUserName)
        Me.grpInformation.Location = New System.Drawing.Point(482, 11)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(313, 383)
        Me.grpInformation.TabIndex = 1
        Me.grpInformation.TabStop = False
        Me.grpInformation.Text = "Thông tin"
        '
        'chkIsHidePrice
        '
        Me.chkIsHidePrice.AutoSize = True
        Me.chkIsHidePrice.Location = New System.Drawing.Point(115, 163)
        Me.chkIsHidePrice.Name = "chkIsHidePrice"
        Me.chkIsHidePrice.Size = New System.Drawing.Size(165, 18)
        Me.chkIsHidePrice.TabIndex = 21
        Me.chkIsHidePrice.Text = "Cho phép chỉnh sửa mã sỉ"
        Me.chkIsHidePrice.UseVisualStyleBackColor = True
        '
        'chkIsEditCode
        '
        Me.chkIsEditCode.AutoSize = True
        Me.chkIsEditCode.Location = New System.Drawing.Point(115, 139)
        Me.chkIsEditCode.Name = "chkIsEditCode"
        Me.chkIsEditCode.Size = New System.Drawing.Size(161, 18)
        Me.chkIsEditCode.TabIndex = 19
        Me.chkIsEditCode.Text = "Ẩn giá hàng trên phiếu in"
        Me.chkIsEditCode.UseVisualStyleBackColor = True
        '
        'dgStore
        '
        Me.dgStore.AllowUserToAddRows = False
        Me.dgStore.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.AliceBlue
        Me.dgStore.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgStore.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgStore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Time New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgStore.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgStore.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgStore.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStoreID, Me.colBranchName, Me.colSelect})
        Me.dgStore.EnableHeadersVisualStyles = False
        Me.dgStore.Location = New System.Drawing.Point(11, 208)
        Me.dgStore.MergeHeader = False
        Me.dgStore.Name = "dgStore"
        Me.dgStore.OrderOfEnterKeys = ""
        Me.dgStore.RowHeadersWidth = 31
        Me.dgStore.Size = New System.Drawing.Size(290, 134)
        Me.dgStore.TabIndex = 17
        '
        'colStoreID
        '
        Me.colStoreID.DataPropertyName = "StoreID"
        Me.colStoreID.HeaderText = "Mã chuỗi"
        Me.colStoreID.Name = "colStoreID"
        Me.colStoreID.ReadOnly = True
        Me.colStoreID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colStoreID.Visible = False
        Me.colStoreID.Width = 90
        '
        'colBranchName
        '
        Me.colBranchName.DataPropertyName = "StoreName"
        Me.colBranchName.HeaderText = "Tên chuỗi"
        Me.colBranchName.Name = "colBranchName"
        Me.colBranchName.ReadOnly = True
        Me.colBranchName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBranchName.Width = 190
        '
        'colSelect
        '
        Me.colSelect.HeaderText = "Chọn"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Width = 60
        '
        'lblViewDataBranchOther
        '
        Me.lblViewDataBranchOther.AutoSize = True
        Me.lblViewDataBranchOther.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblViewDataBranchOther.Location = New System.Drawing.Point(8, 191)
        Me.lblViewDataBranchOther.Name = "lblViewDataBranchOther"
        Me.lblViewDataBranchOther.Size = New System.Drawing.Size(252, 14)
        Me.lblViewDataBranchOther.TabIndex = 18
        Me.lblViewDataBranchOther.Text = "Cho phép xem chứng từ này ở các cửa hàng khác"
        '
        'cboStore
        '
        Me.cboStore.DropDownHeight = 150
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.IntegralHeight = False
        Me.cboStore.ItemHeight = 14
        Me.cboStore.Location = New System.Drawing.Point(116, 107)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(186, 22)
        Me.cboStore.TabIndex = 15
        '
        'lblOfBranch
        '
        Me.lblOfBranch.AutoSize = True
        Me.lblOfBranch.Location = New System.Drawing.Point(8, 111)
        Me.lblOfBranch.Name = "lblOfBranch"
        Me.lblOfBranch.Size = New System.Drawing.Size(97, 14)
        Me.lblOfBranch.TabIndex = 16
        Me.lblOfBranch.Text = "Chuỗi quản lý:"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(217, 350)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Thoát"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(152, 350)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 25)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Bỏ qua"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblPass2
        '
        Me.lblPass2.AutoSize = True
        Me.lblPass2.Location = New System.Drawing.Point(8, 88)
        Me.lblPass2.Name = "lblPass2"
        Me.lblPass2.Size = New System.Drawing.Size(104, 14)
        Me.lblPass2.TabIndex = 4
        Me.lblPass2.Text = "Xác nhận mật khẩu :"
        Me.lblPass2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPass1
        '
        Me.lblPass1.AutoSize = True
        Me.lblPass1.Location = New System.Drawing.Point(8, 67)
        Me.lblPass1.Name = "lblPass1"
        Me.lblPass1.Size = New System.Drawing.Size(57, 14)
        Me.lblPass1.TabIndex = 4
        Me.lblPass1.Text = "Mật khẩu :"
        Me.lblPass1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComfirm
        '
        Me.txtComfirm.Location = New System.Drawing.Point(115, 84)
        Me.txtComfirm.Name = "txtComfirm"
        Me.txtComfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtComfirm.Size = New System.Drawing.Size(186, 22)
        Me.txtComfirm.TabIndex = 3
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(115, 63)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(186, 22)
        Me.txtPass.TabIndex = 2
        '
        'txtFullName
        '
        Me.txtFullName.Location = New System.Drawing.Point(115, 42)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(186, 22)
        Me.txtFullName.TabIndex = 1
        '
        'lblFullName
        '
        Me.lblFullName.AutoSize = True
        Me.lblFullName.Location = New System.Drawing.Point(8, 46)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Size = New System.Drawing.Size(45, 14)
        Me.lblFullName.TabIndex = 2
        Me.lblFullName.Text = "Họ tên"
        Me.lblFullName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(115, 21)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(186, 22)
        Me.txtUserID.TabIndex = 0
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(8, 25)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(91, 14)
        Me.lblUserName.TabIndex = 0
        Me.lblUserName.Text = "Tên truy cập"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmManagerUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(803, 401)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.grpListUser)
        Me.Font = New System.Drawing.Font("Time New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmManagerUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmManagerUser"
        Me.grpListUser.ResumeLayout(False)
        Me.grpInformation.ResumeLayout(False)
        Me.grpInformation.PerformLayout()
        CType(Me.dgStore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpListUser As System.Windows.Forms.GroupBox
    Friend WithEvents lsv As System.Windows.Forms.ListView
    Friend WithEvents colUserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFullName As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblPass2 As System.Windows.Forms.Label
    Friend WithEvents lblPass1 As System.Windows.Forms.Label
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents lblFullName As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents btnViewRight As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSetPass As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtComfirm As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents dgStore As UserCtr.DataGridView
    Friend WithEvents colStoreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBranchName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lblViewDataBranchOther As System.Windows.Forms.Label
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents lblOfBranch As System.Windows.Forms.Label
    Friend WithEvents chkIsEditCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsHidePrice As System.Windows.Forms.CheckBox
End Class
