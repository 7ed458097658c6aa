<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintGeneral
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.radWord = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.radAcrobat = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.radExcel = New System.Windows.Forms.RadioButton
        Me.btnAccept = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.panPrintout = New System.Windows.Forms.Panel
        Me.grpPrintVoucher = New System.Windows.Forms.GroupBox
        Me.chkNonePrice = New System.Windows.Forms.CheckBox
        Me.radOtherVoucher = New System.Windows.Forms.RadioButton
        Me.radInvoice = New System.Windows.Forms.RadioButton
        Me.radPayment = New System.Windows.Forms.RadioButton
        Me.radReceipt = New System.Windows.Forms.RadioButton
        Me.radExport = New System.Windows.Forms.RadioButton
        Me.radImport = New System.Windows.Forms.RadioButton
        Me.grpPrintout = New System.Windows.Forms.GroupBox
        Me.num = New System.Windows.Forms.NumericUpDown
        Me.radPrinter = New System.Windows.Forms.RadioButton
        Me.radScreen = New System.Windows.Forms.RadioButton
        Me.panPrintout.SuspendLayout()
        Me.grpPrintVoucher.SuspendLayout()
        Me.grpPrintout.SuspendLayout()
        CType(Me.num, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(436, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 198)
        Me.Label4.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 198)
        Me.Label3.TabIndex = 19
        '
        'radWord
        '
        Me.radWord.AutoSize = True
        Me.radWord.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radWord.ForeColor = System.Drawing.Color.Black
        Me.radWord.Location = New System.Drawing.Point(25, 42)
        Me.radWord.Name = "radWord"
        Me.radWord.Size = New System.Drawing.Size(55, 18)
        Me.radWord.TabIndex = 3
        Me.radWord.Text = "Word"
        Me.radWord.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 204)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(442, 6)
        Me.Label2.TabIndex = 18
        '
        'radAcrobat
        '
        Me.radAcrobat.AutoSize = True
        Me.radAcrobat.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAcrobat.ForeColor = System.Drawing.Color.Black
        Me.radAcrobat.Location = New System.Drawing.Point(323, 41)
        Me.radAcrobat.Name = "radAcrobat"
        Me.radAcrobat.Size = New System.Drawing.Size(68, 18)
        Me.radAcrobat.TabIndex = 4
        Me.radAcrobat.Text = "Acrobat"
        Me.radAcrobat.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(442, 6)
        Me.Label1.TabIndex = 17
        '
        'radExcel
        '
        Me.radExcel.AutoSize = True
        Me.radExcel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radExcel.ForeColor = System.Drawing.Color.Black
        Me.radExcel.Location = New System.Drawing.Point(322, 17)
        Me.radExcel.Name = "radExcel"
        Me.radExcel.Size = New System.Drawing.Size(53, 18)
        Me.radExcel.TabIndex = 2
        Me.radExcel.Text = "Excel"
        Me.radExcel.UseVisualStyleBackColor = True
        '
        'btnAccept
        '
        Me.btnAccept.Location = New System.Drawing.Point(112, 164)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(98, 24)
        Me.btnAccept.TabIndex = 2
        Me.btnAccept.Tag = ""
        Me.btnAccept.Text = "Chấp nhận"
        Me.btnAccept.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(211, 164)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'panPrintout
        '
        Me.panPrintout.BackColor = System.Drawing.Color.Transparent
        Me.panPrintout.Controls.Add(Me.btnExit)
        Me.panPrintout.Controls.Add(Me.btnAccept)
        Me.panPrintout.Controls.Add(Me.grpPrintVoucher)
        Me.panPrintout.Controls.Add(Me.grpPrintout)
        Me.panPrintout.Location = New System.Drawing.Point(9, 10)
        Me.panPrintout.Name = "panPrintout"
        Me.panPrintout.Size = New System.Drawing.Size(421, 194)
        Me.panPrintout.TabIndex = 16
        '
        'grpPrintVoucher
        '
        Me.grpPrintVoucher.BackColor = System.Drawing.Color.Transparent
        Me.grpPrintVoucher.Controls.Add(Me.chkNonePrice)
        Me.grpPrintVoucher.Controls.Add(Me.radOtherVoucher)
        Me.grpPrintVoucher.Controls.Add(Me.radInvoice)
        Me.grpPrintVoucher.Controls.Add(Me.radPayment)
        Me.grpPrintVoucher.Controls.Add(Me.radReceipt)
        Me.grpPrintVoucher.Controls.Add(Me.radExport)
        Me.grpPrintVoucher.Controls.Add(Me.radImport)
        Me.grpPrintVoucher.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintVoucher.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpPrintVoucher.Location = New System.Drawing.Point(3, 5)
        Me.grpPrintVoucher.Name = "grpPrintVoucher"
        Me.grpPrintVoucher.Size = New System.Drawing.Size(415, 69)
        Me.grpPrintVoucher.TabIndex = 0
        Me.grpPrintVoucher.TabStop = False
        Me.grpPrintVoucher.Text = "Số lượng bản copy"
        '
        'chkNonePrice
        '
        Me.chkNonePrice.AutoSize = True
        Me.chkNonePrice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNonePrice.ForeColor = System.Drawing.Color.Black
        Me.chkNonePrice.Location = New System.Drawing.Point(217, 19)
        Me.chkNonePrice.Name = "chkNonePrice"
        Me.chkNonePrice.Size = New System.Drawing.Size(93, 18)
        Me.chkNonePrice.TabIndex = 7
        Me.chkNonePrice.Text = "Không giá tiền"
        Me.chkNonePrice.UseVisualStyleBackColor = True
        Me.chkNonePrice.Visible = False
        '
        'radOtherVoucher
        '
        Me.radOtherVoucher.AutoSize = True
        Me.radOtherVoucher.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOtherVoucher.ForeColor = System.Drawing.Color.Black
        Me.radOtherVoucher.Location = New System.Drawing.Point(322, 42)
        Me.radOtherVoucher.Name = "radOtherVoucher"
        Me.radOtherVoucher.Size = New System.Drawing.Size(84, 18)
        Me.radOtherVoucher.TabIndex = 5
        Me.radOtherVoucher.Text = "Chứng từ"
        Me.radOtherVoucher.UseVisualStyleBackColor = True
        '
        'radInvoice
        '
        Me.radInvoice.AutoSize = True
        Me.radInvoice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radInvoice.ForeColor = System.Drawing.Color.Black
        Me.radInvoice.Location = New System.Drawing.Point(127, 42)
        Me.radInvoice.Name = "radInvoice"
        Me.radInvoice.Size = New System.Drawing.Size(71, 18)
        Me.radInvoice.TabIndex = 4
        Me.radInvoice.Text = "Chi bằng CK"
        Me.radInvoice.UseVisualStyleBackColor = True
        '
        'radPayment
        '
        Me.radPayment.AutoSize = True
        Me.radPayment.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPayment.ForeColor = System.Drawing.Color.Black
        Me.radPayment.Location = New System.Drawing.Point(25, 42)
        Me.radPayment.Name = "radPayment"
        Me.radPayment.Size = New System.Drawing.Size(74, 18)
        Me.radPayment.TabIndex = 3
        Me.radPayment.Text = "Chi bằng đồng"
        Me.radPayment.UseVisualStyleBackColor = True
        '
        'radReceipt
        '
        Me.radReceipt.AutoSize = True
        Me.radReceipt.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radReceipt.ForeColor = System.Drawing.Color.Black
        Me.radReceipt.Location = New System.Drawing.Point(322, 18)
        Me.radReceipt.Name = "radReceipt"
        Me.radReceipt.Size = New System.Drawing.Size(78, 18)
        Me.radReceipt.TabIndex = 2
        Me.radReceipt.Text = "Thu bằng tiền"
        Me.radReceipt.UseVisualStyleBackColor = True
        '
        'radExport
        '
        Me.radExport.AutoSize = True
        Me.radExport.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radExport.ForeColor = System.Drawing.Color.Black
        Me.radExport.Location = New System.Drawing.Point(127, 18)
        Me.radExport.Name = "radExport"
        Me.radExport.Size = New System.Drawing.Size(83, 18)
        Me.radExport.TabIndex = 1
        Me.radExport.Text = "Thu bằng CK"
        Me.radExport.UseVisualStyleBackColor = True
        '
        'radImport
        '
        Me.radImport.AutoSize = True
        Me.radImport.Checked = True
        Me.radImport.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radImport.ForeColor = System.Drawing.Color.Black
        Me.radImport.Location = New System.Drawing.Point(25, 18)
        Me.radImport.Name = "radImport"
        Me.radImport.Size = New System.Drawing.Size(86, 18)
        Me.radImport.TabIndex = 0
        Me.radImport.TabStop = True
        Me.radImport.Text = "Chi bằng đồng"
        Me.radImport.UseVisualStyleBackColor = True
        '
        'grpPrintout
        '
        Me.grpPrintout.BackColor = System.Drawing.Color.Transparent
        Me.grpPrintout.Controls.Add(Me.num)
        Me.grpPrintout.Controls.Add(Me.radAcrobat)
        Me.grpPrintout.Controls.Add(Me.radWord)
        Me.grpPrintout.Controls.Add(Me.radExcel)
        Me.grpPrintout.Controls.Add(Me.radPrinter)
        Me.grpPrintout.Controls.Add(Me.radScreen)
        Me.grpPrintout.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintout.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpPrintout.Location = New System.Drawing.Point(3, 84)
        Me.grpPrintout.Name = "grpPrintout"
        Me.grpPrintout.Size = New System.Drawing.Size(415, 69)
        Me.grpPrintout.TabIndex = 1
        Me.grpPrintout.TabStop = False
        Me.grpPrintout.Text = "Xuất ra"
        '
        'num
        '
        Me.num.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.num.ForeColor = System.Drawing.Color.Black
        Me.num.Location = New System.Drawing.Point(218, 17)
        Me.num.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num.Name = "num"
        Me.num.Size = New System.Drawing.Size(33, 22)
        Me.num.TabIndex = 5
        Me.num.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num.Visible = False
        '
        'radPrinter
        '
        Me.radPrinter.AutoSize = True
        Me.radPrinter.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPrinter.ForeColor = System.Drawing.Color.Black
        Me.radPrinter.Location = New System.Drawing.Point(156, 18)
        Me.radPrinter.Name = "radPrinter"
        Me.radPrinter.Size = New System.Drawing.Size(59, 18)
        Me.radPrinter.TabIndex = 1
        Me.radPrinter.Text = "Máy in (A3)"
        Me.radPrinter.UseVisualStyleBackColor = True
        '
        'radScreen
        '
        Me.radScreen.AutoSize = True
        Me.radScreen.Checked = True
        Me.radScreen.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radScreen.ForeColor = System.Drawing.Color.Black
        Me.radScreen.Location = New System.Drawing.Point(25, 18)
        Me.radScreen.Name = "radScreen"
        Me.radScreen.Size = New System.Drawing.Size(74, 18)
        Me.radScreen.TabIndex = 0
        Me.radScreen.TabStop = True
        Me.radScreen.Text = "Màn hình(A3)"
        Me.radScreen.UseVisualStyleBackColor = True
        '
        'frmPrintGeneral
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(442, 210)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.panPrintout)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintGeneral"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPrintGeneral"
        Me.panPrintout.ResumeLayout(False)
        Me.grpPrintVoucher.ResumeLayout(False)
        Me.grpPrintVoucher.PerformLayout()
        Me.grpPrintout.ResumeLayout(False)
        Me.grpPrintout.PerformLayout()
        CType(Me.num, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents radWord As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radAcrobat As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radExcel As System.Windows.Forms.RadioButton
    Friend WithEvents btnAccept As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents panPrintout As System.Windows.Forms.Panel
    Friend WithEvents grpPrintout As System.Windows.Forms.GroupBox
    Friend WithEvents radPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents radScreen As System.Windows.Forms.RadioButton
    Friend WithEvents grpPrintVoucher As System.Windows.Forms.GroupBox
    Friend WithEvents radInvoice As System.Windows.Forms.RadioButton
    Friend WithEvents radPayment As System.Windows.Forms.RadioButton
    Friend WithEvents radReceipt As System.Windows.Forms.RadioButton
    Friend WithEvents radExport As System.Windows.Forms.RadioButton
    Friend WithEvents radImport As System.Windows.Forms.RadioButton
    Friend WithEvents radOtherVoucher As System.Windows.Forms.RadioButton
    Friend WithEvents num As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkNonePrice As System.Windows.Forms.CheckBox
End Class
