<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayableDetailBook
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblPayableDetailBook = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboStore = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grpPrintChoice = New System.Windows.Forms.GroupBox()
        Me.radSome = New System.Windows.Forms.RadioButton()
        Me.radAll = New System.Windows.Forms.RadioButton()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.grpPrintout = New System.Windows.Forms.GroupBox()
        Me.radAcrobat = New System.Windows.Forms.RadioButton()
        Me.radWord = New System.Windows.Forms.RadioButton()
        Me.radExcel = New System.Windows.Forms.RadioButton()
        Me.radPrinter = New System.Windows.Forms.RadioButton()
        Me.radScreen = New System.Windows.Forms.RadioButton()
        Me.grpTime = New System.Windows.Forms.GroupBox()
        Me.datToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.datFromDate = New System.Windows.Forms.DateTimePicker()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.radForm = New System.Windows.Forms.RadioButton()
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpPrintChoice.SuspendLayout()
        Me.grpPrintout.SuspendLayout()
        Me.grpTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(408, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 299)
        Me.Label4.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 299)
        Me.Label3.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 305)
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
        Me.panTop.Controls.Add(Me.lblPayableDetailBook)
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
        'lblPayableDetailBook
        '
        Me.lblPayableDetailBook.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPayableDetailBook.BackColor = System.Drawing.Color.Transparent
        Me.lblPayableDetailBook.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayableDetailBook.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblPayableDetailBook.Location = New System.Drawing.Point(3, 7)
        Me.lblPayableDetailBook.Name = "lblPayableDetailBook"
        Me.lblPayableDetailBook.Size = New System.Drawing.Size(396, 19)
        Me.lblPayableDetailBook.TabIndex = 0
        Me.lblPayableDetailBook.Text = "PAYABLE DETAIL BOOK"
        Me.lblPayableDetailBook.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.cboStore)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.grpPrintChoice)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.grpPrintout)
        Me.Panel1.Controls.Add(Me.grpTime)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(402, 265)
        Me.Panel1.TabIndex = 25
        '
        'cboStore
        '
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(88, 57)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(303, 22)
        Me.cboStore.TabIndex = 55
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.IndianRed
        Me.Label5.Location = New System.Drawing.Point(13, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 14)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Store:"
        '
        'grpPrintChoice
        '
        Me.grpPrintChoice.BackColor = System.Drawing.Color.Transparent
        Me.grpPrintChoice.Controls.Add(Me.radSome)
        Me.grpPrintChoice.Controls.Add(Me.radAll)
        Me.grpPrintChoice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintChoice.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpPrintChoice.Location = New System.Drawing.Point(10, 88)
        Me.grpPrintChoice.Name = "grpPrintChoice"
        Me.grpPrintChoice.Size = New System.Drawing.Size(381, 50)
        Me.grpPrintChoice.TabIndex = 9
        Me.grpPrintChoice.TabStop = False
        Me.grpPrintChoice.Text = "Vendor"
        '
        'radSome
        '
        Me.radSome.AutoSize = True
        Me.radSome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSome.ForeColor = System.Drawing.Color.Black
        Me.radSome.Location = New System.Drawing.Point(235, 21)
        Me.radSome.Name = "radSome"
        Me.radSome.Size = New System.Drawing.Size(62, 18)
        Me.radSome.TabIndex = 1
        Me.radSome.Text = "Some"
        Me.radSome.UseVisualStyleBackColor = True
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.Checked = True
        Me.radAll.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAll.ForeColor = System.Drawing.Color.Black
        Me.radAll.Location = New System.Drawing.Point(78, 22)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(60, 18)
        Me.radAll.TabIndex = 0
        Me.radAll.TabStop = True
        Me.radAll.Text = "All"
        Me.radAll.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(118, 233)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 24)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Tag = "Print"
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(199, 233)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'grpPrintout
        '
        Me.grpPrintout.BackColor = System.Drawing.Color.Transparent
        Me.grpPrintout.Controls.Add(Me.radForm)
        Me.grpPrintout.Controls.Add(Me.radAcrobat)
        Me.grpPrintout.Controls.Add(Me.radWord)
        Me.grpPrintout.Controls.Add(Me.radExcel)
        Me.grpPrintout.Controls.Add(Me.radPrinter)
        Me.grpPrintout.Controls.Add(Me.radScreen)
        Me.grpPrintout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintout.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpPrintout.Location = New System.Drawing.Point(10, 151)
        Me.grpPrintout.Name = "grpPrintout"
        Me.grpPrintout.Size = New System.Drawing.Size(381, 69)
        Me.grpPrintout.TabIndex = 5
        Me.grpPrintout.TabStop = False
        Me.grpPrintout.Text = "Output"
        '
        'radAcrobat
        '
        Me.radAcrobat.AutoSize = True
        Me.radAcrobat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAcrobat.ForeColor = System.Drawing.Color.Black
        Me.radAcrobat.Location = New System.Drawing.Point(301, 42)
        Me.radAcrobat.Name = "radAcrobat"
        Me.radAcrobat.Size = New System.Drawing.Size(68, 18)
        Me.radAcrobat.TabIndex = 4
        Me.radAcrobat.Text = "Acrobat"
        Me.radAcrobat.UseVisualStyleBackColor = True
        '
        'radWord
        '
        Me.radWord.AutoSize = True
        Me.radWord.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radWord.ForeColor = System.Drawing.Color.Black
        Me.radWord.Location = New System.Drawing.Point(165, 42)
        Me.radWord.Name = "radWord"
        Me.radWord.Size = New System.Drawing.Size(55, 18)
        Me.radWord.TabIndex = 3
        Me.radWord.Text = "Word"
        Me.radWord.UseVisualStyleBackColor = True
        '
        'radExcel
        '
        Me.radExcel.AutoSize = True
        Me.radExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.radPrinter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.radScreen.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radScreen.ForeColor = System.Drawing.Color.Black
        Me.radScreen.Location = New System.Drawing.Point(32, 18)
        Me.radScreen.Name = "radScreen"
        Me.radScreen.Size = New System.Drawing.Size(74, 18)
        Me.radScreen.TabIndex = 0
        Me.radScreen.Text = "Screen"
        Me.radScreen.UseVisualStyleBackColor = True
        '
        'grpTime
        '
        Me.grpTime.BackColor = System.Drawing.Color.Transparent
        Me.grpTime.Controls.Add(Me.datToDate)
        Me.grpTime.Controls.Add(Me.lblToDate)
        Me.grpTime.Controls.Add(Me.datFromDate)
        Me.grpTime.Controls.Add(Me.lblFromDate)
        Me.grpTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTime.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpTime.Location = New System.Drawing.Point(10, 0)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(381, 51)
        Me.grpTime.TabIndex = 0
        Me.grpTime.TabStop = False
        Me.grpTime.Text = "Period"
        '
        'datToDate
        '
        Me.datToDate.CustomFormat = "dd/MM/yyyy"
        Me.datToDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datToDate.Location = New System.Drawing.Point(270, 19)
        Me.datToDate.Name = "datToDate"
        Me.datToDate.Size = New System.Drawing.Size(101, 22)
        Me.datToDate.TabIndex = 1
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Black
        Me.lblToDate.Location = New System.Drawing.Point(202, 23)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 0
        Me.lblToDate.Text = "To date:"
        '
        'datFromDate
        '
        Me.datFromDate.CustomFormat = "dd/MM/yyyy"
        Me.datFromDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datFromDate.Location = New System.Drawing.Point(76, 19)
        Me.datFromDate.Name = "datFromDate"
        Me.datFromDate.Size = New System.Drawing.Size(102, 22)
        Me.datFromDate.TabIndex = 0
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.Color.Black
        Me.lblFromDate.Location = New System.Drawing.Point(10, 23)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(53, 14)
        Me.lblFromDate.TabIndex = 0
        Me.lblFromDate.Text = "From date:"
        '
        'radForm
        '
        Me.radForm.AutoSize = True
        Me.radForm.Checked = True
        Me.radForm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radForm.ForeColor = System.Drawing.Color.Black
        Me.radForm.Location = New System.Drawing.Point(32, 42)
        Me.radForm.Name = "radForm"
        Me.radForm.Size = New System.Drawing.Size(101, 18)
        Me.radForm.TabIndex = 16
        Me.radForm.TabStop = True
        Me.radForm.Text = "Form"
        Me.radForm.UseVisualStyleBackColor = True
        '
        'frmPayableDetailBook
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(414, 311)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmPayableDetailBook"
        Me.Text = "frmPayableDetailBook"
        Me.panTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpPrintChoice.ResumeLayout(False)
        Me.grpPrintChoice.PerformLayout()
        Me.grpPrintout.ResumeLayout(False)
        Me.grpPrintout.PerformLayout()
        Me.grpTime.ResumeLayout(False)
        Me.grpTime.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblPayableDetailBook As System.Windows.Forms.Label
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
    Friend WithEvents grpPrintChoice As System.Windows.Forms.GroupBox
    Friend WithEvents radSome As System.Windows.Forms.RadioButton
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents radForm As System.Windows.Forms.RadioButton

End Class
