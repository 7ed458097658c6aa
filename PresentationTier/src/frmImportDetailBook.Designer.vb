<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportDetailBook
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
        Me.lblImportDetail = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grpPrintChoice = New System.Windows.Forms.GroupBox
        Me.radSome = New System.Windows.Forms.RadioButton
        Me.radAll = New System.Windows.Forms.RadioButton
        Me.radStore = New System.Windows.Forms.RadioButton
        Me.radByAll = New System.Windows.Forms.RadioButton
        Me.grpDetailChoice = New System.Windows.Forms.GroupBox
        Me.radCategory = New System.Windows.Forms.RadioButton
        Me.radProduct = New System.Windows.Forms.RadioButton
        Me.radByVendor = New System.Windows.Forms.RadioButton
        Me.radVendor_product = New System.Windows.Forms.RadioButton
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
        Me.grpPrintChoice.SuspendLayout()
        Me.grpDetailChoice.SuspendLayout()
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
        Me.Label4.Size = New System.Drawing.Size(6, 353)
        Me.Label4.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 353)
        Me.Label3.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 359)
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
        Me.panTop.Controls.Add(Me.lblImportDetail)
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
        'lblImportDetail
        '
        Me.lblImportDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImportDetail.BackColor = System.Drawing.Color.Transparent
        Me.lblImportDetail.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportDetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblImportDetail.Location = New System.Drawing.Point(3, 7)
        Me.lblImportDetail.Name = "lblImportDetail"
        Me.lblImportDetail.Size = New System.Drawing.Size(390, 25)
        Me.lblImportDetail.TabIndex = 0
        Me.lblImportDetail.Text = "Title"
        Me.lblImportDetail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.grpPrintChoice)
        Me.Panel1.Controls.Add(Me.radStore)
        Me.Panel1.Controls.Add(Me.radByAll)
        Me.Panel1.Controls.Add(Me.grpDetailChoice)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.grpPrintout)
        Me.Panel1.Controls.Add(Me.grpTime)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(396, 313)
        Me.Panel1.TabIndex = 29
        '
        'grpPrintChoice
        '
        Me.grpPrintChoice.Controls.Add(Me.radSome)
        Me.grpPrintChoice.Controls.Add(Me.radAll)
        Me.grpPrintChoice.Location = New System.Drawing.Point(8, 148)
        Me.grpPrintChoice.Name = "grpPrintChoice"
        Me.grpPrintChoice.Size = New System.Drawing.Size(381, 50)
        Me.grpPrintChoice.TabIndex = 10
        Me.grpPrintChoice.TabStop = False
        Me.grpPrintChoice.Text = "Print detail"
        '
        'radSome
        '
        Me.radSome.AutoSize = True
        Me.radSome.Location = New System.Drawing.Point(235, 21)
        Me.radSome.Name = "radSome"
        Me.radSome.Size = New System.Drawing.Size(62, 18)
        Me.radSome.TabIndex = 1
        Me.radSome.Text = "Select"
        Me.radSome.UseVisualStyleBackColor = True
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.Checked = True
        Me.radAll.Location = New System.Drawing.Point(78, 22)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(60, 18)
        Me.radAll.TabIndex = 0
        Me.radAll.TabStop = True
        Me.radAll.Text = "Detail"
        Me.radAll.UseVisualStyleBackColor = True
        '
        'radStore
        '
        Me.radStore.AutoSize = True
        Me.radStore.Location = New System.Drawing.Point(10, 286)
        Me.radStore.Name = "radStore"
        Me.radStore.Size = New System.Drawing.Size(77, 18)
        Me.radStore.TabIndex = 5
        Me.radStore.Text = "By store:"
        Me.radStore.UseVisualStyleBackColor = True
        Me.radStore.Visible = False
        '
        'radByAll
        '
        Me.radByAll.AutoSize = True
        Me.radByAll.Location = New System.Drawing.Point(296, 286)
        Me.radByAll.Name = "radByAll"
        Me.radByAll.Size = New System.Drawing.Size(90, 18)
        Me.radByAll.TabIndex = 4
        Me.radByAll.Text = "By category:"
        Me.radByAll.UseVisualStyleBackColor = True
        Me.radByAll.Visible = False
        '
        'grpDetailChoice
        '
        Me.grpDetailChoice.Controls.Add(Me.radCategory)
        Me.grpDetailChoice.Controls.Add(Me.radProduct)
        Me.grpDetailChoice.Controls.Add(Me.radByVendor)
        Me.grpDetailChoice.Controls.Add(Me.radVendor_product)
        Me.grpDetailChoice.Location = New System.Drawing.Point(10, 67)
        Me.grpDetailChoice.Name = "grpDetailChoice"
        Me.grpDetailChoice.Size = New System.Drawing.Size(376, 74)
        Me.grpDetailChoice.TabIndex = 8
        Me.grpDetailChoice.TabStop = False
        Me.grpDetailChoice.Text = "Export method"
        '
        'radCategory
        '
        Me.radCategory.AutoSize = True
        Me.radCategory.Location = New System.Drawing.Point(233, 47)
        Me.radCategory.Name = "radCategory"
        Me.radCategory.Size = New System.Drawing.Size(88, 18)
        Me.radCategory.TabIndex = 6
        Me.radCategory.Text = "By Categories"
        Me.radCategory.UseVisualStyleBackColor = True
        '
        'radProduct
        '
        Me.radProduct.AutoSize = True
        Me.radProduct.Checked = True
        Me.radProduct.Location = New System.Drawing.Point(77, 19)
        Me.radProduct.Name = "radProduct"
        Me.radProduct.Size = New System.Drawing.Size(76, 18)
        Me.radProduct.TabIndex = 0
        Me.radProduct.TabStop = True
        Me.radProduct.Text = "By Vendor_Pr."
        Me.radProduct.UseVisualStyleBackColor = True
        '
        'radByVendor
        '
        Me.radByVendor.AutoSize = True
        Me.radByVendor.Location = New System.Drawing.Point(234, 19)
        Me.radByVendor.Name = "radByVendor"
        Me.radByVendor.Size = New System.Drawing.Size(100, 18)
        Me.radByVendor.TabIndex = 1
        Me.radByVendor.Text = "By Vendor"
        Me.radByVendor.UseVisualStyleBackColor = True
        '
        'radVendor_product
        '
        Me.radVendor_product.AutoSize = True
        Me.radVendor_product.Location = New System.Drawing.Point(76, 47)
        Me.radVendor_product.Name = "radVendor_product"
        Me.radVendor_product.Size = New System.Drawing.Size(128, 18)
        Me.radVendor_product.TabIndex = 2
        Me.radVendor_product.Text = "By Vendor_Product"
        Me.radVendor_product.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(111, 283)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 24)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Tag = "CMD_PRINT"
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(192, 283)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'grpPrintout
        '
        Me.grpPrintout.Controls.Add(Me.radAcrobat)
        Me.grpPrintout.Controls.Add(Me.radWord)
        Me.grpPrintout.Controls.Add(Me.radExcel)
        Me.grpPrintout.Controls.Add(Me.radPrinter)
        Me.grpPrintout.Controls.Add(Me.radScreen)
        Me.grpPrintout.Location = New System.Drawing.Point(10, 206)
        Me.grpPrintout.Name = "grpPrintout"
        Me.grpPrintout.Size = New System.Drawing.Size(376, 69)
        Me.grpPrintout.TabIndex = 5
        Me.grpPrintout.TabStop = False
        Me.grpPrintout.Text = "Output"
        '
        'radAcrobat
        '
        Me.radAcrobat.AutoSize = True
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
        Me.radScreen.Location = New System.Drawing.Point(25, 18)
        Me.radScreen.Name = "radScreen"
        Me.radScreen.Size = New System.Drawing.Size(74, 18)
        Me.radScreen.TabIndex = 0
        Me.radScreen.TabStop = True
        Me.radScreen.Text = "Screen"
        Me.radScreen.UseVisualStyleBackColor = True
        '
        'grpTime
        '
        Me.grpTime.Controls.Add(Me.datToDate)
        Me.grpTime.Controls.Add(Me.lblToDate)
        Me.grpTime.Controls.Add(Me.datFromDate)
        Me.grpTime.Controls.Add(Me.lblFromDate)
        Me.grpTime.Location = New System.Drawing.Point(10, 6)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(376, 51)
        Me.grpTime.TabIndex = 0
        Me.grpTime.TabStop = False
        Me.grpTime.Text = "Time range"
        '
        'datToDate
        '
        Me.datToDate.CustomFormat = "dd/MM/yyyy"
        Me.datToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datToDate.Location = New System.Drawing.Point(266, 19)
        Me.datToDate.Name = "datToDate"
        Me.datToDate.Size = New System.Drawing.Size(100, 22)
        Me.datToDate.TabIndex = 1
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(200, 23)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 0
        Me.lblToDate.Text = "ToDate:"
        '
        'datFromDate
        '
        Me.datFromDate.CustomFormat = "dd/MM/yyyy"
        Me.datFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datFromDate.Location = New System.Drawing.Point(76, 19)
        Me.datFromDate.Name = "datFromDate"
        Me.datFromDate.Size = New System.Drawing.Size(100, 22)
        Me.datFromDate.TabIndex = 0
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(10, 23)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(53, 14)
        Me.lblFromDate.TabIndex = 0
        Me.lblFromDate.Text = "From date:"
        '
        'frmImportDetailBook
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(408, 365)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmImportDetailBook"
        Me.Text = "frmImportDetailBook"
        Me.panTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpPrintChoice.ResumeLayout(False)
        Me.grpPrintChoice.PerformLayout()
        Me.grpDetailChoice.ResumeLayout(False)
        Me.grpDetailChoice.PerformLayout()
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
    Friend WithEvents lblImportDetail As System.Windows.Forms.Label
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
    Friend WithEvents grpDetailChoice As System.Windows.Forms.GroupBox
    Friend WithEvents radByVendor As System.Windows.Forms.RadioButton
    Friend WithEvents radVendor_product As System.Windows.Forms.RadioButton
    Friend WithEvents radProduct As System.Windows.Forms.RadioButton
    Friend WithEvents radByAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpPrintChoice As System.Windows.Forms.GroupBox
    Friend WithEvents radSome As System.Windows.Forms.RadioButton
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents radStore As System.Windows.Forms.RadioButton
    Friend WithEvents radCategory As System.Windows.Forms.RadioButton
End Class
