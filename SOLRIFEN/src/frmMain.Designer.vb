<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.tbr = New System.Windows.Forms.ToolStrip()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.staBar = New System.Windows.Forms.StatusStrip()
        Me.stalblCompanyInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblDateWorking = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblShortKey = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.staBar.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbr
        '
        Me.tbr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tbr.Location = New System.Drawing.Point(0, 24)
        Me.tbr.Name = "tbr"
        Me.tbr.Size = New System.Drawing.Size(1012, 25)
        Me.tbr.TabIndex = 0
        Me.tbr.Text = "ToolStrip1"
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1012, 24)
        Me.MenuStrip.TabIndex = 2
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "Elrilor"
        Me.NotifyIcon1.Visible = True
        '
        'staBar
        '
        Me.staBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.staBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.staBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stalblCompanyInfo, Me.stalblDate, Me.stalblUser, Me.stalblDateWorking, Me.stalblShortKey})
        Me.staBar.Location = New System.Drawing.Point(0, 718)
        Me.staBar.Name = "staBar"
        Me.staBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.staBar.Size = New System.Drawing.Size(1012, 22)
        Me.staBar.TabIndex = 4
        Me.staBar.Text = "StatusStrip1"
        Me.staBar.Visible = False
        '
        'stalblCompanyInfo
        '
        Me.stalblCompanyInfo.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.stalblCompanyInfo.Name = "stalblCompanyInfo"
        Me.stalblCompanyInfo.Size = New System.Drawing.Size(101, 17)
        Me.stalblCompanyInfo.Text = "Cty TNHH VALBETRA"
        Me.stalblCompanyInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stalblDate
        '
        Me.stalblDate.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.stalblDate.Name = "stalblDate"
        Me.stalblDate.Padding = New System.Windows.Forms.Padding(15, 0, 0, 0)
        Me.stalblDate.Size = New System.Drawing.Size(95, 17)
        Me.stalblDate.Text = "Ngày: 1-1-2010"
        '
        'stalblUser
        '
        Me.stalblUser.Name = "stalblUser"
        Me.stalblUser.Padding = New System.Windows.Forms.Padding(15, 0, 0, 0)
        Me.stalblUser.Size = New System.Drawing.Size(78, 17)
        Me.stalblUser.Text = "User: admin"
        '
        'stalblDateWorking
        '
        Me.stalblDateWorking.Name = "stalblDateWorking"
        Me.stalblDateWorking.Padding = New System.Windows.Forms.Padding(15, 0, 0, 0)
        Me.stalblDateWorking.Size = New System.Drawing.Size(85, 17)
        Me.stalblDateWorking.Text = "TimeWorking"
        '
        'stalblShortKey
        '
        Me.stalblShortKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stalblShortKey.Name = "stalblShortKey"
        Me.stalblShortKey.Padding = New System.Windows.Forms.Padding(15, 0, 0, 0)
        Me.stalblShortKey.Size = New System.Drawing.Size(62, 17)
        Me.stalblShortKey.Text = "shortkey"
        Me.stalblShortKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Location = New System.Drawing.Point(488, 677)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 13)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(450, 323)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(127, 58)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1012, 740)
        Me.Controls.Add(Me.staBar)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.tbr)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Menu = Me.MainMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM SaleManagement 2010 "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.staBar.ResumeLayout(False)
        Me.staBar.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents staBar As System.Windows.Forms.StatusStrip
    Friend WithEvents stalblCompanyInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stalblDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stalblUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stalblDateWorking As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stalblShortKey As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tbr As System.Windows.Forms.ToolStrip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
End Class
