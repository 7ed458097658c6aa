<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManagerMenu
    Inherits System.Windows.Forms.Form

    'Form ke thua (override) dispose de xoa cac thanh phan
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Bat buoc phai co cho thiet ke cua Windows Form
    Private components As System.ComponentModel.IContainer

    'Ghi chu: thu tuc duoc yeu cau boi Windows Form Designer
    'Co the dieu chinh no bang cach su dung Windows Form Designer.  
    'Dung dung sua no bang Code Editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.trv = New System.Windows.Forms.TreeView()
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertSiblingNodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.grpInformation = New System.Windows.Forms.GroupBox()
        Me.txtActionValue = New System.Windows.Forms.TextBox()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.txtOrderDisplay = New System.Windows.Forms.TextBox()
        Me.lblOrderDisplay = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtCommand = New System.Windows.Forms.TextBox()
        Me.lblCommand = New System.Windows.Forms.Label()
        Me.txtpicture = New System.Windows.Forms.TextBox()
        Me.lblPicture = New System.Windows.Forms.Label()
        Me.txtPrompt2 = New System.Windows.Forms.TextBox()
        Me.lblPrompt2 = New System.Windows.Forms.Label()
        Me.txtPrompt = New System.Windows.Forms.TextBox()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.txtParentID = New System.Windows.Forms.TextBox()
        Me.lblParentID = New System.Windows.Forms.Label()
        Me.txtItemID = New System.Windows.Forms.TextBox()
        Me.lblItemID = New System.Windows.Forms.Label()
        Me.grpRight = New System.Windows.Forms.GroupBox()
        Me.dgRight = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.cMenu.SuspendLayout()
        Me.grpInformation.SuspendLayout()
        Me.grpRight.SuspendLayout()
        CType(Me.dgRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'trv
        '
        Me.trv.AllowDrop = True
        Me.trv.ContextMenuStrip = Me.cMenu
        Me.trv.HideSelection = False
        Me.trv.Location = New System.Drawing.Point(11, 12)
        Me.trv.Name = "trv"
        Me.trv.Size = New System.Drawing.Size(490, 548)
        Me.trv.TabIndex = 0
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertNewToolStripMenuItem, Me.InsertSiblingNodeToolStripMenuItem, Me.EditToolStripMenuItem, Me.RemoveToolStripMenuItem, Me.InsertLineToolStripMenuItem})
        Me.cMenu.Name = "cMenu"
        Me.cMenu.Size = New System.Drawing.Size(213, 114)
        '
        'InsertNewToolStripMenuItem
        '
        Me.InsertNewToolStripMenuItem.Name = "InsertNewToolStripMenuItem"
        Me.InsertNewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.InsertNewToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.InsertNewToolStripMenuItem.Text = "Insert Children Node"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.RemoveToolStripMenuItem.Text = "Remove"
        '
        'InsertLineToolStripMenuItem
        '
        Me.InsertLineToolStripMenuItem.Name = "InsertLineToolStripMenuItem"
        Me.InsertLineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.InsertLineToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.InsertLineToolStripMenuItem.Text = "Line"
        '
        'InsertSiblingNodeToolStripMenuItem
        '
        Me.InsertSiblingNodeToolStripMenuItem.Name = "InsertSiblingNodeToolStripMenuItem"
        Me.InsertSiblingNodeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.InsertSiblingNodeToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.InsertSiblingNodeToolStripMenuItem.Text = "Insert Sibling Node"
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.Location = New System.Drawing.Point(16, 24)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(32, 14)
        Me.lblPath.TabIndex = 1
        Me.lblPath.Text = "Path:"
        '
        'txtPath
        '
        Me.txtPath.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPath.Location = New System.Drawing.Point(104, 20)
        Me.txtPath.Multiline = True
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(290, 78)
        Me.txtPath.TabIndex = 0
        '
        'grpInformation
        '
        Me.grpInformation.BackColor = System.Drawing.Color.Transparent
        Me.grpInformation.Controls.Add(Me.txtActionValue)
        Me.grpInformation.Controls.Add(Me.lblAction)
        Me.grpInformation.Controls.Add(Me.txtOrderDisplay)
        Me.grpInformation.Controls.Add(Me.lblOrderDisplay)
        Me.grpInformation.Controls.Add(Me.txtType)
        Me.grpInformation.Controls.Add(Me.lblType)
        Me.grpInformation.Controls.Add(Me.txtCommand)
        Me.grpInformation.Controls.Add(Me.lblCommand)
        Me.grpInformation.Controls.Add(Me.txtpicture)
        Me.grpInformation.Controls.Add(Me.lblPicture)
        Me.grpInformation.Controls.Add(Me.txtPrompt2)
        Me.grpInformation.Controls.Add(Me.lblPrompt2)
        Me.grpInformation.Controls.Add(Me.txtPrompt)
        Me.grpInformation.Controls.Add(Me.lblPrompt)
        Me.grpInformation.Controls.Add(Me.txtParentID)
        Me.grpInformation.Controls.Add(Me.lblParentID)
        Me.grpInformation.Controls.Add(Me.txtItemID)
        Me.grpInformation.Controls.Add(Me.lblItemID)
        Me.grpInformation.Controls.Add(Me.lblPath)
        Me.grpInformation.Controls.Add(Me.txtPath)
        Me.grpInformation.Location = New System.Drawing.Point(512, 10)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(406, 268)
        Me.grpInformation.TabIndex = 1
        Me.grpInformation.TabStop = False
        Me.grpInformation.Text = "Information"
        '
        'txtActionValue
        '
        Me.txtActionValue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtActionValue.Location = New System.Drawing.Point(104, 223)
        Me.txtActionValue.Name = "txtActionValue"
        Me.txtActionValue.ReadOnly = True
        Me.txtActionValue.Size = New System.Drawing.Size(100, 22)
        Me.txtActionValue.TabIndex = 9
        '
        'lblAction
        '
        Me.lblAction.Location = New System.Drawing.Point(15, 227)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(84, 14)
        Me.lblAction.TabIndex = 19
        Me.lblAction.Text = "Action Value:"
        '
        'txtOrderDisplay
        '
        Me.txtOrderDisplay.Location = New System.Drawing.Point(294, 202)
        Me.txtOrderDisplay.Name = "txtOrderDisplay"
        Me.txtOrderDisplay.Size = New System.Drawing.Size(100, 22)
        Me.txtOrderDisplay.TabIndex = 8
        '
        'lblOrderDisplay
        '
        Me.lblOrderDisplay.AutoSize = True
        Me.lblOrderDisplay.Location = New System.Drawing.Point(212, 206)
        Me.lblOrderDisplay.Name = "lblOrderDisplay"
        Me.lblOrderDisplay.Size = New System.Drawing.Size(78, 14)
        Me.lblOrderDisplay.TabIndex = 17
        Me.lblOrderDisplay.Text = "Order Display:"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(104, 202)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(100, 22)
        Me.txtType.TabIndex = 7
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(14, 205)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(90, 14)
        Me.lblType.TabIndex = 15
        Me.lblType.Text = "Type:"
        '
        'txtCommand
        '
        Me.txtCommand.Location = New System.Drawing.Point(104, 181)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(290, 22)
        Me.txtCommand.TabIndex = 6
        '
        'lblCommand
        '
        Me.lblCommand.Location = New System.Drawing.Point(14, 185)
        Me.lblCommand.Name = "lblCommand"
        Me.lblCommand.Size = New System.Drawing.Size(87, 14)
        Me.lblCommand.TabIndex = 13
        Me.lblCommand.Text = "Form Calling:"
        '
        'txtpicture
        '
        Me.txtpicture.Location = New System.Drawing.Point(104, 160)
        Me.txtpicture.Name = "txtpicture"
        Me.txtpicture.Size = New System.Drawing.Size(290, 22)
        Me.txtpicture.TabIndex = 5
        '
        'lblPicture
        '
        Me.lblPicture.Location = New System.Drawing.Point(14, 164)
        Me.lblPicture.Name = "lblPicture"
        Me.lblPicture.Size = New System.Drawing.Size(87, 14)
        Me.lblPicture.TabIndex = 11
        Me.lblPicture.Text = "Picture:"
        '
        'txtPrompt2
        '
        Me.txtPrompt2.Location = New System.Drawing.Point(104, 139)
        Me.txtPrompt2.Name = "txtPrompt2"
        Me.txtPrompt2.Size = New System.Drawing.Size(290, 22)
        Me.txtPrompt2.TabIndex = 4
        '
        'lblPrompt2
        '
        Me.lblPrompt2.Location = New System.Drawing.Point(14, 143)
        Me.lblPrompt2.Name = "lblPrompt2"
        Me.lblPrompt2.Size = New System.Drawing.Size(87, 14)
        Me.lblPrompt2.TabIndex = 9
        Me.lblPrompt2.Text = "Prompt2:"
        '
        'txtPrompt
        '
        Me.txtPrompt.Location = New System.Drawing.Point(104, 118)
        Me.txtPrompt.Name = "txtPrompt"
        Me.txtPrompt.Size = New System.Drawing.Size(290, 22)
        Me.txtPrompt.TabIndex = 3
        '
        'lblPrompt
        '
        Me.lblPrompt.Location = New System.Drawing.Point(14, 122)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(87, 14)
        Me.lblPrompt.TabIndex = 7
        Me.lblPrompt.Text = "Prompt:"
        '
        'txtParentID
        '
        Me.txtParentID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtParentID.Location = New System.Drawing.Point(294, 97)
        Me.txtParentID.Name = "txtParentID"
        Me.txtParentID.ReadOnly = True
        Me.txtParentID.Size = New System.Drawing.Size(100, 22)
        Me.txtParentID.TabIndex = 2
        '
        'lblParentID
        '
        Me.lblParentID.AutoSize = True
        Me.lblParentID.Location = New System.Drawing.Point(222, 101)
        Me.lblParentID.Name = "lblParentID"
        Me.lblParentID.Size = New System.Drawing.Size(59, 14)
        Me.lblParentID.TabIndex = 5
        Me.lblParentID.Text = "ParentID:"
        '
        'txtItemID
        '
        Me.txtItemID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtItemID.Location = New System.Drawing.Point(104, 97)
        Me.txtItemID.Name = "txtItemID"
        Me.txtItemID.ReadOnly = True
        Me.txtItemID.Size = New System.Drawing.Size(100, 22)
        Me.txtItemID.TabIndex = 1
        '
        'lblItemID
        '
        Me.lblItemID.Location = New System.Drawing.Point(14, 101)
        Me.lblItemID.Name = "lblItemID"
        Me.lblItemID.Size = New System.Drawing.Size(87, 14)
        Me.lblItemID.TabIndex = 3
        Me.lblItemID.Text = "ItemID:"
        '
        'grpRight
        '
        Me.grpRight.Controls.Add(Me.dgRight)
        Me.grpRight.Location = New System.Drawing.Point(512, 284)
        Me.grpRight.Name = "grpRight"
        Me.grpRight.Size = New System.Drawing.Size(406, 218)
        Me.grpRight.TabIndex = 2
        Me.grpRight.TabStop = False
        Me.grpRight.Text = "Rights"
        '
        'dgRight
        '
        Me.dgRight.AllowUserToAddRows = False
        Me.dgRight.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgRight.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgRight.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgRight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgRight.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRight.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.dgRight.Location = New System.Drawing.Point(11, 21)
        Me.dgRight.Name = "dgRight"
        Me.dgRight.RowHeadersWidth = 20
        Me.dgRight.Size = New System.Drawing.Size(383, 186)
        Me.dgRight.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Set"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 25
        '
        'Column2
        '
        Me.Column2.HeaderText = "ItemID"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "ItemName"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 150
        '
        'Column4
        '
        Me.Column4.HeaderText = "Value"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 60
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(566, 509)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 26)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(714, 509)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(788, 509)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 26)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(640, 509)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 26)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'frmManagerMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(930, 573)
        Me.Controls.Add(Me.trv)
        Me.Controls.Add(Me.grpRight)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnEdit)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmManagerMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Menu Manager"
        Me.cMenu.ResumeLayout(False)
        Me.grpInformation.ResumeLayout(False)
        Me.grpInformation.PerformLayout()
        Me.grpRight.ResumeLayout(False)
        CType(Me.dgRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents trv As System.Windows.Forms.TreeView
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents txtParentID As System.Windows.Forms.TextBox
    Friend WithEvents lblParentID As System.Windows.Forms.Label
    Friend WithEvents txtItemID As System.Windows.Forms.TextBox
    Friend WithEvents lblItemID As System.Windows.Forms.Label
    Friend WithEvents txtOrderDisplay As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderDisplay As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents lblCommand As System.Windows.Forms.Label
    Friend WithEvents txtpicture As System.Windows.Forms.TextBox
    Friend WithEvents lblPicture As System.Windows.Forms.Label
    Friend WithEvents txtPrompt2 As System.Windows.Forms.TextBox
    Friend WithEvents lblPrompt2 As System.Windows.Forms.Label
    Friend WithEvents txtPrompt As System.Windows.Forms.TextBox
    Friend WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents txtActionValue As System.Windows.Forms.TextBox
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents grpRight As System.Windows.Forms.GroupBox
    Friend WithEvents dgRight As System.Windows.Forms.DataGridView
    Friend WithEvents InsertSiblingNodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
