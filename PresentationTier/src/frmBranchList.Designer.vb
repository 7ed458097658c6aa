<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBranchList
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
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblBranchList = New System.Windows.Forms.Label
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
        Me.txtSign = New System.Windows.Forms.TextBox
        Me.lblSign = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblBranchName = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblBranchID = New System.Windows.Forms.Label
        Me.panLeft = New System.Windows.Forms.Panel
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.lsvBranchList = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.panTop.SuspendLayout()
        Me.panRight.SuspendLayout()
        Me.grpDetailInfo.SuspendLayout()
        Me.panLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.lblBranchList)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(750, 30)
        Me.panTop.TabIndex = 17
        '
        'lblBranchList
        '
        Me.lblBranchList.BackColor = System.Drawing.Color.Transparent
        Me.lblBranchList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblBranchList.Location = New System.Drawing.Point(2, 2)
        Me.lblBranchList.Name = "lblBranchList"
        Me.lblBranchList.Size = New System.Drawing.Size(746, 24)
        Me.lblBranchList.TabIndex = 0
        Me.lblBranchList.Text = "Quản lý thông tin chi nhánh"
        Me.lblBranchList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.grpDetailInfo.Controls.Add(Me.txtSign)
        Me.grpDetailInfo.Controls.Add(Me.lblSign)
        Me.grpDetailInfo.Controls.Add(Me.txtName)
        Me.grpDetailInfo.Controls.Add(Me.lblBranchName)
        Me.grpDetailInfo.Controls.Add(Me.txtID)
        Me.grpDetailInfo.Controls.Add(Me.lblBranchID)
        Me.grpDetailInfo.Location = New System.Drawing.Point(11, 4)
        Me.grpDetailInfo.Name = "grpDetailInfo"
        Me.grpDetailInfo.Size = New System.Drawing.Size(387, 285)
        Me.grpDetailInfo.TabIndex = 0
        Me.grpDetailInfo.TabStop = False
        Me.grpDetailInfo.Text = "Thông tin chi nhánh"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(291, 119)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 23)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(225, 119)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(65, 23)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Tag = "Del"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(159, 119)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(65, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Tag = "Del"
        Me.btnDelete.Text = "Xóa"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(83, 119)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Tag = "Ref"
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtSign
        '
        Me.txtSign.Location = New System.Drawing.Point(96, 63)
        Me.txtSign.Name = "txtSign"
        Me.txtSign.Size = New System.Drawing.Size(103, 22)
        Me.txtSign.TabIndex = 2
        '
        'lblSign
        '
        Me.lblSign.AutoSize = True
        Me.lblSign.Location = New System.Drawing.Point(8, 67)
        Me.lblSign.Name = "lblSign"
        Me.lblSign.Size = New System.Drawing.Size(74, 14)
        Me.lblSign.TabIndex = 4
        Me.lblSign.Text = "Kí hiệu"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(96, 42)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(277, 22)
        Me.txtName.TabIndex = 1
        '
        'lblBranchName
        '
        Me.lblBranchName.AutoSize = True
        Me.lblBranchName.Location = New System.Drawing.Point(8, 46)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(86, 14)
        Me.lblBranchName.TabIndex = 2
        Me.lblBranchName.Text = "Tên chi nhánh"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(96, 21)
        Me.txtID.MaxLength = 20
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(103, 22)
        Me.txtID.TabIndex = 0
        '
        'lblBranchID
        '
        Me.lblBranchID.AutoSize = True
        Me.lblBranchID.Location = New System.Drawing.Point(8, 23)
        Me.lblBranchID.Name = "lblBranchID"
        Me.lblBranchID.Size = New System.Drawing.Size(79, 14)
        Me.lblBranchID.TabIndex = 0
        Me.lblBranchID.Text = "Mã chi nhánh"
        '
        'panLeft
        '
        Me.panLeft.BackColor = System.Drawing.Color.Transparent
        Me.panLeft.Controls.Add(Me.cboSearch)
        Me.panLeft.Controls.Add(Me.lsvBranchList)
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
        'lsvBranchList
        '
        Me.lsvBranchList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName})
        Me.lsvBranchList.FullRowSelect = True
        Me.lsvBranchList.GridLines = True
        Me.lsvBranchList.Location = New System.Drawing.Point(8, 9)
        Me.lsvBranchList.MultiSelect = False
        Me.lsvBranchList.Name = "lsvBranchList"
        Me.lsvBranchList.Size = New System.Drawing.Size(328, 250)
        Me.lsvBranchList.TabIndex = 1
        Me.lsvBranchList.UseCompatibleStateImageBehavior = False
        Me.lsvBranchList.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Tag = "BranchID"
        Me.colID.Text = "Mã"
        Me.colID.Width = 73
        '
        'colName
        '
        Me.colName.Tag = "BranchName"
        Me.colName.Text = "Chi nhánh"
        Me.colName.Width = 225
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(266, 266)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = "Ref"
        Me.btnSearch.Text = "Tìm"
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
        'frmBranchList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(762, 339)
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
        Me.Name = "frmBranchList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmBranchList"
        Me.panTop.ResumeLayout(False)
        Me.panRight.ResumeLayout(False)
        Me.grpDetailInfo.ResumeLayout(False)
        Me.grpDetailInfo.PerformLayout()
        Me.panLeft.ResumeLayout(False)
        Me.panLeft.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblBranchList As System.Windows.Forms.Label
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
    Friend WithEvents txtSign As System.Windows.Forms.TextBox
    Friend WithEvents lblSign As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblBranchName As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblBranchID As System.Windows.Forms.Label
    Friend WithEvents panLeft As System.Windows.Forms.Panel
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents lsvBranchList As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
End Class
