<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePassWord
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
        Me.lblChangePassWord = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnAccept = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNewPass = New System.Windows.Forms.Label
        Me.lblOldPass = New System.Windows.Forms.Label
        Me.txtNewPass = New System.Windows.Forms.TextBox
        Me.txtOldPass = New System.Windows.Forms.TextBox
        Me.txtComfirm = New System.Windows.Forms.TextBox
        Me.lblRetypePass = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblChangePassWord
        '
        Me.lblChangePassWord.BackColor = System.Drawing.Color.SteelBlue
        Me.lblChangePassWord.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblChangePassWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangePassWord.ForeColor = System.Drawing.Color.White
        Me.lblChangePassWord.Location = New System.Drawing.Point(6, 6)
        Me.lblChangePassWord.Name = "lblChangePassWord"
        Me.lblChangePassWord.Size = New System.Drawing.Size(288, 25)
        Me.lblChangePassWord.TabIndex = 19
        Me.lblChangePassWord.Text = "CHANGE PASSWORD"
        Me.lblChangePassWord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(159, 130)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 23)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(61, 130)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(97, 23)
        Me.btnAccept.TabIndex = 3
        Me.btnAccept.Text = "&Accept"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(294, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 157)
        Me.Label4.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 157)
        Me.Label3.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 6)
        Me.Label2.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 6)
        Me.Label1.TabIndex = 15
        '
        'lblNewPass
        '
        Me.lblNewPass.AutoSize = True
        Me.lblNewPass.BackColor = System.Drawing.Color.Transparent
        Me.lblNewPass.Location = New System.Drawing.Point(18, 74)
        Me.lblNewPass.Name = "lblNewPass"
        Me.lblNewPass.Size = New System.Drawing.Size(80, 14)
        Me.lblNewPass.TabIndex = 22
        Me.lblNewPass.Text = "New PassWord"
        Me.lblNewPass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOldPass
        '
        Me.lblOldPass.AutoSize = True
        Me.lblOldPass.BackColor = System.Drawing.Color.Transparent
        Me.lblOldPass.Location = New System.Drawing.Point(18, 53)
        Me.lblOldPass.Name = "lblOldPass"
        Me.lblOldPass.Size = New System.Drawing.Size(74, 14)
        Me.lblOldPass.TabIndex = 23
        Me.lblOldPass.Text = "Old PassWord"
        Me.lblOldPass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNewPass
        '
        Me.txtNewPass.Location = New System.Drawing.Point(159, 70)
        Me.txtNewPass.Name = "txtNewPass"
        Me.txtNewPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPass.Size = New System.Drawing.Size(120, 22)
        Me.txtNewPass.TabIndex = 1
        '
        'txtOldPass
        '
        Me.txtOldPass.Location = New System.Drawing.Point(159, 49)
        Me.txtOldPass.Name = "txtOldPass"
        Me.txtOldPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPass.Size = New System.Drawing.Size(120, 22)
        Me.txtOldPass.TabIndex = 0
        '
        'txtComfirm
        '
        Me.txtComfirm.Location = New System.Drawing.Point(159, 91)
        Me.txtComfirm.Name = "txtComfirm"
        Me.txtComfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtComfirm.Size = New System.Drawing.Size(120, 22)
        Me.txtComfirm.TabIndex = 2
        '
        'lblRetypePass
        '
        Me.lblRetypePass.AutoSize = True
        Me.lblRetypePass.BackColor = System.Drawing.Color.Transparent
        Me.lblRetypePass.Location = New System.Drawing.Point(18, 95)
        Me.lblRetypePass.Name = "lblRetypePass"
        Me.lblRetypePass.Size = New System.Drawing.Size(127, 14)
        Me.lblRetypePass.TabIndex = 22
        Me.lblRetypePass.Text = "Retype New PassWord"
        Me.lblRetypePass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmChangePassWord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(300, 169)
        Me.Controls.Add(Me.lblRetypePass)
        Me.Controls.Add(Me.lblNewPass)
        Me.Controls.Add(Me.lblOldPass)
        Me.Controls.Add(Me.txtComfirm)
        Me.Controls.Add(Me.txtNewPass)
        Me.Controls.Add(Me.txtOldPass)
        Me.Controls.Add(Me.lblChangePassWord)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmChangePassWord"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmChangePassWord"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblChangePassWord As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNewPass As System.Windows.Forms.Label
    Friend WithEvents lblOldPass As System.Windows.Forms.Label
    Friend WithEvents txtNewPass As System.Windows.Forms.TextBox
    Friend WithEvents txtOldPass As System.Windows.Forms.TextBox
    Friend WithEvents txtComfirm As System.Windows.Forms.TextBox
    Friend WithEvents lblRetypePass As System.Windows.Forms.Label

End Class
