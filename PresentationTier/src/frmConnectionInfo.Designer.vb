<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnectionInfo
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblConnectInfo = New System.Windows.Forms.Label
        Me.lblServer2 = New System.Windows.Forms.Label
        Me.lblDatabase2 = New System.Windows.Forms.Label
        Me.lblUser2 = New System.Windows.Forms.Label
        Me.lblServer = New System.Windows.Forms.Label
        Me.lblDatabase = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(270, 6)
        Me.Label1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(270, 6)
        Me.Label2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 131)
        Me.Label3.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(264, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 131)
        Me.Label4.TabIndex = 3
        '
        'lblConnectInfo
        '
        Me.lblConnectInfo.BackColor = System.Drawing.Color.SteelBlue
        Me.lblConnectInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblConnectInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectInfo.ForeColor = System.Drawing.Color.White
        Me.lblConnectInfo.Location = New System.Drawing.Point(6, 6)
        Me.lblConnectInfo.Name = "lblConnectInfo"
        Me.lblConnectInfo.Size = New System.Drawing.Size(258, 25)
        Me.lblConnectInfo.TabIndex = 4
        Me.lblConnectInfo.Text = "Connection Information"
        Me.lblConnectInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblServer2
        '
        Me.lblServer2.AutoSize = True
        Me.lblServer2.BackColor = System.Drawing.Color.Transparent
        Me.lblServer2.Location = New System.Drawing.Point(23, 42)
        Me.lblServer2.Name = "lblServer2"
        Me.lblServer2.Size = New System.Drawing.Size(46, 14)
        Me.lblServer2.TabIndex = 5
        Me.lblServer2.Text = "Server :"
        '
        'lblDatabase2
        '
        Me.lblDatabase2.AutoSize = True
        Me.lblDatabase2.BackColor = System.Drawing.Color.Transparent
        Me.lblDatabase2.Location = New System.Drawing.Point(23, 63)
        Me.lblDatabase2.Name = "lblDatabase2"
        Me.lblDatabase2.Size = New System.Drawing.Size(61, 14)
        Me.lblDatabase2.TabIndex = 5
        Me.lblDatabase2.Text = "Database :"
        '
        'lblUser2
        '
        Me.lblUser2.AutoSize = True
        Me.lblUser2.BackColor = System.Drawing.Color.Transparent
        Me.lblUser2.Location = New System.Drawing.Point(23, 84)
        Me.lblUser2.Name = "lblUser2"
        Me.lblUser2.Size = New System.Drawing.Size(31, 14)
        Me.lblUser2.TabIndex = 5
        Me.lblUser2.Text = "User :"
        '
        'lblServer
        '
        Me.lblServer.BackColor = System.Drawing.Color.Transparent
        Me.lblServer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServer.Location = New System.Drawing.Point(99, 42)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(157, 14)
        Me.lblServer.TabIndex = 5
        Me.lblServer.Text = "                          "
        '
        'lblDatabase
        '
        Me.lblDatabase.BackColor = System.Drawing.Color.Transparent
        Me.lblDatabase.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabase.Location = New System.Drawing.Point(99, 63)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(157, 14)
        Me.lblDatabase.TabIndex = 5
        Me.lblDatabase.Text = "                          "
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(99, 84)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(157, 14)
        Me.lblUser.TabIndex = 5
        Me.lblUser.Text = "                          "
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(181, 108)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(77, 23)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "&Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmConnectionInfo
        '
        Me.AcceptButton = Me.btnExit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(270, 143)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblUser2)
        Me.Controls.Add(Me.lblDatabase2)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.lblServer)
        Me.Controls.Add(Me.lblServer2)
        Me.Controls.Add(Me.lblConnectInfo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmConnectionInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmConnectionInfo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblConnectInfo As System.Windows.Forms.Label
    Friend WithEvents lblServer2 As System.Windows.Forms.Label
    Friend WithEvents lblDatabase2 As System.Windows.Forms.Label
    Friend WithEvents lblUser2 As System.Windows.Forms.Label
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
