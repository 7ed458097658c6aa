<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryDetail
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
        Me.lblInventoryDetail = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grpDetailChoice = New System.Windows.Forms.GroupBox()
        Me.radProduct_Code = New System.Windows.Forms.RadioButton()
        Me.radProduct = New System.Windows.Forms.RadioButton()
        Me.radCategory = New System.Windows.Forms.RadioButton()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.radStock = New System.Windows.Forms.RadioButton()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.grpPrintOut = New System.Windows.Forms.GroupBox()
        Me.radAcrobat = New System.Windows.Forms.RadioButton()
        Me.radWord = New System.Windows.Forms.RadioButton()
        Me.radExcel = New System.Windows.Forms.RadioButton()
        Me.radPrinter = New System.Windows.Forms.RadioButton()
        Me.radScreen = New System.Windows.Forms.RadioButton()
        Me.grpPrintChoice = New System.Windows.Forms.GroupBox()
        Me.radSome = New System.Windows.Forms.RadioButton()
        Me.radAll = New System.Windows.Forms.RadioButton()
        Me.grpTime = New System.Windows.Forms.GroupBox()
        Me.datToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.datFromDate = New System.Windows.Forms.DateTimePicker()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpDetailChoice.SuspendLayout()
        Me.grpPrintOut.SuspendLayout()
        Me.grpPrintChoice.SuspendLayout()
        Me.grpTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(402, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 339)
        Me.Label4.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 339)
        Me.Label3.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 345)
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
        Me.panTop.Controls.Add(Me.lblInventoryDetail)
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
        'lblInventoryDetail
        '
        Me.lblInventoryDetail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblInventoryDetail.BackColor = System.Drawing.Color.Transparent
        Me.lblInventoryDetail.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventoryDetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblInventoryDetail.Location = New System.Drawing.Point(3, 7)
        Me.lblInventoryDetail.Name = "lblInventoryDetail"
        Me.lblInventoryDetail.Size = New System.Drawing.Size(390, 25)
        Me.lblInventoryDetail.TabIndex = 0
        Me.lblInventoryDetail.Text = "Report Stock Detail"
        Me.lblInventoryDetail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.grpDetailChoice)
        Me.Panel1.Controls.Add(Me.radCategory)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.radStock)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.grpPrintOut)
        Me.Panel1.Controls.Add(Me.grpPrintChoice)
        Me.Panel1.Controls.Add(Me.grpTime)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(396, 299)
        Me.Panel1.TabIndex = 29
        '
        'grpDetailChoice
        '
        Me.grpDetailChoice.BackColor = System.Drawing.Color.Transparent
        Me.grpDetailChoice.Controls.Add(Me.radProduct_Code)
        Me.grpDetailChoice.Controls.Add(Me.radProduct)
        Me.grpDetailChoice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailChoice.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpDetailChoice.Location = New System.Drawing.Point(10, 67)
        Me.grpDetailChoice.Name = "grpDetailChoice"
        Me.grpDetailChoice.Size = New System.Drawing.Size(376, 51)
        Me.grpDetailChoice.TabIndex = 8
        Me.grpDetailChoice.TabStop = False
        Me.grpDetailChoice.Text = "Detail Choice"
        '
        'radProduct_Code
        '
        Me.radProduct_Code.AutoSize = True
        Me.radProduct_Code.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radProduct_Code.ForeColor = System.Drawing.Color.Black
        Me.radProduct_Code.Location = New System.Drawing.Point(203, 21)
        Me.radProduct_Code.Name = "radProduct_Code"
        Me.radProduct_Code.Size = New System.Drawing.Size(131, 18)
        Me.radProduct_Code.TabIndex = 3
        Me.radProduct_Code.Text = "Group by Ctaegory"
        Me.radProduct_Code.UseVisualStyleBackColor = True
        '
        'radProduct
        '
        Me.radProduct.AutoSize = True
        Me.radProduct.Checked = True
        Me.radProduct.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radProduct.ForeColor = System.Drawing.Color.Black
        Me.radProduct.Location = New System.Drawing.Point(62, 22)
        Me.radProduct.Name = "radProduct"
        Me.radProduct.Size = New System.Drawing.Size(76, 18)
        Me.radProduct.TabIndex = 2
        Me.radProduct.TabStop = True
        Me.radProduct.Text = "Group by"
        Me.radProduct.UseVisualStyleBackColor = True
        '
        'radCategory
        '
        Me.radCategory.AutoSize = True
        Me.radCategory.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radCategory.ForeColor = System.Drawing.Color.Black
        Me.radCategory.Location = New System.Drawing.Point(304, 269)
        Me.radCategory.Name = "radCategory"
        Me.radCategory.Size = New System.Drawing.Size(57, 18)
        Me.radCategory.TabIndex = 0
        Me.radCategory.Text = "Vendor"
        Me.radCategory.UseVisualStyleBackColor = True
        Me.radCategory.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(112, 269)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 24)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Tag = "frmSTT_InventoryDetail"
        Me.btnPrint.Text = "Print Report"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'radStock
        '
        Me.radStock.AutoSize = True
        Me.radStock.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radStock.ForeColor = System.Drawing.Color.Black
        Me.radStock.Location = New System.Drawing.Point(27, 272)
        Me.radStock.Name = "radStock"
        Me.radStock.Size = New System.Drawing.Size(46, 18)
        Me.radStock.TabIndex = 1
        Me.radStock.Text = "Info"
        Me.radStock.UseVisualStyleBackColor = True
        Me.radStock.Visible = False
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(193, 269)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'grpPrintOut
        '
        Me.grpPrintOut.BackColor = System.Drawing.Color.Transparent
        Me.grpPrintOut.Controls.Add(Me.radAcrobat)
        Me.grpPrintOut.Controls.Add(Me.radWord)
        Me.grpPrintOut.Controls.Add(Me.radExcel)
        Me.grpPrintOut.Controls.Add(Me.radPrinter)
        Me.grpPrintOut.Controls.Add(Me.radScreen)
        Me.grpPrintOut.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintOut.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpPrintOut.Location = New System.Drawing.Point(10, 190)
        Me.grpPrintOut.Name = "grpPrintOut"
        Me.grpPrintOut.Size = New System.Drawing.Size(376, 69)
        Me.grpPrintOut.TabIndex = 5
        Me.grpPrintOut.TabStop = False
        Me.grpPrintOut.Text = "Print Out Choice"
        '
        'radAcrobat
        '
        Me.radAcrobat.AutoSize = True
        Me.radAcrobat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.radWord.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.radExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.radPrinter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.radScreen.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radScreen.ForeColor = System.Drawing.Color.Black
        Me.radScreen.Location = New System.Drawing.Point(25, 18)
        Me.radScreen.Name = "radScreen"
        Me.radScreen.Size = New System.Drawing.Size(74, 18)
        Me.radScreen.TabIndex = 0
        Me.radScreen.TabStop = True
        Me.radScreen.Text = "On Screen"
        Me.radScreen.UseVisualStyleBackColor = True
        '
        'grpPrintChoice
        '
        Me.grpPrintChoice.BackColor = System.Drawing.Color.Transparent
        Me.grpPrintChoice.Controls.Add(Me.radSome)
        Me.grpPrintChoice.Controls.Add(Me.radAll)
        Me.grpPrintChoice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPrintChoice.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpPrintChoice.Location = New System.Drawing.Point(10, 128)
        Me.grpPrintChoice.Name = "grpPrintChoice"
        Me.grpPrintChoice.Size = New System.Drawing.Size(376, 51)
        Me.grpPrintChoice.TabIndex = 4
        Me.grpPrintChoice.TabStop = False
        Me.grpPrintChoice.Text = "Print Choice"
        '
        'radSome
        '
        Me.radSome.AutoSize = True
        Me.radSome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSome.ForeColor = System.Drawing.Color.Black
        Me.radSome.Location = New System.Drawing.Point(224, 21)
        Me.radSome.Name = "radSome"
        Me.radSome.Size = New System.Drawing.Size(62, 18)
        Me.radSome.TabIndex = 1
        Me.radSome.Text = "Some..."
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
        Me.radAll.Text = "All Data"
        Me.radAll.UseVisualStyleBackColor = True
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
        Me.grpTime.Location = New System.Drawing.Point(10, 6)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(376, 51)
        Me.grpTime.TabIndex = 0
        Me.grpTime.TabStop = False
        Me.grpTime.Text = "Time of Report"
        '
        'datToDate
        '
        Me.datToDate.CustomFormat = "MM/yyyy"
        Me.datToDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datToDate.Location = New System.Drawing.Point(266, 19)
        Me.datToDate.Name = "datToDate"
        Me.datToDate.Size = New System.Drawing.Size(100, 22)
        Me.datToDate.TabIndex = 1
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Black
        Me.lblToDate.Location = New System.Drawing.Point(200, 23)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 0
        Me.lblToDate.Text = "Ending At"
        '
        'datFromDate
        '
        Me.datFromDate.CustomFormat = "MM/yyyy"
        Me.datFromDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datFromDate.Location = New System.Drawing.Point(76, 19)
        Me.datFromDate.Name = "datFromDate"
        Me.datFromDate.Size = New System.Drawing.Size(100, 22)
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
        Me.lblFromDate.Text = "From Date"
        '
        'frmInventoryDetail
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(408, 351)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmInventoryDetail"
        Me.Text = "frmInventoryDetail"
        Me.panTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpDetailChoice.ResumeLayout(False)
        Me.grpDetailChoice.PerformLayout()
        Me.grpPrintOut.ResumeLayout(False)
        Me.grpPrintOut.PerformLayout()
        Me.grpPrintChoice.ResumeLayout(False)
        Me.grpPrintChoice.PerformLayout()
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
    Friend WithEvents lblInventoryDetail As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents grpPrintOut As System.Windows.Forms.GroupBox
    Friend WithEvents radAcrobat As System.Windows.Forms.RadioButton
    Friend WithEvents radWord As System.Windows.Forms.RadioButton
    Friend WithEvents radExcel As System.Windows.Forms.RadioButton
    Friend WithEvents radPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents radScreen As System.Windows.Forms.RadioButton
    Friend WithEvents grpPrintChoice As System.Windows.Forms.GroupBox
    Friend WithEvents radSome As System.Windows.Forms.RadioButton
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpTime As System.Windows.Forms.GroupBox
    Friend WithEvents datToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents datFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents grpDetailChoice As System.Windows.Forms.GroupBox
    Friend WithEvents radCategory As System.Windows.Forms.RadioButton
    Friend WithEvents radStock As System.Windows.Forms.RadioButton
    Friend WithEvents radProduct As System.Windows.Forms.RadioButton
    Friend WithEvents radProduct_Code As System.Windows.Forms.RadioButton
End Class
