<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleSummaryBook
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
        Me.lblSaleSummaryBook = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grpGeneralBy = New System.Windows.Forms.GroupBox
        Me.radCategory = New System.Windows.Forms.RadioButton
        Me.radStore = New System.Windows.Forms.RadioButton
        Me.radProduct = New System.Windows.Forms.RadioButton
        Me.radCustomer = New System.Windows.Forms.RadioButton
        Me.radEmployee = New System.Windows.Forms.RadioButton
        Me.radCustomer_product = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.grpPrintout = New System.Windows.Forms.GroupBox
        Me.radAcrobat = New System.Windows.Forms.RadioButton
        Me.radWord = New System.Windows.Forms.RadioButton
        Me.radExcel = New System.Windows.Forms.RadioButton
        Me.radPrinter = New System.Windows.Forms.RadioButton
        Me.radScreen = New System.Windows.Forms.RadioButton
        Me.grpTime = New System.Windows.Forms.GroupBox
        Me.datToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.datFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpGeneralBy.SuspendLayout()
        Me.grpPrintout.SuspendLayout()
        Me.grpTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(402, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 319)
        Me.Label4.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 319)
        Me.Label3.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 325)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(408, 6)
        Me.Label2.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 6)
        Me.Label1.TabIndex = 24
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblSaleSummaryBook)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(396, 40)
        Me.panTop.TabIndex = 28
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
        'lblSaleSummaryBook
        '
        Me.lblSaleSummaryBook.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblSaleSummaryBook.BackColor = System.Drawing.Color.Transparent
        Me.lblSaleSummaryBook.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaleSummaryBook.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblSaleSummaryBook.Location = New System.Drawing.Point(3, 7)
        Me.lblSaleSummaryBook.Name = "lblSaleSummaryBook"
        Me.lblSaleSummaryBook.Size = New System.Drawing.Size(390, 25)
        Me.lblSaleSummaryBook.TabIndex = 0
        Me.lblSaleSummaryBook.Text = "Sales Summary book"
        Me.lblSaleSummaryBook.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.grpGeneralBy)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.grpPrintout)
        Me.Panel1.Controls.Add(Me.grpTime)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(396, 279)
        Me.Panel1.TabIndex = 29
        '
        'grpGeneralBy
        '
        Me.grpGeneralBy.Controls.Add(Me.radCategory)
        Me.grpGeneralBy.Controls.Add(Me.radStore)
        Me.grpGeneralBy.Controls.Add(Me.radProduct)
        Me.grpGeneralBy.Controls.Add(Me.radCustomer)
        Me.grpGeneralBy.Controls.Add(Me.radEmployee)
        Me.grpGeneralBy.Controls.Add(Me.radCustomer_product)
        Me.grpGeneralBy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGeneralBy.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpGeneralBy.Location = New System.Drawing.Point(10, 67)
        Me.grpGeneralBy.Name = "grpGeneralBy"
        Me.grpGeneralBy.Size = New System.Drawing.Size(376, 90)
        Me.grpGeneralBy.TabIndex = 8
        Me.grpGeneralBy.TabStop = False
        Me.grpGeneralBy.Text = "General By"
        '
        'radCategory
        '
        Me.radCategory.AutoSize = True
        Me.radCategory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radCategory.ForeColor = System.Drawing.Color.Black
        Me.radCategory.Location = New System.Drawing.Point(287, 59)
        Me.radCategory.Name = "radCategory"
        Me.radCategory.Size = New System.Drawing.Size(57, 18)
        Me.radCategory.TabIndex = 31
        Me.radCategory.Text = "Vendor"
        Me.radCategory.UseVisualStyleBackColor = True
        '
        'radStore
        '
        Me.radStore.AutoSize = True
        Me.radStore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radStore.ForeColor = System.Drawing.Color.Black
        Me.radStore.Location = New System.Drawing.Point(263, 28)
        Me.radStore.Name = "radStore"
        Me.radStore.Size = New System.Drawing.Size(77, 18)
        Me.radStore.TabIndex = 5
        Me.radStore.Text = "Customer"
        Me.radStore.UseVisualStyleBackColor = True
        '
        'radProduct
        '
        Me.radProduct.AutoSize = True
        Me.radProduct.Checked = True
        Me.radProduct.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radProduct.ForeColor = System.Drawing.Color.Black
        Me.radProduct.Location = New System.Drawing.Point(13, 28)
        Me.radProduct.Name = "radProduct"
        Me.radProduct.Size = New System.Drawing.Size(76, 18)
        Me.radProduct.TabIndex = 0
        Me.radProduct.TabStop = True
        Me.radProduct.Text = "Product"
        Me.radProduct.UseVisualStyleBackColor = True
        '
        'radCustomer
        '
        Me.radCustomer.AutoSize = True
        Me.radCustomer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radCustomer.ForeColor = System.Drawing.Color.Black
        Me.radCustomer.Location = New System.Drawing.Point(128, 28)
        Me.radCustomer.Name = "radCustomer"
        Me.radCustomer.Size = New System.Drawing.Size(89, 18)
        Me.radCustomer.TabIndex = 1
        Me.radCustomer.Text = "Employee"
        Me.radCustomer.UseVisualStyleBackColor = True
        '
        'radEmployee
        '
        Me.radEmployee.AutoSize = True
        Me.radEmployee.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radEmployee.ForeColor = System.Drawing.Color.Black
        Me.radEmployee.Location = New System.Drawing.Point(183, 59)
        Me.radEmployee.Name = "radEmployee"
        Me.radEmployee.Size = New System.Drawing.Size(79, 18)
        Me.radEmployee.TabIndex = 3
        Me.radEmployee.Text = "Category"
        Me.radEmployee.UseVisualStyleBackColor = True
        '
        'radCustomer_product
        '
        Me.radCustomer_product.AutoSize = True
        Me.radCustomer_product.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radCustomer_product.ForeColor = System.Drawing.Color.Black
        Me.radCustomer_product.Location = New System.Drawing.Point(13, 59)
        Me.radCustomer_product.Name = "radCustomer_product"
        Me.radCustomer_product.Size = New System.Drawing.Size(153, 18)
        Me.radCustomer_product.TabIndex = 2
        Me.radCustomer_product.Text = "Store & Manufacture"
        Me.radCustomer_product.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(111, 248)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 24)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Tag = "1900-1-1"
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(192, 248)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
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
        Me.grpPrintout.Location = New System.Drawing.Point(10, 168)
        Me.grpPrintout.Name = "grpPrintout"
        Me.grpPrintout.Size = New System.Drawing.Size(376, 69)
        Me.grpPrintout.TabIndex = 5
        Me.grpPrintout.TabStop = False
        Me.grpPrintout.Text = "Printout"
        '
        'radAcrobat
        '
        Me.radAcrobat.AutoSize = True
        Me.radAcrobat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAcrobat.ForeColor = System.Drawing.Color.Black
        Me.radAcrobat.Location = New System.Drawing.Point(222, 42)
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
        Me.radWord.Location = New System.Drawing.Point(88, 42)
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
        Me.radExcel.Location = New System.Drawing.Point(294, 18)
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
        Me.radPrinter.Location = New System.Drawing.Point(158, 18)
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
        Me.radScreen.Location = New System.Drawing.Point(25, 18)
        Me.radScreen.Name = "radScreen"
        Me.radScreen.Size = New System.Drawing.Size(74, 18)
        Me.radScreen.TabIndex = 0
        Me.radScreen.TabStop = True
        Me.radScreen.Text = "In Screen"
        Me.radScreen.UseVisualStyleBackColor = True
        '
        'grpTime
        '
        Me.grpTime.Controls.Add(Me.datToDate)
        Me.grpTime.Controls.Add(Me.lblToDate)
        Me.grpTime.Controls.Add(Me.datFromDate)
        Me.grpTime.Controls.Add(Me.lblFromDate)
        Me.grpTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTime.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpTime.Location = New System.Drawing.Point(10, 6)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(376, 51)
        Me.grpTime.TabIndex = 0
        Me.grpTime.TabStop = False
        Me.grpTime.Text = "Time Filter"
        '
        'datToDate
        '
        Me.datToDate.CustomFormat = "dd/MM/yyyy"
        Me.datToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datToDate.Location = New System.Drawing.Point(266, 19)
        Me.datToDate.Name = "datToDate"
        Me.datToDate.Size = New System.Drawing.Size(100, 22)
        Me.datToDate.TabIndex = 1
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Black
        Me.lblToDate.Location = New System.Drawing.Point(200, 23)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 0
        Me.lblToDate.Text = "To Date"
        '
        'datFromDate
        '
        Me.datFromDate.CustomFormat = "dd/MM/yyyy"
        Me.datFromDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datFromDate.Location = New System.Drawing.Point(76, 19)
        Me.datFromDate.Name = "datFromDate"
        Me.datFromDate.Size = New System.Drawing.Size(100, 22)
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
        'frmSaleSummaryBook
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(408, 331)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSaleSummaryBook"
        Me.Text = "frmSaleSummaryBook"
        Me.panTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.grpGeneralBy.ResumeLayout(False)
        Me.grpGeneralBy.PerformLayout()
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
    Friend WithEvents lblSaleSummaryBook As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents grpPrintout As System.Windows.Forms.GroupBox
    Friend WithEvents radAcrobat As System.Windows.Forms.RadioButton
    Friend WithEvents radWord As System.Windows.Forms.RadioButton
    Friend WithEvents radExcel As System.Windows.Forms.RadioButton
    Friend WithEvents radPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents radScreen As System.Windows.Forms.RadioButton
    Friend WithEvents grpTime As System.Windows.Forms.GroupBox
    Friend WithEvents datToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents datFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents grpGeneralBy As System.Windows.Forms.GroupBox
    Friend WithEvents radCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents radCustomer_product As System.Windows.Forms.RadioButton
    Friend WithEvents radProduct As System.Windows.Forms.RadioButton
    Friend WithEvents radEmployee As System.Windows.Forms.RadioButton
    Friend WithEvents radCategory As System.Windows.Forms.RadioButton
    Friend WithEvents radStore As System.Windows.Forms.RadioButton
End Class
