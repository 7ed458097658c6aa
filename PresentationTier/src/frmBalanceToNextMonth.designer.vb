<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBalanceToNextMonth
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAccept = New System.Windows.Forms.Button
        Me.lblBalanceToNextMonth = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblmmyyyy = New System.Windows.Forms.Label
        Me.fromMonth = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.toMonth = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(191, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Đóng"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(92, 104)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(98, 24)
        Me.btnAccept.TabIndex = 20
        Me.btnAccept.Tag = String.Empty
        Me.btnAccept.Text = "Kết chuyển"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'lblBalanceToNextMonth
        '
        Me.lblBalanceToNextMonth.BackColor = System.Drawing.Color.SteelBlue
        Me.lblBalanceToNextMonth.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblBalanceToNextMonth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanceToNextMonth.ForeColor = System.Drawing.Color.White
        Me.lblBalanceToNextMonth.Location = New System.Drawing.Point(6, 6)
        Me.lblBalanceToNextMonth.Name = "lblBalanceToNextMonth"
        Me.lblBalanceToNextMonth.Size = New System.Drawing.Size(368, 25)
        Me.lblBalanceToNextMonth.TabIndex = 19
        Me.lblBalanceToNextMonth.Text = "Kết chuyển tồn kho"
        Me.lblBalanceToNextMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(374, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 130)
        Me.Label4.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 130)
        Me.Label3.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(380, 6)
        Me.Label2.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(380, 6)
        Me.Label1.TabIndex = 15
        '
        'lblmmyyyy
        '
        Me.lblmmyyyy.AutoSize = True
        Me.lblmmyyyy.BackColor = System.Drawing.Color.Transparent
        Me.lblmmyyyy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmmyyyy.Location = New System.Drawing.Point(199, 47)
        Me.lblmmyyyy.Name = "lblmmyyyy"
        Me.lblmmyyyy.Size = New System.Drawing.Size(77, 14)
        Me.lblmmyyyy.TabIndex = 25
        Me.lblmmyyyy.Text = "(MM/yyyy)"
        '
        'fromMonth
        '
        Me.fromMonth.CalendarFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fromMonth.CustomFormat = "MM/yyyy"
        Me.fromMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.fromMonth.Location = New System.Drawing.Point(117, 43)
        Me.fromMonth.Name = "fromMonth"
        Me.fromMonth.ShowUpDown = True
        Me.fromMonth.Size = New System.Drawing.Size(78, 22)
        Me.fromMonth.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(51, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 14)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Từ tháng:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(51, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Đến tháng:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(199, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "(MM/yyyy)"
        '
        'toMonth
        '
        Me.toMonth.CalendarFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toMonth.CustomFormat = "MM/yyyy"
        Me.toMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.toMonth.Location = New System.Drawing.Point(117, 64)
        Me.toMonth.Name = "toMonth"
        Me.toMonth.ShowUpDown = True
        Me.toMonth.Size = New System.Drawing.Size(78, 22)
        Me.toMonth.TabIndex = 27
        '
        'frmBalanceToNextMonth
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(380, 142)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.toMonth)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblmmyyyy)
        Me.Controls.Add(Me.fromMonth)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAccept)
        Me.Controls.Add(Me.lblBalanceToNextMonth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBalanceToNextMonth"
        Me.Text = "Kết chuyển tồn kho"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnAccept As System.Windows.Forms.Button
	Friend WithEvents lblBalanceToNextMonth As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblmmyyyy As System.Windows.Forms.Label
    Friend WithEvents fromMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents toMonth As System.Windows.Forms.DateTimePicker
End Class
