<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAbout = New System.Windows.Forms.Label()
        Me.lblSoftName = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblDesignBy = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblAddressFull = New System.Windows.Forms.Label()
        Me.lblTelFull = New System.Windows.Forms.Label()
        Me.lblFaxFull = New System.Windows.Forms.Label()
        Me.lblWebsiteFull = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblCopyRightFull = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(396, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 228)
        Me.Label4.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 228)
        Me.Label3.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 234)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(402, 6)
        Me.Label2.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(402, 6)
        Me.Label1.TabIndex = 19
        '
        'lblAbout
        '
        Me.lblAbout.BackColor = System.Drawing.Color.SteelBlue
        Me.lblAbout.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAbout.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbout.ForeColor = System.Drawing.Color.White
        Me.lblAbout.Location = New System.Drawing.Point(6, 6)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(390, 25)
        Me.lblAbout.TabIndex = 23
        Me.lblAbout.Text = "About"
        Me.lblAbout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSoftName
        '
        Me.lblSoftName.AutoSize = True
        Me.lblSoftName.BackColor = System.Drawing.Color.Transparent
        Me.lblSoftName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftName.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblSoftName.Location = New System.Drawing.Point(55, 36)
        Me.lblSoftName.Name = "lblSoftName"
        Me.lblSoftName.Size = New System.Drawing.Size(298, 16)
        Me.lblSoftName.TabIndex = 24
        Me.lblSoftName.Text = "Support By Example Solutions"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblVersion.Location = New System.Drawing.Point(156, 53)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(90, 14)
        Me.lblVersion.TabIndex = 25
        Me.lblVersion.Text = "Version : 1.00"
        '
        'lblDesignBy
        '
        Me.lblDesignBy.AutoSize = True
        Me.lblDesignBy.BackColor = System.Drawing.Color.Transparent
        Me.lblDesignBy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesignBy.ForeColor = System.Drawing.Color.Brown
        Me.lblDesignBy.Location = New System.Drawing.Point(18, 118)
        Me.lblDesignBy.Name = "lblDesignBy"
        Me.lblDesignBy.Size = New System.Drawing.Size(80, 16)
        Me.lblDesignBy.TabIndex = 26
        Me.lblDesignBy.Text = "Design By"
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCompanyName.Location = New System.Drawing.Point(19, 136)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(154, 16)
        Me.lblCompanyName.TabIndex = 27
        Me.lblCompanyName.Text = "EXAMPLE SOLUTIONS "
        '
        'lblAddressFull
        '
        Me.lblAddressFull.AutoSize = True
        Me.lblAddressFull.BackColor = System.Drawing.Color.Transparent
        Me.lblAddressFull.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAddressFull.Location = New System.Drawing.Point(19, 154)
        Me.lblAddressFull.Name = "lblAddressFull"
        Me.lblAddressFull.Size = New System.Drawing.Size(250, 14)
        Me.lblAddressFull.TabIndex = 28
        Me.lblAddressFull.Text = "Address - Hotline  0900000000 - 0900000001 "
        '
        'lblTelFull
        '
        Me.lblTelFull.AutoSize = True
        Me.lblTelFull.BackColor = System.Drawing.Color.Transparent
        Me.lblTelFull.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTelFull.Location = New System.Drawing.Point(19, 172)
        Me.lblTelFull.Name = "lblTelFull"
        Me.lblTelFull.Size = New System.Drawing.Size(212, 14)
        Me.lblTelFull.TabIndex = 29
        Me.lblTelFull.Text = "Facebook : support@example.example"
        '
        'lblFaxFull
        '
        Me.lblFaxFull.AutoSize = True
        Me.lblFaxFull.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxFull.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblFaxFull.Location = New System.Drawing.Point(19, 190)
        Me.lblFaxFull.Name = "lblFaxFull"
        Me.lblFaxFull.Size = New System.Drawing.Size(132, 14)
        Me.lblFaxFull.TabIndex = 30
        Me.lblFaxFull.Text = "Skype : example.support"
        '
        'lblWebsiteFull
        '
        Me.lblWebsiteFull.AutoSize = True
        Me.lblWebsiteFull.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsiteFull.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblWebsiteFull.Location = New System.Drawing.Point(19, 208)
        Me.lblWebsiteFull.Name = "lblWebsiteFull"
        Me.lblWebsiteFull.Size = New System.Drawing.Size(148, 14)
        Me.lblWebsiteFull.TabIndex = 30
        Me.lblWebsiteFull.Text = "Support 24/24 All Vietnam"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.ImageIndex = 1
        Me.btnExit.Location = New System.Drawing.Point(325, 206)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(67, 25)
        Me.btnExit.TabIndex = 31
        Me.btnExit.Text = "&Exit "
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'lblCopyRightFull
        '
        Me.lblCopyRightFull.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyRightFull.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyRightFull.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCopyRightFull.Location = New System.Drawing.Point(17, 86)
        Me.lblCopyRightFull.Name = "lblCopyRightFull"
        Me.lblCopyRightFull.Size = New System.Drawing.Size(362, 34)
        Me.lblCopyRightFull.TabIndex = 32
        Me.lblCopyRightFull.Text = "Làm phần mềm : C# , Vb.net , Java , kết nối với Webserver , lân cận , Smartphone " & _
            "Android and IPhone."
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(402, 240)
        Me.Controls.Add(Me.lblCopyRightFull)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblWebsiteFull)
        Me.Controls.Add(Me.lblFaxFull)
        Me.Controls.Add(Me.lblTelFull)
        Me.Controls.Add(Me.lblAddressFull)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.lblDesignBy)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblSoftName)
        Me.Controls.Add(Me.lblAbout)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAbout"
        Me.Text = "frmAbout"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents lblSoftName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDesignBy As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblAddressFull As System.Windows.Forms.Label
    Friend WithEvents lblTelFull As System.Windows.Forms.Label
    Friend WithEvents lblFaxFull As System.Windows.Forms.Label
    Friend WithEvents lblWebsiteFull As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblCopyRightFull As System.Windows.Forms.Label
End Class
