<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceivableCustomerRetailBook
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblJournalBook = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grpPrintout = New System.Windows.Forms.GroupBox
        Me.radAcrobat = New System.Windows.Forms.RadioButton
        Me.radWord = New System.Windows.Forms.RadioButton
        Me.radExcel = New System.Windows.Forms.RadioButton
        Me.radPrinter = New System.Windows.Forms.RadioButton
        Me.radScreen = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.grpTime = New System.Windows.Forms.GroupBox
        Me.datToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.datFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.grpPrintChoice = New System.Windows.Forms.GroupBox
        Me.radAll = New System.Windows.Forms.RadioButton
        Me.radRemain = New System.Windows.Forms.RadioButton
        Me.cboStore = New System.Windows.Forms.ComboBox
        Me.lblStore = New System.Windows.Forms.Label
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpPrintout.SuspendLayout()
        Me.grpTime.SuspendLayout()
        Me.grpPrintChoice.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(408, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 323)
        Me.Label4.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 323)
        Me.Label3.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 329)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(414, 6)
        Me.Label2.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(414, 6)
        Me.Label1.TabIndex = 20
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblJournalBook)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(402, 34)
        Me.panTop.TabIndex = 24
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 1)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblJournalBook
        '
        Me.lblJournalBook.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblJournalBook.BackColor = System.Drawing.Color.Transparent
        Me.lblJournalBook.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJournalBook.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblJournalBook.Location = New System.Drawing.Point(3, 7)
        Me.lblJournalBook.Name = "lblJournalBook"
        Me.lblJournalBook.Size = New System.Drawing.Size(396, 19)
        Me.lblJournalBook.TabIndex = 0
        Me.lblJournalBook.Text = "bảng kê công nợ khách hàng bán lẻ"
        Me.lblJournalBook.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.cboStore)
        Me.Panel1.Controls.Add(Me.lblStore)
        Me.Panel1.Controls.Add(Me.grpPrintChoice)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.grpPrintout)
        Me.Panel1.Controls.Add(Me.grpTime)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(402, 289)
        Me.Panel1.TabIndex = 25
        '
        'grpPrintout
        '
        Me.grpPrintout.Controls.Add(Me.radAcrobat)
        Me.grpPrintout.Controls.Add(Me.radWord)
        Me.grpPrintout.Controls.Add(Me.radExcel)
        Me.grpPrintout.Controls.Add(Me.radPrinter)
        Me.grpPrintout.Controls.Add(Me.radScreen)
        Me.grpPrintout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintout.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpPrintout.Location = New System.Drawing.Point(10, 174)
        Me.grpPrintout.Name = "grpPrintout"
        Me.grpPrintout.Size = New System.Drawing.Size(381, 69)
        Me.grpPrintout.TabIndex = 5
        Me.grpPrintout.TabStop = False
        Me.grpPrintout.Text = "Output setting [F3]"
        '
        'radAcrobat
        '
        Me.radAcrobat.AutoSize = True
        Me.radAcrobat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAcrobat.ForeColor = System.Drawing.Color.Black
        Me.radAcrobat.Location = New System.Drawing.Point(229, 42)
        Me.radAcrobat.Name = "radAcrobat"
        Me.radAcrobat.Size = New System.Drawing.Size(68, 18)
        Me.radAcrobat.TabIndex = 4
        Me.radAcrobat.Text = "Acrobat"
        Me.radAcrobat.UseVisualStyleBackColor = True
        '
        'radWord
        '
        Me.radWord.AutoSize = True
        Me.radWord.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radWord.ForeColor = System.Drawing.Color.Black
        Me.radWord.Location = New System.Drawing.Point(95, 42)
        Me.radWord.Name = "radWord"
        Me.radWord.Size = New System.Drawing.Size(55, 18)
        Me.radWord.TabIndex = 3
        Me.radWord.Text = "Word"
        Me.radWord.UseVisualStyleBackColor = True
        '
        'radExcel
        '
        Me.radExcel.AutoSize = True
        Me.radExcel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radExcel.ForeColor = System.Drawing.Color.Black
        Me.radExcel.Location = New System.Drawing.Point(301, 18)
        Me.radExcel.Name = "radExcel"
        Me.radExcel.Size = New System.Drawing.Size(53, 18)
        Me.radExcel.TabIndex = 2
        Me.radExcel.Text = "Excel"
        Me.radExcel.UseVisualStyleBackColor = True
        '
        'radPrinter
        '
        Me.radPrinter.AutoSize = True
        Me.radPrinter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPrinter.ForeColor = System.Drawing.Color.Black
        Me.radPrinter.Location = New System.Drawing.Point(165, 18)
        Me.radPrinter.Name = "radPrinter"
        Me.radPrinter.Size = New System.Drawing.Size(59, 18)
        Me.radPrinter.TabIndex = 1
        Me.radPrinter.Text = "Printer"
        Me.radPrinter.UseVisualStyleBackColor = True
        '
        'radScreen
        '
        Me.radScreen.AutoSize = True
        Me.radScreen.Checked = True
        Me.radScreen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radScreen.ForeColor = System.Drawing.Color.Black
        Me.radScreen.Location = New System.Drawing.Point(32, 18)
        Me.radScreen.Name = "radScreen"
        Me.radScreen.Size = New System.Drawing.Size(74, 18)
        Me.radScreen.TabIndex = 0
        Me.radScreen.TabStop = True
        Me.radScreen.Text = "Monitor"
        Me.radScreen.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(118, 255)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 24)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Tag = "F6"
        Me.btnPrint.Text = "Print [F6]"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(199, 255)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Exit [Esc]"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'grpTime
        '
        Me.grpTime.Controls.Add(Me.datToDate)
        Me.grpTime.Controls.Add(Me.lblToDate)
        Me.grpTime.Controls.Add(Me.datFromDate)
        Me.grpTime.Controls.Add(Me.lblFromDate)
        Me.grpTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTime.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpTime.Location = New System.Drawing.Point(10, 0)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(381, 51)
        Me.grpTime.TabIndex = 0
        Me.grpTime.TabStop = False
        Me.grpTime.Text = "Time"
        '
        'datToDate
        '
        Me.datToDate.CustomFormat = "dd/MM/yyyy"
        Me.datToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datToDate.Location = New System.Drawing.Point(270, 19)
        Me.datToDate.Name = "datToDate"
        Me.datToDate.Size = New System.Drawing.Size(101, 22)
        Me.datToDate.TabIndex = 1
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Black
        Me.lblToDate.Location = New System.Drawing.Point(202, 23)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 0
        Me.lblToDate.Text = "To date"
        '
        'datFromDate
        '
        Me.datFromDate.CustomFormat = "dd/MM/yyyy"
        Me.datFromDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datFromDate.Location = New System.Drawing.Point(76, 19)
        Me.datFromDate.Name = "datFromDate"
        Me.datFromDate.Size = New System.Drawing.Size(102, 22)
        Me.datFromDate.TabIndex = 0
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.Color.Black
        Me.lblFromDate.Location = New System.Drawing.Point(10, 23)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(53, 14)
        Me.lblFromDate.TabIndex = 0
        Me.lblFromDate.Text = "From date"
        '
        'grpPrintChoice
        '
        Me.grpPrintChoice.Controls.Add(Me.radAll)
        Me.grpPrintChoice.Controls.Add(Me.radRemain)
        Me.grpPrintChoice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintChoice.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpPrintChoice.Location = New System.Drawing.Point(11, 108)
        Me.grpPrintChoice.Name = "grpPrintChoice"
        Me.grpPrintChoice.Size = New System.Drawing.Size(381, 48)
        Me.grpPrintChoice.TabIndex = 27
        Me.grpPrintChoice.TabStop = False
        Me.grpPrintChoice.Text = "Choice"
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.Checked = True
        Me.radAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAll.ForeColor = System.Drawing.Color.Black
        Me.radAll.Location = New System.Drawing.Point(70, 21)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(60, 18)
        Me.radAll.TabIndex = 5
        Me.radAll.TabStop = True
        Me.radAll.Text = "All [F4]"
        Me.radAll.UseVisualStyleBackColor = True
        '
        'radRemain
        '
        Me.radRemain.AutoSize = True
        Me.radRemain.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radRemain.ForeColor = System.Drawing.Color.Black
        Me.radRemain.Location = New System.Drawing.Point(230, 21)
        Me.radRemain.Name = "radRemain"
        Me.radRemain.Size = New System.Drawing.Size(64, 18)
        Me.radRemain.TabIndex = 8
        Me.radRemain.Text = "Unpaid"
        Me.radRemain.UseVisualStyleBackColor = True
        '
        'cboStore
        '
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStore.ForeColor = System.Drawing.Color.Black
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(86, 70)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(306, 22)
        Me.cboStore.TabIndex = 28
        '
        'lblStore
        '
        Me.lblStore.AutoSize = True
        Me.lblStore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStore.ForeColor = System.Drawing.Color.Sienna
        Me.lblStore.Location = New System.Drawing.Point(13, 74)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(67, 14)
        Me.lblStore.TabIndex = 29
        Me.lblStore.Text = "Receivable"
        '
        'frmReceivableCustomerRetailBook
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(414, 335)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmReceivableCustomerRetailBook"
        Me.Text = "frmReceivableCustomerRetailBook"
        Me.panTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpPrintout.ResumeLayout(False)
        Me.grpPrintout.PerformLayout()
        Me.grpTime.ResumeLayout(False)
        Me.grpTime.PerformLayout()
        Me.grpPrintChoice.ResumeLayout(False)
        Me.grpPrintChoice.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblJournalBook As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpTime As System.Windows.Forms.GroupBox
    Friend WithEvents datToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents datFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents grpPrintout As System.Windows.Forms.GroupBox
    Friend WithEvents radAcrobat As System.Windows.Forms.RadioButton
    Friend WithEvents radWord As System.Windows.Forms.RadioButton
    Friend WithEvents radExcel As System.Windows.Forms.RadioButton
    Friend WithEvents radPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents radScreen As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents radRemain As System.Windows.Forms.RadioButton
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpPrintChoice As System.Windows.Forms.GroupBox
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents lblStore As System.Windows.Forms.Label
End Class
