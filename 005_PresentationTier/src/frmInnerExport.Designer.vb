Partial Class frmInnerExport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles MyBase.Load
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblExportCol = New System.Windows.Forms.Label
        Me.lblLeft = New System.Windows.Forms.Label
        Me.lblBottom = New System.Windows.Forms.Label
        Me.lblRight = New System.Windows.Forms.Label
        Me.pnlArrow = New System.Windows.Forms.Panel
        Me.lblMarking = New System.Windows.Forms.Label
        Me.lblScrapQty = New System.Windows.Forms.Label
        Me.btnRemove = New System.Windows.Forms.Button
        Me.ntxtAmount = New UserCtr.NumBerTextBox
        Me.lblSerial = New System.Windows.Forms.Label
        Me.lblEventLog = New System.Windows.Forms.Label
        Me.lblPrintingInv = New System.Windows.Forms.Label
        Me.lblProductInv = New System.Windows.Forms.Label
        Me.lblInvPur = New System.Windows.Forms.Label
        Me.pnlProductTotle = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.btnCheckBack = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnAddDetail = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.tcExport = New System.Windows.Forms.TabControl
        Me.tbViewDetail = New System.Windows.Forms.TabPage
        Me.grdDetail = New UserCtr.DataGridView
        Me.ctmDetail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditWarehouseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SetSingleOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetPackageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tbViewSum = New System.Windows.Forms.TabPage
        Me.lblSumMarking = New System.Windows.Forms.Label
        Me.lblSumProductInv = New System.Windows.Forms.Label
        Me.lblSumScrapQty = New System.Windows.Forms.Label
        Me.grdSum = New UserCtr.DataGridView
        Me.lblSumAmount = New System.Windows.Forms.Label
        Me.lblSumText = New System.Windows.Forms.Label
        Me.pnlPrintInv = New System.Windows.Forms.Panel
        Me.ntxtPrintInv = New UserCtr.NumBerTextBox
        Me.ntxtPurInv = New UserCtr.NumBerTextBox
        Me.lblPrintInvQty = New System.Windows.Forms.Label
        Me.lblPurInvQty = New System.Windows.Forms.Label
        Me.chkDebit = New System.Windows.Forms.CheckBox
        Me.cboSTT = New System.Windows.Forms.ComboBox
        Me.lblSTT = New System.Windows.Forms.Label
        Me.chkSingle = New System.Windows.Forms.CheckBox
        Me.txtCheckDate = New System.Windows.Forms.TextBox
        Me.ltbSupplier = New UserCtr.ListTextBox
        Me.lblSupplier = New System.Windows.Forms.Label
        Me.btnSelect = New System.Windows.Forms.Button
        Me.txtContainerNo = New System.Windows.Forms.TextBox
        Me.lblContainerNo = New System.Windows.Forms.Label
        Me.txtWorkingNo = New System.Windows.Forms.TextBox
        Me.lblWorkingNo = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.txtDate = New UserCtr.DateTextBox
        Me.ltbObject = New UserCtr.ListTextBox
        Me.txtCapacity = New System.Windows.Forms.TextBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblCapacity = New System.Windows.Forms.Label
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.lblWeight = New System.Windows.Forms.Label
        Me.txtEventNo = New System.Windows.Forms.TextBox
        Me.lblObject = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblEvent = New System.Windows.Forms.Label
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblMode = New System.Windows.Forms.Label
        Me.gdCalendar = New System.Windows.Forms.DateTimePicker
        Me.lblModeTitle = New System.Windows.Forms.Label
        Me.picSumLine = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.CMSShortCut = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ApproveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtEvent = New System.Windows.Forms.TextBox
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New UserCtr.NumberCol_Quantity
        Me.Column10 = New UserCtr.NumberCol_Price
        Me.Column3 = New UserCtr.NumberCol_Amount
        Me.Column12 = New UserCtr.NumberCol_Quantity
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New UserCtr.NumberCol_Quantity
        Me.Column18 = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Column16 = New UserCtr.NumberCol_Price
        Me.Column13 = New UserCtr.NumberCol_Amount
        Me.Column4 = New UserCtr.NumberCol_Quantity
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New UserCtr.NumberCol_Quantity
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlArrow.SuspendLayout()
        Me.tcExport.SuspendLayout()
        Me.tbViewDetail.SuspendLayout()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmDetail.SuspendLayout()
        Me.tbViewSum.SuspendLayout()
        CType(Me.grdSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.picSumLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSShortCut.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblExportCol
        '
        Me.lblExportCol.BackColor = System.Drawing.Color.LightBlue
        Me.lblExportCol.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblExportCol.Location = New System.Drawing.Point(1002, 6)
        Me.lblExportCol.Name = "lblExportCol"
        Me.lblExportCol.Size = New System.Drawing.Size(6, 513)
        Me.lblExportCol.TabIndex = 15
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.LightBlue
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Location = New System.Drawing.Point(0, 6)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(6, 513)
        Me.lblLeft.TabIndex = 14
        '
        'lblBottom
        '
        Me.lblBottom.BackColor = System.Drawing.Color.LightBlue
        Me.lblBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBottom.Location = New System.Drawing.Point(0, 519)
        Me.lblBottom.Name = "lblBottom"
        Me.lblBottom.Size = New System.Drawing.Size(1008, 6)
        Me.lblBottom.TabIndex = 13
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.LightBlue
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRight.Location = New System.Drawing.Point(0, 0)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(1008, 6)
        Me.lblRight.TabIndex = 12
        '
        'pnlArrow
        '
        Me.pnlArrow.BackColor = System.Drawing.Color.Transparent
        Me.pnlArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlArrow.Controls.Add(Me.lblMarking)
        Me.pnlArrow.Controls.Add(Me.lblScrapQty)
        Me.pnlArrow.Controls.Add(Me.btnRemove)
        Me.pnlArrow.Controls.Add(Me.ntxtAmount)
        Me.pnlArrow.Controls.Add(Me.lblSerial)
        Me.pnlArrow.Controls.Add(Me.lblEventLog)
        Me.pnlArrow.Controls.Add(Me.lblPrintingInv)
        Me.pnlArrow.Controls.Add(Me.lblProductInv)
        Me.pnlArrow.Controls.Add(Me.lblInvPur)
        Me.pnlArrow.Controls.Add(Me.pnlProductTotle)
        Me.pnlArrow.Controls.Add(Me.lblAmount)
        Me.pnlArrow.Controls.Add(Me.btnPrint)
        Me.pnlArrow.Controls.Add(Me.txtSerial)
        Me.pnlArrow.Controls.Add(Me.btnCheckBack)
        Me.pnlArrow.Controls.Add(Me.btnExport)
        Me.pnlArrow.Controls.Add(Me.btnClose)
        Me.pnlArrow.Controls.Add(Me.btnEdit)
        Me.pnlArrow.Controls.Add(Me.btnDelete)
        Me.pnlArrow.Controls.Add(Me.btnCancel)
        Me.pnlArrow.Controls.Add(Me.btnSave)
        Me.pnlArrow.Controls.Add(Me.btnAddDetail)
        Me.pnlArrow.Controls.Add(Me.btnNew)
        Me.pnlArrow.Controls.Add(Me.tcExport)
        Me.pnlArrow.Location = New System.Drawing.Point(6, 144)
        Me.pnlArrow.Name = "pnlArrow"
        Me.pnlArrow.Size = New System.Drawing.Size(995, 372)
        Me.pnlArrow.TabIndex = 18
        '
        'lblMarking
        '
        Me.lblMarking.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMarking.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarking.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblMarking.Location = New System.Drawing.Point(850, 295)
        Me.lblMarking.Name = "lblMarking"
        Me.lblMarking.Size = New System.Drawing.Size(81, 18)
        Me.lblMarking.TabIndex = 61
        Me.lblMarking.Text = "-             -"
        Me.lblMarking.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScrapQty
        '
        Me.lblScrapQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblScrapQty.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScrapQty.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblScrapQty.Location = New System.Drawing.Point(592, 295)
        Me.lblScrapQty.Name = "lblScrapQty"
        Me.lblScrapQty.Size = New System.Drawing.Size(90, 18)
        Me.lblScrapQty.TabIndex = 60
        Me.lblScrapQty.Text = "-             -"
        Me.lblScrapQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(112, 320)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(16, 24)
        Me.btnRemove.TabIndex = 11
        Me.btnRemove.Text = "<"
        Me.btnRemove.UseVisualStyleBackColor = True
        Me.btnRemove.Visible = False
        '
        'ntxtAmount
        '
        Me.ntxtAmount.Location = New System.Drawing.Point(85, 322)
        Me.ntxtAmount.Name = "ntxtAmount"
        Me.ntxtAmount.Size = New System.Drawing.Size(25, 22)
        Me.ntxtAmount.TabIndex = 12
        Me.ntxtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxtAmount.Visible = False
        '
        'lblSerial
        '
        Me.lblSerial.AutoSize = True
        Me.lblSerial.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSerial.Location = New System.Drawing.Point(7, 330)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(78, 14)
        Me.lblSerial.TabIndex = 59
        Me.lblSerial.Text = "Serial Number"
        Me.lblSerial.Visible = False
        '
        'lblEventLog
        '
        Me.lblEventLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEventLog.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblEventLog.Location = New System.Drawing.Point(85, 344)
        Me.lblEventLog.Name = "lblEventLog"
        Me.lblEventLog.Size = New System.Drawing.Size(25, 15)
        Me.lblEventLog.TabIndex = 23
        Me.lblEventLog.Text = "-             -"
        Me.lblEventLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEventLog.Visible = False
        '
        'lblPrintingInv
        '
        Me.lblPrintingInv.AutoSize = True
        Me.lblPrintingInv.Font = New System.Drawing.Font("Calibri", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintingInv.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblPrintingInv.Location = New System.Drawing.Point(7, 350)
        Me.lblPrintingInv.Name = "lblPrintingInv"
        Me.lblPrintingInv.Size = New System.Drawing.Size(48, 14)
        Me.lblPrintingInv.TabIndex = 22
        Me.lblPrintingInv.Text = "Printing"
        Me.lblPrintingInv.Visible = False
        '
        'lblProductInv
        '
        Me.lblProductInv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProductInv.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductInv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblProductInv.Location = New System.Drawing.Point(730, 295)
        Me.lblProductInv.Name = "lblProductInv"
        Me.lblProductInv.Size = New System.Drawing.Size(119, 18)
        Me.lblProductInv.TabIndex = 21
        Me.lblProductInv.Text = "-             -"
        Me.lblProductInv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvPur
        '
        Me.lblInvPur.AutoSize = True
        Me.lblInvPur.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvPur.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblInvPur.Location = New System.Drawing.Point(500, 297)
        Me.lblInvPur.Name = "lblInvPur"
        Me.lblInvPur.Size = New System.Drawing.Size(72, 14)
        Me.lblInvPur.TabIndex = 20
        Me.lblInvPur.Text = "Purchasing"
        '
        'pnlProductTotle
        '
        Me.pnlProductTotle.BackColor = System.Drawing.Color.Transparent
        Me.pnlProductTotle.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlProductTotle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.pnlProductTotle.Location = New System.Drawing.Point(306, 7)
        Me.pnlProductTotle.Name = "pnlProductTotle"
        Me.pnlProductTotle.Size = New System.Drawing.Size(458, 13)
        Me.pnlProductTotle.TabIndex = 11
        Me.pnlProductTotle.Text = "Product Process Flow"
        Me.pnlProductTotle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAmount.Location = New System.Drawing.Point(7, 309)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(72, 14)
        Me.lblAmount.TabIndex = 58
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(686, 339)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Tag = "print"
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(85, 301)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(25, 22)
        Me.txtSerial.TabIndex = 57
        Me.txtSerial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSerial.Visible = False
        '
        'btnCheckBack
        '
        Me.btnCheckBack.Location = New System.Drawing.Point(685, 339)
        Me.btnCheckBack.Name = "btnCheckBack"
        Me.btnCheckBack.Size = New System.Drawing.Size(75, 24)
        Me.btnCheckBack.TabIndex = 8
        Me.btnCheckBack.Text = "Check Back"
        Me.btnCheckBack.UseVisualStyleBackColor = True
        Me.btnCheckBack.Visible = False
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(610, 339)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 24)
        Me.btnExport.TabIndex = 7
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(761, 339)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(82, 24)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(385, 339)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Tag = "edit"
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(310, 339)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Tag = "delete"
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(535, 339)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Tag = "add"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(460, 339)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 24)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Tag = "add"
        Me.btnSave.Text = "Update"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnAddDetail
        '
        Me.btnAddDetail.Location = New System.Drawing.Point(214, 339)
        Me.btnAddDetail.Name = "btnAddDetail"
        Me.btnAddDetail.Size = New System.Drawing.Size(96, 24)
        Me.btnAddDetail.TabIndex = 2
        Me.btnAddDetail.Tag = "add"
        Me.btnAddDetail.Text = "Add Detail"
        Me.btnAddDetail.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(139, 339)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 24)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Tag = "add"
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'tcExport
        '
        Me.tcExport.Controls.Add(Me.tbViewDetail)
        Me.tcExport.Controls.Add(Me.tbViewSum)
        Me.tcExport.Location = New System.Drawing.Point(6, 3)
        Me.tcExport.Name = "tcExport"
        Me.tcExport.SelectedIndex = 0
        Me.tcExport.Size = New System.Drawing.Size(988, 292)
        Me.tcExport.TabIndex = 0
        '
        'tbViewDetail
        '
        Me.tbViewDetail.Controls.Add(Me.grdDetail)
        Me.tbViewDetail.Location = New System.Drawing.Point(4, 23)
        Me.tbViewDetail.Name = "tbViewDetail"
        Me.tbViewDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tbViewDetail.Size = New System.Drawing.Size(980, 265)
        Me.tbViewDetail.TabIndex = 0
        Me.tbViewDetail.Text = "Detail"
        Me.tbViewDetail.UseVisualStyleBackColor = True
        '
        'grdDetail
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.grdDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grdDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column11, Me.Column30, Me.Column6, Me.Column9, Me.Column14, Me.Column7, Me.Column18, Me.Column16, Me.Column13, Me.Column4, Me.Column21, Me.Column23, Me.Column20, Me.Column25, Me.Column26, Me.Column27})
        Me.grdDetail.ContextMenuStrip = Me.ctmDetail
        Me.grdDetail.EnableHeadersVisualStyles = False
        Me.grdDetail.Location = New System.Drawing.Point(-2, 0)
        Me.grdDetail.MergeHeader = True
        Me.grdDetail.Name = "grdDetail"
        Me.grdDetail.OrderOfEnterKeys = ""
        Me.grdDetail.RowHeadersWidth = 31
        Me.grdDetail.Size = New System.Drawing.Size(983, 268)
        Me.grdDetail.TabIndex = 0
        '
        'ctmDetail
        '
        Me.ctmDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditWarehouseToolStripMenuItem, Me.ToolStripMenuItem4, Me.SetSingleOrderToolStripMenuItem, Me.SetPackageToolStripMenuItem})
        Me.ctmDetail.Name = "ctmDetail"
        Me.ctmDetail.Size = New System.Drawing.Size(157, 92)
        '
        'EditWarehouseToolStripMenuItem
        '
        Me.EditWarehouseToolStripMenuItem.Name = "EditWarehouseToolStripMenuItem"
        Me.EditWarehouseToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.EditWarehouseToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.EditWarehouseToolStripMenuItem.Text = "Edit Detail"
        Me.EditWarehouseToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem4.Text = "Combine Detail"
        '
        'SetSingleOrderToolStripMenuItem
        '
        Me.SetSingleOrderToolStripMenuItem.Name = "SetSingleOrderToolStripMenuItem"
        Me.SetSingleOrderToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.SetSingleOrderToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SetSingleOrderToolStripMenuItem.Text = "Set Single Order"
        '
        'SetPackageToolStripMenuItem
        '
        Me.SetPackageToolStripMenuItem.Name = "SetPackageToolStripMenuItem"
        Me.SetPackageToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.SetPackageToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SetPackageToolStripMenuItem.Text = "Set In A Package"
        '
        'tbViewSum
        '
        Me.tbViewSum.Controls.Add(Me.lblSumMarking)
        Me.tbViewSum.Controls.Add(Me.lblSumProductInv)
        Me.tbViewSum.Controls.Add(Me.lblSumScrapQty)
        Me.tbViewSum.Controls.Add(Me.grdSum)
        Me.tbViewSum.Location = New System.Drawing.Point(4, 23)
        Me.tbViewSum.Name = "tbViewSum"
        Me.tbViewSum.Size = New System.Drawing.Size(980, 265)
        Me.tbViewSum.TabIndex = 1
        Me.tbViewSum.Text = "Summary"
        Me.tbViewSum.UseVisualStyleBackColor = True
        '
        'lblSumMarking
        '
        Me.lblSumMarking.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumMarking.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumMarking.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumMarking.Location = New System.Drawing.Point(840, 243)
        Me.lblSumMarking.Name = "lblSumMarking"
        Me.lblSumMarking.Size = New System.Drawing.Size(81, 18)
        Me.lblSumMarking.TabIndex = 62
        Me.lblSumMarking.Text = "-             -"
        Me.lblSumMarking.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumProductInv
        '
        Me.lblSumProductInv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumProductInv.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumProductInv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSumProductInv.Location = New System.Drawing.Point(720, 243)
        Me.lblSumProductInv.Name = "lblSumProductInv"
        Me.lblSumProductInv.Size = New System.Drawing.Size(119, 18)
        Me.lblSumProductInv.TabIndex = 62
        Me.lblSumProductInv.Text = "-             -"
        Me.lblSumProductInv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumScrapQty
        '
        Me.lblSumScrapQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumScrapQty.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumScrapQty.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumScrapQty.Location = New System.Drawing.Point(582, 243)
        Me.lblSumScrapQty.Name = "lblSumScrapQty"
        Me.lblSumScrapQty.Size = New System.Drawing.Size(90, 18)
        Me.lblSumScrapQty.TabIndex = 62
        Me.lblSumScrapQty.Text = "-             -"
        Me.lblSumScrapQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdSum
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.AliceBlue
        Me.grdSum.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdSum.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grdSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSum.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdSum.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSum.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.Column1, Me.Column29, Me.Column5, Me.Column8, Me.Column10, Me.Column3, Me.Column12, Me.Column15, Me.Column17, Me.Column19})
        Me.grdSum.ContextMenuStrip = Me.ctmDetail
        Me.grdSum.EnableHeadersVisualStyles = False
        Me.grdSum.Location = New System.Drawing.Point(-2, 0)
        Me.grdSum.MergeHeader = True
        Me.grdSum.Name = "grdSum"
        Me.grdSum.OrderOfEnterKeys = ""
        Me.grdSum.RowHeadersWidth = 31
        Me.grdSum.Size = New System.Drawing.Size(983, 242)
        Me.grdSum.TabIndex = 1
        '
        'lblSumAmount
        '
        Me.lblSumAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblSumAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumAmount.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSumAmount.Location = New System.Drawing.Point(661, 118)
        Me.lblSumAmount.Name = "lblSumAmount"
        Me.lblSumAmount.Size = New System.Drawing.Size(116, 16)
        Me.lblSumAmount.TabIndex = 25
        Me.lblSumAmount.Text = "-             -"
        Me.lblSumAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSumAmount.Visible = False
        '
        'lblSumText
        '
        Me.lblSumText.AutoSize = True
        Me.lblSumText.BackColor = System.Drawing.Color.Transparent
        Me.lblSumText.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSumText.Location = New System.Drawing.Point(596, 118)
        Me.lblSumText.Name = "lblSumText"
        Me.lblSumText.Size = New System.Drawing.Size(44, 14)
        Me.lblSumText.TabIndex = 24
        Me.lblSumText.Text = "Total:"
        Me.lblSumText.Visible = False
        '
        'pnlPrintInv
        '
        Me.pnlPrintInv.BackColor = System.Drawing.Color.Transparent
        Me.pnlPrintInv.Location = New System.Drawing.Point(7, 44)
        Me.pnlPrintInv.Name = "pnlPrintInv"
        Me.pnlPrintInv.Size = New System.Drawing.Size(10, 134)
        Me.pnlPrintInv.TabIndex = 17
        '
        'ntxtPrintInv
        '
        Me.ntxtPrintInv.Location = New System.Drawing.Point(767, 47)
        Me.ntxtPrintInv.Name = "ntxtPrintInv"
        Me.ntxtPrintInv.Size = New System.Drawing.Size(17, 22)
        Me.ntxtPrintInv.TabIndex = 2
        Me.ntxtPrintInv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxtPrintInv.Visible = False
        '
        'ntxtPurInv
        '
        Me.ntxtPurInv.Location = New System.Drawing.Point(924, 69)
        Me.ntxtPurInv.Name = "ntxtPurInv"
        Me.ntxtPurInv.Size = New System.Drawing.Size(35, 22)
        Me.ntxtPurInv.TabIndex = 5
        Me.ntxtPurInv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ntxtPurInv.Visible = False
        '
        'lblPrintInvQty
        '
        Me.lblPrintInvQty.AutoSize = True
        Me.lblPrintInvQty.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintInvQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblPrintInvQty.Location = New System.Drawing.Point(679, 49)
        Me.lblPrintInvQty.Name = "lblPrintInvQty"
        Me.lblPrintInvQty.Size = New System.Drawing.Size(105, 14)
        Me.lblPrintInvQty.TabIndex = 56
        Me.lblPrintInvQty.Text = "Printing Inventory"
        Me.lblPrintInvQty.Visible = False
        '
        'lblPurInvQty
        '
        Me.lblPurInvQty.AutoSize = True
        Me.lblPurInvQty.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurInvQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblPurInvQty.Location = New System.Drawing.Point(858, 73)
        Me.lblPurInvQty.Name = "lblPurInvQty"
        Me.lblPurInvQty.Size = New System.Drawing.Size(57, 14)
        Me.lblPurInvQty.TabIndex = 58
        Me.lblPurInvQty.Text = "Purchase"
        Me.lblPurInvQty.Visible = False
        '
        'chkDebit
        '
        Me.chkDebit.AutoSize = True
        Me.chkDebit.BackColor = System.Drawing.Color.Transparent
        Me.chkDebit.Location = New System.Drawing.Point(644, 66)
        Me.chkDebit.Name = "chkDebit"
        Me.chkDebit.Size = New System.Drawing.Size(117, 18)
        Me.chkDebit.TabIndex = 19
        Me.chkDebit.Text = "Debit"
        Me.chkDebit.UseVisualStyleBackColor = False
        Me.chkDebit.Visible = False
        '
        'cboSTT
        '
        Me.cboSTT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSTT.FormattingEnabled = True
        Me.cboSTT.Location = New System.Drawing.Point(979, 96)
        Me.cboSTT.Name = "cboSTT"
        Me.cboSTT.Size = New System.Drawing.Size(14, 22)
        Me.cboSTT.TabIndex = 3
        Me.cboSTT.Visible = False
        '
        'lblSTT
        '
        Me.lblSTT.AutoSize = True
        Me.lblSTT.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSTT.Location = New System.Drawing.Point(881, 97)
        Me.lblSTT.Name = "lblSTT"
        Me.lblSTT.Size = New System.Drawing.Size(92, 14)
        Me.lblSTT.TabIndex = 55
        Me.lblSTT.Text = "Order Number"
        Me.lblSTT.Visible = False
        '
        'chkSingle
        '
        Me.chkSingle.AutoSize = True
        Me.chkSingle.BackColor = System.Drawing.Color.Transparent
        Me.chkSingle.Location = New System.Drawing.Point(716, 75)
        Me.chkSingle.Name = "chkSingle"
        Me.chkSingle.Size = New System.Drawing.Size(103, 18)
        Me.chkSingle.TabIndex = 15
        Me.chkSingle.Text = "Single Order"
        Me.chkSingle.UseVisualStyleBackColor = False
        Me.chkSingle.Visible = False
        '
        'txtCheckDate
        '
        Me.txtCheckDate.Location = New System.Drawing.Point(689, 91)
        Me.txtCheckDate.Name = "txtCheckDate"
        Me.txtCheckDate.Size = New System.Drawing.Size(18, 22)
        Me.txtCheckDate.TabIndex = 5
        Me.txtCheckDate.Visible = False
        '
        'ltbSupplier
        '
        Me.ltbSupplier.DisplayMember = "Name"
        Me.ltbSupplier.HeightOfList = 150
        Me.ltbSupplier.Location = New System.Drawing.Point(670, 95)
        Me.ltbSupplier.Name = "ltbSupplier"
        Me.ltbSupplier.Size = New System.Drawing.Size(13, 22)
        Me.ltbSupplier.TabIndex = 4
        Me.ltbSupplier.ValueMember = "ID"
        Me.ltbSupplier.Visible = False
        Me.ltbSupplier.WidthOfList = 200
        '
        'lblSupplier
        '
        Me.lblSupplier.AutoSize = True
        Me.lblSupplier.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblSupplier.Location = New System.Drawing.Point(713, 94)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(85, 14)
        Me.lblSupplier.TabIndex = 54
        Me.lblSupplier.Text = "Supplier"
        Me.lblSupplier.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.Color.Transparent
        Me.btnSelect.FlatAppearance.BorderSize = 0
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelect.Location = New System.Drawing.Point(612, 70)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(70, 21)
        Me.btnSelect.TabIndex = 53
        Me.btnSelect.Text = "Select"
        Me.btnSelect.UseVisualStyleBackColor = False
        Me.btnSelect.Visible = False
        '
        'txtContainerNo
        '
        Me.txtContainerNo.Location = New System.Drawing.Point(874, 52)
        Me.txtContainerNo.Name = "txtContainerNo"
        Me.txtContainerNo.Size = New System.Drawing.Size(12, 22)
        Me.txtContainerNo.TabIndex = 9
        Me.txtContainerNo.Visible = False
        '
        'lblContainerNo
        '
        Me.lblContainerNo.AutoSize = True
        Me.lblContainerNo.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContainerNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblContainerNo.Location = New System.Drawing.Point(786, 55)
        Me.lblContainerNo.Name = "lblContainerNo"
        Me.lblContainerNo.Size = New System.Drawing.Size(82, 14)
        Me.lblContainerNo.TabIndex = 21
        Me.lblContainerNo.Text = "Container No"
        Me.lblContainerNo.Visible = False
        '
        'txtWorkingNo
        '
        Me.txtWorkingNo.Location = New System.Drawing.Point(924, 50)
        Me.txtWorkingNo.Name = "txtWorkingNo"
        Me.txtWorkingNo.Size = New System.Drawing.Size(40, 22)
        Me.txtWorkingNo.TabIndex = 9
        Me.txtWorkingNo.Visible = False
        '
        'lblWorkingNo
        '
        Me.lblWorkingNo.AutoSize = True
        Me.lblWorkingNo.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkingNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblWorkingNo.Location = New System.Drawing.Point(889, 54)
        Me.lblWorkingNo.Name = "lblWorkingNo"
        Me.lblWorkingNo.Size = New System.Drawing.Size(33, 14)
        Me.lblWorkingNo.TabIndex = 19
        Me.lblWorkingNo.Text = "No."
        Me.lblWorkingNo.Visible = False
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(428, 69)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(279, 22)
        Me.txtLocation.TabIndex = 7
        Me.txtLocation.Visible = False
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(514, 47)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(90, 22)
        Me.txtDate.TabIndex = 1
        '
        'ltbObject
        '
        Me.ltbObject.DisplayMember = "Name"
        Me.ltbObject.HeightOfList = 150
        Me.ltbObject.Location = New System.Drawing.Point(307, 69)
        Me.ltbObject.Name = "ltbObject"
        Me.ltbObject.Size = New System.Drawing.Size(122, 22)
        Me.ltbObject.TabIndex = 6
        Me.ltbObject.ValueMember = "ID"
        Me.ltbObject.Visible = False
        Me.ltbObject.WidthOfList = 200
        '
        'txtCapacity
        '
        Me.txtCapacity.Location = New System.Drawing.Point(927, 114)
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.Size = New System.Drawing.Size(46, 22)
        Me.txtCapacity.TabIndex = 11
        Me.txtCapacity.Visible = False
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(307, 91)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(548, 22)
        Me.txtNote.TabIndex = 11
        '
        'lblCapacity
        '
        Me.lblCapacity.AutoSize = True
        Me.lblCapacity.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapacity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCapacity.Location = New System.Drawing.Point(862, 118)
        Me.lblCapacity.Name = "lblCapacity"
        Me.lblCapacity.Size = New System.Drawing.Size(66, 14)
        Me.lblCapacity.TabIndex = 0
        Me.lblCapacity.Text = "Capacity"
        Me.lblCapacity.Visible = False
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(830, 116)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(18, 22)
        Me.txtWeight.TabIndex = 8
        Me.txtWeight.Visible = False
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNote.Location = New System.Drawing.Point(217, 96)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(62, 14)
        Me.lblNote.TabIndex = 0
        Me.lblNote.Text = "Note"
        '
        'lblWeight
        '
        Me.lblWeight.AutoSize = True
        Me.lblWeight.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblWeight.Location = New System.Drawing.Point(777, 119)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(47, 14)
        Me.lblWeight.TabIndex = 0
        Me.lblWeight.Text = "Weight"
        Me.lblWeight.Visible = False
        '
        'txtEventNo
        '
        Me.txtEventNo.Location = New System.Drawing.Point(363, 47)
        Me.txtEventNo.Name = "txtEventNo"
        Me.txtEventNo.Size = New System.Drawing.Size(66, 22)
        Me.txtEventNo.TabIndex = 0
        Me.txtEventNo.TabStop = False
        '
        'lblObject
        '
        Me.lblObject.AutoSize = True
        Me.lblObject.BackColor = System.Drawing.Color.Transparent
        Me.lblObject.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblObject.Location = New System.Drawing.Point(216, 74)
        Me.lblObject.Name = "lblObject"
        Me.lblObject.Size = New System.Drawing.Size(79, 14)
        Me.lblObject.TabIndex = 0
        Me.lblObject.Text = "Object"
        Me.lblObject.Visible = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(469, 51)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(37, 14)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Date"
        '
        'lblEvent
        '
        Me.lblEvent.AutoSize = True
        Me.lblEvent.BackColor = System.Drawing.Color.Transparent
        Me.lblEvent.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEvent.Location = New System.Drawing.Point(216, 51)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Size = New System.Drawing.Size(52, 14)
        Me.lblEvent.TabIndex = 0
        Me.lblEvent.Text = "Export No"
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.Transparent
        Me.pnlHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHeader.Controls.Add(Me.lblMode)
        Me.pnlHeader.Controls.Add(Me.gdCalendar)
        Me.pnlHeader.Controls.Add(Me.lblModeTitle)
        Me.pnlHeader.Controls.Add(Me.picSumLine)
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(6, 6)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(996, 40)
        Me.pnlHeader.TabIndex = 16
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMode.Location = New System.Drawing.Point(692, 11)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(11, 14)
        Me.lblMode.TabIndex = 62
        Me.lblMode.Text = "-"
        '
        'gdCalendar
        '
        Me.gdCalendar.CustomFormat = "dd/MM/yyyy"
        Me.gdCalendar.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gdCalendar.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.gdCalendar.Location = New System.Drawing.Point(508, 5)
        Me.gdCalendar.Name = "gdCalendar"
        Me.gdCalendar.ShowUpDown = True
        Me.gdCalendar.Size = New System.Drawing.Size(91, 26)
        Me.gdCalendar.TabIndex = 0
        '
        'lblModeTitle
        '
        Me.lblModeTitle.AutoSize = True
        Me.lblModeTitle.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblModeTitle.Location = New System.Drawing.Point(614, 12)
        Me.lblModeTitle.Name = "lblModeTitle"
        Me.lblModeTitle.Size = New System.Drawing.Size(71, 14)
        Me.lblModeTitle.TabIndex = 61
        Me.lblModeTitle.Text = "Export Date"
        '
        'picSumLine
        '
        Me.picSumLine.BackColor = System.Drawing.Color.Gainsboro
        Me.picSumLine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSumLine.Location = New System.Drawing.Point(1, 34)
        Me.picSumLine.Name = "picSumLine"
        Me.picSumLine.Size = New System.Drawing.Size(995, 1)
        Me.picSumLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSumLine.TabIndex = 1
        Me.picSumLine.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(2, 1)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(497, 32)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Internal Export"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CMSShortCut
        '
        Me.CMSShortCut.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.CMSShortCut.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.EditToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PreviousToolStripMenuItem, Me.NextToolStripMenuItem, Me.FindToolStripMenuItem, Me.ApproveToolStripMenuItem, Me.PrintToolStripMenuItem, Me.SaveToolStripMenuItem, Me.UndoToolStripMenuItem, Me.CloseToolStripMenuItem, Me.LockToolStripMenuItem, Me.ExportExcelToolStripMenuItem, Me.ViewLogToolStripMenuItem})
        Me.CMSShortCut.Name = "CMSShortCut"
        Me.CMSShortCut.Size = New System.Drawing.Size(175, 334)
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PreviousToolStripMenuItem
        '
        Me.PreviousToolStripMenuItem.Name = "PreviousToolStripMenuItem"
        Me.PreviousToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.PreviousToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.PreviousToolStripMenuItem.Text = "Previous"
        '
        'NextToolStripMenuItem
        '
        Me.NextToolStripMenuItem.Name = "NextToolStripMenuItem"
        Me.NextToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.NextToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.NextToolStripMenuItem.Text = "Next"
        '
        'FindToolStripMenuItem
        '
        Me.FindToolStripMenuItem.Name = "FindToolStripMenuItem"
        Me.FindToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FindToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.FindToolStripMenuItem.Text = "Find"
        '
        'ApproveToolStripMenuItem
        '
        Me.ApproveToolStripMenuItem.Name = "ApproveToolStripMenuItem"
        Me.ApproveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ApproveToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ApproveToolStripMenuItem.Text = "Approve"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'LockToolStripMenuItem
        '
        Me.LockToolStripMenuItem.Name = "LockToolStripMenuItem"
        Me.LockToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.LockToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.LockToolStripMenuItem.Text = "Lock"
        '
        'ExportExcelToolStripMenuItem
        '
        Me.ExportExcelToolStripMenuItem.Name = "ExportExcelToolStripMenuItem"
        Me.ExportExcelToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExportExcelToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ExportExcelToolStripMenuItem.Text = "Export Excel"
        '
        'ViewLogToolStripMenuItem
        '
        Me.ViewLogToolStripMenuItem.Name = "ViewLogToolStripMenuItem"
        Me.ViewLogToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.ViewLogToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ViewLogToolStripMenuItem.Text = "View Log"
        '
        'txtEvent
        '
        Me.txtEvent.Location = New System.Drawing.Point(307, 47)
        Me.txtEvent.Name = "txtEvent"
        Me.txtEvent.Size = New System.Drawing.Size(57, 22)
        Me.txtEvent.TabIndex = 59
        Me.txtEvent.TabStop = False
        '
        'Column34
        '
        Me.Column34.DataPropertyName = "ProductID"
        Me.Column34.HeaderText = "Product ID"
        Me.Column34.Name = "Column34"
        Me.Column34.Width = 130
        '
        'Column35
        '
        Me.Column35.DataPropertyName = "ProductName"
        Me.Column35.HeaderText = "Description"
        Me.Column35.Name = "Column35"
        Me.Column35.Width = 120
        '
        'Column36
        '
        Me.Column36.DataPropertyName = "MadeBy"
        Me.Column36.HeaderText = "Made By"
        Me.Column36.Name = "Column36"
        Me.Column36.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column36.Width = 200
        '
        'Column37
        '
        Me.Column37.DataPropertyName = "CartonCode"
        Me.Column37.FillWeight = 90.0!
        Me.Column37.HeaderText = "Carton"
        Me.Column37.Name = "Column37"
        Me.Column37.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column37.Visible = False
        Me.Column37.Width = 80
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "SerialNumber"
        Me.Column1.HeaderText = "Serial No"
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.Width = 60
        '
        'Column29
        '
        Me.Column29.DataPropertyName = "Marking"
        Me.Column29.HeaderText = "Marking"
        Me.Column29.Name = "Column29"
        Me.Column29.Visible = False
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "Lifetime"
        Me.Column5.HeaderText = "Lifetime"
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.Width = 50
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "Quantity"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column8.Digital = 2
        Me.Column8.HeaderText = "Quantity"
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column8.Width = 80
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "Price"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column10.Digital = 2
        Me.Column10.HeaderText = "Price"
        Me.Column10.Name = "Column10"
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column10.Width = 80
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "Amount"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column3.Digital = 2
        Me.Column3.HeaderText = "Amount"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column3.Width = 90
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "StockQuantity"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column12.Digital = 2
        Me.Column12.HeaderText = "Quantity"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column12.Width = 80
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "LifetimeLeft"
        Me.Column15.HeaderText = "Lifetime"
        Me.Column15.Name = "Column15"
        Me.Column15.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column15.Width = 50
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "StockOutDate"
        Me.Column17.HeaderText = "Stock out date"
        Me.Column17.Name = "Column17"
        Me.Column17.Width = 80
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "IDRow"
        Me.Column19.HeaderText = "IDRow"
        Me.Column19.Name = "Column19"
        Me.Column19.Visible = False
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "ProductID"
        Me.Column2.HeaderText = "Product ID"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 130
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "ProductName"
        Me.Column11.HeaderText = "Description"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 120
        '
        'Column30
        '
        Me.Column30.DataPropertyName = "MadeBy"
        Me.Column30.HeaderText = "Made By"
        Me.Column30.Name = "Column30"
        Me.Column30.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column30.Width = 200
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "CartonCode"
        Me.Column6.FillWeight = 90.0!
        Me.Column6.HeaderText = "Carton"
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.Visible = False
        Me.Column6.Width = 80
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "SerialNumber"
        Me.Column9.HeaderText = "Serial No"
        Me.Column9.Name = "Column9"
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column9.Width = 60
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "Lifetime"
        Me.Column14.HeaderText = "Lifetime"
        Me.Column14.Name = "Column14"
        Me.Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column14.Width = 50
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "Quantity"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column7.Digital = 2
        Me.Column7.HeaderText = "Quantity"
        Me.Column7.Name = "Column7"
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column7.Width = 80
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "ViewDetail"
        Me.Column18.HeaderText = ""
        Me.Column18.Name = "Column18"
        Me.Column18.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column18.Visible = False
        Me.Column18.Width = 30
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "Price"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column16.Digital = 2
        Me.Column16.HeaderText = "Price"
        Me.Column16.Name = "Column16"
        Me.Column16.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column16.Width = 80
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "Amount"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column13.Digital = 2
        Me.Column13.HeaderText = "Amount"
        Me.Column13.Name = "Column13"
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column13.Width = 90
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "StockQuantity"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column4.Digital = 2
        Me.Column4.HeaderText = "Quantity"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.Width = 80
        '
        'Column21
        '
        Me.Column21.DataPropertyName = "LifetimeLeft"
        Me.Column21.HeaderText = "Lifetime"
        Me.Column21.Name = "Column21"
        Me.Column21.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column21.Width = 50
        '
        'Column23
        '
        Me.Column23.DataPropertyName = "StockOutDate"
        Me.Column23.HeaderText = "Stock out date"
        Me.Column23.Name = "Column23"
        Me.Column23.Width = 80
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "OldQuantity"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column20.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column20.Digital = 2
        Me.Column20.HeaderText = "Quantity"
        Me.Column20.Name = "Column20"
        Me.Column20.Visible = False
        Me.Column20.Width = 70
        '
        'Column25
        '
        Me.Column25.DataPropertyName = "OldProductID"
        Me.Column25.HeaderText = "Product ID"
        Me.Column25.Name = "Column25"
        Me.Column25.Visible = False
        Me.Column25.Width = 80
        '
        'Column26
        '
        Me.Column26.DataPropertyName = "OldMadeBy"
        Me.Column26.HeaderText = "Made By"
        Me.Column26.Name = "Column26"
        Me.Column26.Visible = False
        Me.Column26.Width = 120
        '
        'Column27
        '
        Me.Column27.DataPropertyName = "IDRow"
        Me.Column27.HeaderText = "IDRow"
        Me.Column27.Name = "Column27"
        Me.Column27.Visible = False
        '
        'frmInnerExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 525)
        Me.ContextMenuStrip = Me.CMSShortCut
        Me.Controls.Add(Me.txtEvent)
        Me.Controls.Add(Me.ntxtPrintInv)
        Me.Controls.Add(Me.pnlArrow)
        Me.Controls.Add(Me.ntxtPurInv)
        Me.Controls.Add(Me.pnlPrintInv)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.lblExportCol)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblPurInvQty)
        Me.Controls.Add(Me.lblPrintInvQty)
        Me.Controls.Add(Me.lblBottom)
        Me.Controls.Add(Me.lblSumAmount)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.chkDebit)
        Me.Controls.Add(Me.lblSumText)
        Me.Controls.Add(Me.txtEventNo)
        Me.Controls.Add(Me.cboSTT)
        Me.Controls.Add(Me.lblEvent)
        Me.Controls.Add(Me.lblSTT)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.chkSingle)
        Me.Controls.Add(Me.lblWeight)
        Me.Controls.Add(Me.txtCheckDate)
        Me.Controls.Add(Me.lblObject)
        Me.Controls.Add(Me.ltbSupplier)
        Me.Controls.Add(Me.lblCapacity)
        Me.Controls.Add(Me.lblSupplier)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.txtWeight)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtWorkingNo)
        Me.Controls.Add(Me.txtCapacity)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.txtContainerNo)
        Me.Controls.Add(Me.lblContainerNo)
        Me.Controls.Add(Me.lblWorkingNo)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.ltbObject)
        Me.Controls.Add(Me.txtLocation)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmInnerExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmInnerExport"
        Me.pnlArrow.ResumeLayout(False)
        Me.pnlArrow.PerformLayout()
        Me.tcExport.ResumeLayout(False)
        Me.tbViewDetail.ResumeLayout(False)
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmDetail.ResumeLayout(False)
        Me.tbViewSum.ResumeLayout(False)
        CType(Me.grdSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.picSumLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSShortCut.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
