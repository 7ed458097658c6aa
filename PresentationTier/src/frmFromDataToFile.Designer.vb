<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFromDataToFile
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblFromDataToFile = New System.Windows.Forms.Label
        Me.btnSaveFolder = New System.Windows.Forms.Button
        Me.btnAccept = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.radAll = New System.Windows.Forms.RadioButton
        Me.radByTime = New System.Windows.Forms.RadioButton
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.folderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.datToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.datFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.chkGetOpenData = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(6, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(541, 6)
        Me.Label2.TabIndex = 43
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 172)
        Me.Label3.TabIndex = 44
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(547, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 172)
        Me.Label4.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(553, 6)
        Me.Label1.TabIndex = 42
        '
        'lblFromDataToFile
        '
        Me.lblFromDataToFile.AutoSize = True
        Me.lblFromDataToFile.BackColor = System.Drawing.Color.Transparent
        Me.lblFromDataToFile.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDataToFile.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblFromDataToFile.Location = New System.Drawing.Point(180, 14)
        Me.lblFromDataToFile.Name = "lblFromDataToFile"
        Me.lblFromDataToFile.Size = New System.Drawing.Size(207, 21)
        Me.lblFromDataToFile.TabIndex = 46
        Me.lblFromDataToFile.Text = "lblFromDataToFile"
        '
        'btnSaveFolder
        '
        Me.btnSaveFolder.Location = New System.Drawing.Point(408, 108)
        Me.btnSaveFolder.Name = "btnSaveFolder"
        Me.btnSaveFolder.Size = New System.Drawing.Size(130, 24)
        Me.btnSaveFolder.TabIndex = 48
        Me.btnSaveFolder.Text = "btnSaveFolder"
        Me.btnSaveFolder.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(180, 141)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(98, 24)
        Me.btnAccept.TabIndex = 49
        Me.btnAccept.Text = "btnAccept"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(279, 141)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 50
        Me.btnExit.Text = "btnExit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.BackColor = System.Drawing.Color.Transparent
        Me.radAll.Location = New System.Drawing.Point(16, 78)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(60, 18)
        Me.radAll.TabIndex = 51
        Me.radAll.Text = "radAll"
        Me.radAll.UseVisualStyleBackColor = False
        '
        'radByTime
        '
        Me.radByTime.AutoSize = True
        Me.radByTime.BackColor = System.Drawing.Color.Transparent
        Me.radByTime.Checked = True
        Me.radByTime.Location = New System.Drawing.Point(96, 78)
        Me.radByTime.Name = "radByTime"
        Me.radByTime.Size = New System.Drawing.Size(105, 18)
        Me.radByTime.TabIndex = 51
        Me.radByTime.TabStop = True
        Me.radByTime.Text = "radByTime"
        Me.radByTime.UseVisualStyleBackColor = False
        '
        'txtPath
        '
        Me.txtPath.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPath.Location = New System.Drawing.Point(16, 109)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(384, 22)
        Me.txtPath.TabIndex = 56
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.datToDate)
        Me.GroupBox1.Controls.Add(Me.lblToDate)
        Me.GroupBox1.Controls.Add(Me.datFromDate)
        Me.GroupBox1.Controls.Add(Me.lblFromDate)
        Me.GroupBox1.Location = New System.Drawing.Point(200, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 35)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'datToDate
        '
        Me.datToDate.CustomFormat = "MM/yyyy"
        Me.datToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datToDate.Location = New System.Drawing.Point(234, 10)
        Me.datToDate.Name = "datToDate"
        Me.datToDate.Size = New System.Drawing.Size(100, 22)
        Me.datToDate.TabIndex = 59
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(170, 14)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 58
        Me.lblToDate.Text = "lblToDate"
        '
        'datFromDate
        '
        Me.datFromDate.CustomFormat = "MM/yyyy"
        Me.datFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datFromDate.Location = New System.Drawing.Point(63, 10)
        Me.datFromDate.Name = "datFromDate"
        Me.datFromDate.Size = New System.Drawing.Size(100, 22)
        Me.datFromDate.TabIndex = 56
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(3, 14)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(53, 14)
        Me.lblFromDate.TabIndex = 57
        Me.lblFromDate.Text = "lblFromDate"
        '
        'chkGetOpenData
        '
        Me.chkGetOpenData.AutoSize = True
        Me.chkGetOpenData.BackColor = System.Drawing.Color.Transparent
        Me.chkGetOpenData.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGetOpenData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.chkGetOpenData.Location = New System.Drawing.Point(162, 48)
        Me.chkGetOpenData.Name = "chkGetOpenData"
        Me.chkGetOpenData.Size = New System.Drawing.Size(236, 18)
        Me.chkGetOpenData.TabIndex = 58
        Me.chkGetOpenData.Text = "CheckBox"
        Me.chkGetOpenData.UseVisualStyleBackColor = False
        '
        'frmFromDataToFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(553, 178)
        Me.Controls.Add(Me.chkGetOpenData)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.radByTime)
        Me.Controls.Add(Me.radAll)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.btnSaveFolder)
        Me.Controls.Add(Me.lblFromDataToFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmFromDataToFile"
        Me.Text = "frmFromDataToFile"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFromDataToFile As System.Windows.Forms.Label
    Friend WithEvents btnSaveFolder As System.Windows.Forms.Button
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents radByTime As System.Windows.Forms.RadioButton
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents folderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents datToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents datFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents chkGetOpenData As System.Windows.Forms.CheckBox
End Class
