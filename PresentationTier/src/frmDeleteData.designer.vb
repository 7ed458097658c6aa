<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteData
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
        Me.lblDeleteData = New System.Windows.Forms.Label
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
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(6, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(496, 6)
        Me.Label2.TabIndex = 43
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 145)
        Me.Label3.TabIndex = 44
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(502, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 145)
        Me.Label4.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(508, 6)
        Me.Label1.TabIndex = 42
        '
        'lblDeleteData
        '
        Me.lblDeleteData.AutoSize = True
        Me.lblDeleteData.BackColor = System.Drawing.Color.Transparent
        Me.lblDeleteData.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleteData.ForeColor = System.Drawing.Color.Red
        Me.lblDeleteData.Location = New System.Drawing.Point(182, 17)
        Me.lblDeleteData.Name = "lblDeleteData"
        Me.lblDeleteData.Size = New System.Drawing.Size(122, 21)
        Me.lblDeleteData.TabIndex = 46
        Me.lblDeleteData.Text = "lbldeleteData"
        '
        'btnSaveFolder
        '
        Me.btnSaveFolder.Location = New System.Drawing.Point(373, 110)
        Me.btnSaveFolder.Name = "btnSaveFolder"
        Me.btnSaveFolder.Size = New System.Drawing.Size(130, 24)
        Me.btnSaveFolder.TabIndex = 48
        Me.btnSaveFolder.Text = "btnSaveFolder"
        Me.btnSaveFolder.UseVisualStyleBackColor = True
        Me.btnSaveFolder.Visible = False
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(149, 110)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(98, 24)
        Me.btnAccept.TabIndex = 49
        Me.btnAccept.Text = "btnAccept"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(248, 110)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 50
        Me.btnExit.Text = "&Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.BackColor = System.Drawing.Color.Transparent
        Me.radAll.Location = New System.Drawing.Point(403, 20)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(60, 18)
        Me.radAll.TabIndex = 51
        Me.radAll.Text = "radAll"
        Me.radAll.UseVisualStyleBackColor = False
        Me.radAll.Visible = False
        '
        'radByTime
        '
        Me.radByTime.AutoSize = True
        Me.radByTime.BackColor = System.Drawing.Color.Transparent
        Me.radByTime.Checked = True
        Me.radByTime.Location = New System.Drawing.Point(13, 113)
        Me.radByTime.Name = "radByTime"
        Me.radByTime.Size = New System.Drawing.Size(105, 18)
        Me.radByTime.TabIndex = 51
        Me.radByTime.TabStop = True
        Me.radByTime.Text = "Real Time Data"
        Me.radByTime.UseVisualStyleBackColor = False
        Me.radByTime.Visible = False
        '
        'txtPath
        '
        Me.txtPath.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPath.Location = New System.Drawing.Point(338, 111)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(27, 22)
        Me.txtPath.TabIndex = 56
        Me.txtPath.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.datToDate)
        Me.GroupBox1.Controls.Add(Me.lblToDate)
        Me.GroupBox1.Controls.Add(Me.datFromDate)
        Me.GroupBox1.Controls.Add(Me.lblFromDate)
        Me.GroupBox1.Location = New System.Drawing.Point(79, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 35)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'datToDate
        '
        Me.datToDate.CustomFormat = "dd/MM/yyyy"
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
        Me.datFromDate.CustomFormat = "dd/MM/yyyy"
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
        Me.lblFromDate.Text = "From: "
        '
        'frmDeleteData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(508, 151)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.radByTime)
        Me.Controls.Add(Me.radAll)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.btnSaveFolder)
        Me.Controls.Add(Me.lblDeleteData)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmDeleteData"
        Me.Text = "Delete Data"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDeleteData As System.Windows.Forms.Label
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
End Class
