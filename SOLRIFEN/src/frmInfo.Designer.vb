<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.lblDatabase = New System.Windows.Forms.Label()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.txtDatabase = New System.Windows.Forms.TextBox()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblServer.Location = New System.Drawing.Point(12, 15)
        Me.lblServer.Size = New System.Drawing.Size(100, 20)
        Me.lblServer.Text = "Máy chủ - Server"
        Me.lblDatabase.Location = New System.Drawing.Point(12, 41)
        Me.lblDatabase.Size = New System.Drawing.Size(100, 20)
        Me.lblDatabase.Text = "CSDL - Database"
        Me.lblUserID.Location = New System.Drawing.Point(12, 67)
        Me.lblUserID.Size = New System.Drawing.Size(100, 20)
        Me.lblUserID.Text = "Tài khoản - User"
        Me.lblPassword.Location = New System.Drawing.Point(12, 93)
        Me.lblPassword.Size = New System.Drawing.Size(100, 20)
        Me.lblPassword.Text = "Mật khẩu - Password"
        Me.txtServer.Location = New System.Drawing.Point(118, 12)
        Me.txtServer.Size = New System.Drawing.Size(180, 20)
        Me.txtServer.TabIndex = 0
        Me.txtDatabase.Location = New System.Drawing.Point(118, 38)
        Me.txtDatabase.Size = New System.Drawing.Size(180, 20)
        Me.txtDatabase.TabIndex = 1
        Me.txtUserID.Location = New System.Drawing.Point(118, 64)
        Me.txtUserID.Size = New System.Drawing.Size(180, 20)
        Me.txtUserID.TabIndex = 2
        Me.txtPassword.Location = New System.Drawing.Point(118, 90)
        Me.txtPassword.Size = New System.Drawing.Size(180, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        Me.btnOk.Location = New System.Drawing.Point(118, 120)
        Me.btnOk.Size = New System.Drawing.Size(85, 25)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "Đồng ý - OK"
        Me.btnExit.Location = New System.Drawing.Point(213, 120)
        Me.btnExit.Size = New System.Drawing.Size(85, 25)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "Thoát - Exit"
        Me.AcceptButton = Me.btnOk
        Me.ClientSize = New System.Drawing.Size(312, 157)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblServer, Me.lblDatabase, Me.lblUserID, Me.lblPassword, Me.txtServer, Me.txtDatabase, Me.txtUserID, Me.txtPassword, Me.btnOk, Me.btnExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kết nối dữ liệu - Connection"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents txtDatabase As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
