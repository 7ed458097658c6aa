Partial Class frmInnerExport2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles MyBase.Load
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblStep1 = New System.Windows.Forms.Label
        Me.lblOC = New System.Windows.Forms.Label
        Me.lblStep2 = New System.Windows.Forms.Label
        Me.lblStep3 = New System.Windows.Forms.Label
        Me.pnlStep1 = New System.Windows.Forms.Panel
        Me.lblGD = New System.Windows.Forms.Label
        Me.lblDoiTuong = New System.Windows.Forms.Label
        Me.btnDelAtt = New System.Windows.Forms.Button
        Me.nbrQuantity = New UserCtr.NumBerTextBox
        Me.lblGDgia = New System.Windows.Forms.Label
        Me.lblVAT2 = New System.Windows.Forms.Label
        Me.lblkvh = New System.Windows.Forms.Label
        Me.lblGT2 = New System.Windows.Forms.Label
        Me.lblqd = New System.Windows.Forms.Label
        Me.lblvat = New System.Windows.Forms.Label
        Me.lblqd_gia = New System.Windows.Forms.Label
        Me.lblkvh_gia = New System.Windows.Forms.Label
        Me.lblgt = New System.Windows.Forms.Label
        Me.btnAttachment = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.btnDaXuatMuaHang = New System.Windows.Forms.Button
        Me.btnXemIn = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.btnLov = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnSaveNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabDetail = New System.Windows.Forms.TabPage
        Me.fgrdGD = New UserCtr.DataGridView()
        Me.ProductID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderPriority = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPrice = New UserCtr.NumberCol_Quantity
        Me.SignOfUnitPrice = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Amount = New UserCtr.NumberCol_Price
        Me.VatPercent = New UserCtr.NumberCol_Amount
        Me.VatTaxID = New UserCtr.NumberCol_Quantity
        Me.VatAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AmountIncludedVat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExchangeRate = New UserCtr.NumberCol_Quantity
        Me.DoiTuong = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeptID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExpenseItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.tabOther = New System.Windows.Forms.TabPage
        Me.lblVATB = New System.Windows.Forms.Label
        Me.lblDinhKhoan = New System.Windows.Forms.Label
        Me.lblTK331 = New System.Windows.Forms.Label
        Me.fGrdDinhKhoan = New UserCtr.DataGridView()
        Me.OrderApprove = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccountingObjectCodeDK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccountingObjectNameDK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DebitAccount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreditAccount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DKVatAccount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrencyID = New UserCtr.NumberCol_Quantity
        Me.ExchangeRate_Gia = New UserCtr.NumberCol_Price
        Me.DebitAmountOriginal = New UserCtr.NumberCol_Amount
        Me.DebitAmount = New UserCtr.NumberCol_Price
        Me.CreditAmountOriginal = New UserCtr.NumberCol_Amount
        Me.CreditAmount = New UserCtr.NumberCol_Quantity
        Me.BudgetItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostSetID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExpenseItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTDB = New System.Windows.Forms.Label
        Me.lblTGNH = New System.Windows.Forms.Label
        Me.fGrdDeptBudget = New System.Windows.Forms.Panel
        Me.nbrBankAmount = New UserCtr.NumBerTextBox
        Me.nbrCurrencyID = New UserCtr.NumBerTextBox
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.lblVAT = New System.Windows.Forms.Label
        Me.chkVAT = New System.Windows.Forms.CheckBox
        Me.cboDropList = New System.Windows.Forms.ComboBox
        Me.lblDropList = New System.Windows.Forms.Label
        Me.chkGrid2 = New System.Windows.Forms.CheckBox
        Me.txtCaculateCount = New System.Windows.Forms.TextBox
        Me.nbrCLICHANGE = New UserCtr.ListTextBox
        Me.lblInvoiceDate = New System.Windows.Forms.Label
        Me.btnExchangeRate = New System.Windows.Forms.Button
        Me.txtCaculatePrice = New System.Windows.Forms.TextBox
        Me.lblCurrencyID = New System.Windows.Forms.Label
        Me.txtInvoiceTemplate = New System.Windows.Forms.TextBox
        Me.lblInvoiceNo = New System.Windows.Forms.Label
        Me.txtHé_nop_thuê = New System.Windows.Forms.TextBox
        Me.lblInvoiceDate1 = New UserCtr.DateTextBox
        Me.cboAddNumber = New UserCtr.ListTextBox
        Me.txtHa_thue = New System.Windows.Forms.TextBox
        Me.txtlydothuhoi = New System.Windows.Forms.TextBox
        Me.lblInvoiceSeries = New System.Windows.Forms.Label
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.lblAnhEmPubac = New System.Windows.Forms.Label
        Me.lblInvoiceSeries1 = New System.Windows.Forms.Label
        Me.dtpNgayRaCA = New System.Windows.Forms.TextBox
        Me.lblInvoiceForm = New System.Windows.Forms.Label
        Me.lblGR = New System.Windows.Forms.Label
        Me.lblInvoiceDate2 = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.lblStep = New System.Windows.Forms.Label
        Me.dtpgoal = New System.Windows.Forms.DateTimePicker
        Me.lbSummary = New System.Windows.Forms.Label
        Me.pcrLine = New System.Windows.Forms.PictureBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopyRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSummary = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRowsDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRepresent = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExpense = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdvancePayment = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.txtDesDescription = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.dtpRegisDate = New UserCtr.DateTextBox
        Me.pnlStep1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabDetail.SuspendLayout()
        CType(Me.fgrdGD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.tabOther.SuspendLayout()
        CType(Me.fGrdDinhKhoan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.pcrLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStep1
        '
        Me.lblStep1.BackColor = System.Drawing.Color.LightBlue
        Me.lblStep1.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblStep1.Location = New System.Drawing.Point(1002, 6)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(6, 513)
        Me.lblStep1.TabIndex = 15
        '
        'lblOC
        '
        Me.lblOC.BackColor = System.Drawing.Color.LightBlue
        Me.lblOC.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblOC.Location = New System.Drawing.Point(0, 6)
        Me.lblOC.Name = "lblOC"
        Me.lblOC.Size = New System.Drawing.Size(6, 513)
        Me.lblOC.TabIndex = 14
        '
        'lblStep2
        '
        Me.lblStep2.BackColor = System.Drawing.Color.LightBlue
        Me.lblStep2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStep2.Location = New System.Drawing.Point(0, 519)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(1008, 6)
        Me.lblStep2.TabIndex = 13
        '
        'lblStep3
        '
        Me.lblStep3.BackColor = System.Drawing.Color.LightBlue
        Me.lblStep3.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblStep3.Location = New System.Drawing.Point(0, 0)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.Size = New System.Drawing.Size(1008, 6)
        Me.lblStep3.TabIndex = 12
        '
        'pnlStep1
        '
        Me.pnlStep1.BackColor = System.Drawing.Color.Transparent
        Me.pnlStep1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlStep1.Controls.Add(Me.lblGD)
        Me.pnlStep1.Controls.Add(Me.lblDoiTuong)
        Me.pnlStep1.Controls.Add(Me.btnDelAtt)
        Me.pnlStep1.Controls.Add(Me.nbrQuantity)
        Me.pnlStep1.Controls.Add(Me.lblGDgia)
        Me.pnlStep1.Controls.Add(Me.lblVAT2)
        Me.pnlStep1.Controls.Add(Me.lblkvh)
        Me.pnlStep1.Controls.Add(Me.lblGT2)
        Me.pnlStep1.Controls.Add(Me.lblqd)
        Me.pnlStep1.Controls.Add(Me.lblvat)
        Me.pnlStep1.Controls.Add(Me.lblqd_gia)
        Me.pnlStep1.Controls.Add(Me.lblkvh_gia)
        Me.pnlStep1.Controls.Add(Me.lblgt)
        Me.pnlStep1.Controls.Add(Me.btnAttachment)
        Me.pnlStep1.Controls.Add(Me.txtFileName)
        Me.pnlStep1.Controls.Add(Me.btnDaXuatMuaHang)
        Me.pnlStep1.Controls.Add(Me.btnXemIn)
        Me.pnlStep1.Controls.Add(Me.btnDelete)
        Me.pnlStep1.Controls.Add(Me.btnUpdate)
        Me.pnlStep1.Controls.Add(Me.btnAddNew)
        Me.pnlStep1.Controls.Add(Me.btnLov)
        Me.pnlStep1.Controls.Add(Me.btnCopy)
        Me.pnlStep1.Controls.Add(Me.btnSaveNew)
        Me.pnlStep1.Controls.Add(Me.btnSave)
        Me.pnlStep1.Controls.Add(Me.TabControl1)
        Me.pnlStep1.Location = New System.Drawing.Point(6, 144)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.Size = New System.Drawing.Size(995, 372)
        Me.pnlStep1.TabIndex = 18
        '
        'lblGD
        '
        Me.lblGD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGD.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGD.Location = New System.Drawing.Point(850, 295)
        Me.lblGD.Name = "lblGD"
        Me.lblGD.Size = New System.Drawing.Size(81, 18)
        Me.lblGD.TabIndex = 61
        Me.lblGD.Text = "0"
        Me.lblGD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDoiTuong
        '
        Me.lblDoiTuong.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDoiTuong.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoiTuong.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblDoiTuong.Location = New System.Drawing.Point(592, 295)
        Me.lblDoiTuong.Name = "lblDoiTuong"
        Me.lblDoiTuong.Size = New System.Drawing.Size(90, 18)
        Me.lblDoiTuong.TabIndex = 60
        Me.lblDoiTuong.Text = "0"
        Me.lblDoiTuong.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDelAtt
        '
        Me.btnDelAtt.Location = New System.Drawing.Point(112, 320)
        Me.btnDelAtt.Name = "btnDelAtt"
        Me.btnDelAtt.Size = New System.Drawing.Size(16, 24)
        Me.btnDelAtt.TabIndex = 11
        Me.btnDelAtt.Text = "..."
        Me.btnDelAtt.UseVisualStyleBackColor = True
        Me.btnDelAtt.Visible = False
        '
        'nbrQuantity
        '
        Me.nbrQuantity.Location = New System.Drawing.Point(85, 322)
        Me.nbrQuantity.Name = "nbrQuantity"
        Me.nbrQuantity.Size = New System.Drawing.Size(25, 22)
        Me.nbrQuantity.TabIndex = 12
        Me.nbrQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbrQuantity.Visible = False
        '
        'lblGDgia
        '
        Me.lblGDgia.AutoSize = True
        Me.lblGDgia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGDgia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblGDgia.Location = New System.Drawing.Point(7, 330)
        Me.lblGDgia.Name = "lblGDgia"
        Me.lblGDgia.Size = New System.Drawing.Size(78, 14)
        Me.lblGDgia.TabIndex = 59
        Me.lblGDgia.Text = "Giảm giá GD:"
        Me.lblGDgia.Visible = False
        '
        'lblVAT2
        '
        Me.lblVAT2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVAT2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVAT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblVAT2.Location = New System.Drawing.Point(85, 344)
        Me.lblVAT2.Name = "lblVAT2"
        Me.lblVAT2.Size = New System.Drawing.Size(25, 15)
        Me.lblVAT2.TabIndex = 23
        Me.lblVAT2.Text = "0"
        Me.lblVAT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVAT2.Visible = False
        '
        'lblkvh
        '
        Me.lblkvh.AutoSize = True
        Me.lblkvh.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkvh.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblkvh.Location = New System.Drawing.Point(7, 350)
        Me.lblkvh.Name = "lblkvh"
        Me.lblkvh.Size = New System.Drawing.Size(48, 14)
        Me.lblkvh.TabIndex = 22
        Me.lblkvh.Text = "Nguồn:"
        Me.lblkvh.Visible = False
        '
        'lblGT2
        '
        Me.lblGT2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGT2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblGT2.Location = New System.Drawing.Point(730, 295)
        Me.lblGT2.Name = "lblGT2"
        Me.lblGT2.Size = New System.Drawing.Size(119, 18)
        Me.lblGT2.TabIndex = 21
        Me.lblGT2.Text = "0"
        Me.lblGT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblqd
        '
        Me.lblqd.AutoSize = True
        Me.lblqd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblqd.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblqd.Location = New System.Drawing.Point(500, 297)
        Me.lblqd.Name = "lblqd"
        Me.lblqd.Size = New System.Drawing.Size(72, 14)
        Me.lblqd.TabIndex = 20
        Me.lblqd.Text = "Quy đổi:"
        '
        'lblvat
        '
        Me.lblvat.BackColor = System.Drawing.Color.Transparent
        Me.lblvat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblvat.Location = New System.Drawing.Point(306, 7)
        Me.lblvat.Name = "lblvat"
        Me.lblvat.Size = New System.Drawing.Size(458, 13)
        Me.lblvat.TabIndex = 11
        Me.lblvat.Text = "THÔNG TIN NGUYÊN TỆ VÀ VAT"
        Me.lblvat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblqd_gia
        '
        Me.lblqd_gia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblqd_gia.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblqd_gia.Location = New System.Drawing.Point(808, 5)
        Me.lblqd_gia.Name = "lblqd_gia"
        Me.lblqd_gia.Size = New System.Drawing.Size(92, 16)
        Me.lblqd_gia.TabIndex = 62
        Me.lblqd_gia.Text = "Quy đổi:"
        '
        'lblkvh_gia
        '
        Me.lblkvh_gia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkvh_gia.ForeColor = System.Drawing.Color.Chocolate
        Me.lblkvh_gia.Location = New System.Drawing.Point(894, 5)
        Me.lblkvh_gia.Name = "lblkvh_gia"
        Me.lblkvh_gia.Size = New System.Drawing.Size(100, 16)
        Me.lblkvh_gia.TabIndex = 62
        Me.lblkvh_gia.Text = "Giá DN:"
        Me.lblkvh_gia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblgt
        '
        Me.lblgt.AutoSize = True
        Me.lblgt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblgt.Location = New System.Drawing.Point(7, 309)
        Me.lblgt.Name = "lblgt"
        Me.lblgt.Size = New System.Drawing.Size(72, 14)
        Me.lblgt.TabIndex = 58
        Me.lblgt.Text = "_______"
        Me.lblgt.Visible = False
        '
        'btnAttachment
        '
        Me.btnAttachment.Location = New System.Drawing.Point(686, 339)
        Me.btnAttachment.Name = "btnAttachment"
        Me.btnAttachment.Size = New System.Drawing.Size(75, 24)
        Me.btnAttachment.TabIndex = 9
        Me.btnAttachment.Tag = "invisible"
        Me.btnAttachment.Text = "Đính kèm"
        Me.btnAttachment.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(85, 301)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(25, 22)
        Me.txtFileName.TabIndex = 57
        Me.txtFileName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFileName.Visible = False
        '
        'btnDaXuatMuaHang
        '
        Me.btnDaXuatMuaHang.Location = New System.Drawing.Point(685, 339)
        Me.btnDaXuatMuaHang.Name = "btnDaXuatMuaHang"
        Me.btnDaXuatMuaHang.Size = New System.Drawing.Size(75, 24)
        Me.btnDaXuatMuaHang.TabIndex = 8
        Me.btnDaXuatMuaHang.Text = "Đã xuất..."
        Me.btnDaXuatMuaHang.UseVisualStyleBackColor = True
        Me.btnDaXuatMuaHang.Visible = False
        '
        'btnXemIn
        '
        Me.btnXemIn.Location = New System.Drawing.Point(610, 339)
        Me.btnXemIn.Name = "btnXemIn"
        Me.btnXemIn.Size = New System.Drawing.Size(75, 24)
        Me.btnXemIn.TabIndex = 7
        Me.btnXemIn.Text = "Xem - In"
        Me.btnXemIn.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(761, 339)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(82, 24)
        Me.btnDelete.TabIndex = 10
        Me.btnDelete.Text = "Xóa bỏ"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(385, 339)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 24)
        Me.btnUpdate.TabIndex = 4
        Me.btnUpdate.Tag = "invisible"
        Me.btnUpdate.Text = "Cập nhật"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnAddNew
        '
        Me.btnAddNew.Location = New System.Drawing.Point(310, 339)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(75, 24)
        Me.btnAddNew.TabIndex = 3
        Me.btnAddNew.Tag = "invisible"
        Me.btnAddNew.Text = "Lưu qua..."
        Me.btnAddNew.UseVisualStyleBackColor = True
        '
        'btnLov
        '
        Me.btnLov.Location = New System.Drawing.Point(535, 339)
        Me.btnLov.Name = "btnLov"
        Me.btnLov.Size = New System.Drawing.Size(75, 24)
        Me.btnLov.TabIndex = 6
        Me.btnLov.Tag = "invisible"
        Me.btnLov.Text = "Xuất hóa đơn"
        Me.btnLov.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(460, 339)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 24)
        Me.btnCopy.TabIndex = 5
        Me.btnCopy.Tag = "invisible"
        Me.btnCopy.Text = ""
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnSaveNew
        '
        Me.btnSaveNew.Location = New System.Drawing.Point(214, 339)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(96, 24)
        Me.btnSaveNew.TabIndex = 2
        Me.btnSaveNew.Tag = "invisible"
        Me.btnSaveNew.Text = ""
        Me.btnSaveNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(139, 339)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 24)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Tag = "invisible"
        Me.btnSave.Text = "Lưu qua"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabDetail)
        Me.TabControl1.Controls.Add(Me.tabOther)
        Me.TabControl1.Location = New System.Drawing.Point(6, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(988, 292)
        Me.TabControl1.TabIndex = 0
        '
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.fgrdGD)
        Me.tabDetail.Location = New System.Drawing.Point(4, 23)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDetail.Size = New System.Drawing.Size(980, 265)
        Me.tabDetail.TabIndex = 0
        Me.tabDetail.Text = "Chi tiết"
        Me.tabDetail.UseVisualStyleBackColor = True
        '
        'fgrdGD
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.fgrdGD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.fgrdGD.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.fgrdGD.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.fgrdGD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.fgrdGD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.fgrdGD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ProductID, Me.ProductCode, Me.ProductName, Me.OrderPriority, Me.Unit, Me.Quantity, Me.UnitPrice, Me.SignOfUnitPrice, Me.Amount, Me.VatPercent, Me.VatTaxID, Me.VatAmount, Me.AmountIncludedVat, Me.ExchangeRate, Me.DoiTuong, Me.DeptID, Me.ExpenseItemID})
        Me.fgrdGD.ContextMenuStrip = Me.ContextMenuStrip2
        Me.fgrdGD.EnableHeadersVisualStyles = False
        Me.fgrdGD.Location = New System.Drawing.Point(-2, 0)
        Me.fgrdGD.MergeHeader = True
        Me.fgrdGD.Name = "fgrdGD"
        Me.fgrdGD.OrderOfEnterKeys = ""
        Me.fgrdGD.RowHeadersWidth = 31
        Me.fgrdGD.Size = New System.Drawing.Size(983, 268)
        Me.fgrdGD.TabIndex = 0
        '
        'ProductID
        '
        Me.ProductID.DataPropertyName = "ProductID"
        Me.ProductID.HeaderText = "ProductID"
        Me.ProductID.Name = "ProductID"
        Me.ProductID.Width = 130
        '
        'ProductCode
        '
        Me.ProductCode.DataPropertyName = "ProductCode"
        Me.ProductCode.HeaderText = "Mã VTHH"
        Me.ProductCode.Name = "ProductCode"
        Me.ProductCode.Width = 120
        '
        'ProductName
        '
        Me.ProductName.DataPropertyName = "ProductName"
        Me.ProductName.HeaderText = "Tên VTHH"
        Me.ProductName.Name = "ProductName"
        Me.ProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ProductName.Width = 200
        '
        'OrderPriority
        '
        Me.OrderPriority.DataPropertyName = "OrderPriority"
        Me.OrderPriority.FillWeight = 90.0!
        Me.OrderPriority.HeaderText = "Đối tượng"
        Me.OrderPriority.Name = "OrderPriority"
        Me.OrderPriority.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OrderPriority.Visible = False
        Me.OrderPriority.Width = 80
        '
        'Unit
        '
        Me.Unit.DataPropertyName = "Unit"
        Me.Unit.HeaderText = "Đv tính"
        Me.Unit.Name = "Unit"
        Me.Unit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Unit.Width = 60
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        Me.Quantity.HeaderText = "Số lượng"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Quantity.Width = 50
        '
        'UnitPrice
        '
        Me.UnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UnitPrice.DefaultCellStyle = DataGridViewCellStyle3
        Me.UnitPrice.Digital = 2
        Me.UnitPrice.HeaderText = "Đơn giá"
        Me.UnitPrice.Name = "UnitPrice"
        Me.UnitPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UnitPrice.Width = 80
        '
        'SignOfUnitPrice
        '
        Me.SignOfUnitPrice.DataPropertyName = "SignOfUnitPrice"
        Me.SignOfUnitPrice.HeaderText = ""
        Me.SignOfUnitPrice.Name = "SignOfUnitPrice"
        Me.SignOfUnitPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SignOfUnitPrice.Visible = False
        Me.SignOfUnitPrice.Width = 30
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "Amount"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle4
        Me.Amount.Digital = 2
        Me.Amount.HeaderText = "Thành tiền"
        Me.Amount.Name = "Amount"
        Me.Amount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Amount.Width = 80
        '
        'VatPercent
        '
        Me.VatPercent.DataPropertyName = "VatPercent"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VatPercent.DefaultCellStyle = DataGridViewCellStyle5
        Me.VatPercent.Digital = 2
        Me.VatPercent.HeaderText = "%VAT"
        Me.VatPercent.Name = "VatPercent"
        Me.VatPercent.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VatPercent.Width = 90
        '
        'VatTaxID
        '
        Me.VatTaxID.DataPropertyName = "VATAccount"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VatTaxID.DefaultCellStyle = DataGridViewCellStyle6
        Me.VatTaxID.Digital = 2
        Me.VatTaxID.HeaderText = "Đơn giá"
        Me.VatTaxID.Name = "VatTaxID"
        Me.VatTaxID.ReadOnly = True
        Me.VatTaxID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VatTaxID.Width = 80
        '
        'VatAmount
        '
        Me.VatAmount.DataPropertyName = "VATAmount"
        Me.VatAmount.HeaderText = "Số lượng"
        Me.VatAmount.Name = "VatAmount"
        Me.VatAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VatAmount.Width = 50
        '
        'AmountIncludedVat
        '
        Me.AmountIncludedVat.DataPropertyName = "AmountIncludedVAT"
        Me.AmountIncludedVat.HeaderText = "Tổng tiền"
        Me.AmountIncludedVat.Name = "AmountIncludedVat"
        Me.AmountIncludedVat.Width = 80
        '
        'ExchangeRate
        '
        Me.ExchangeRate.DataPropertyName = "ExchangeRate"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExchangeRate.DefaultCellStyle = DataGridViewCellStyle7
        Me.ExchangeRate.Digital = 2
        Me.ExchangeRate.HeaderText = "Đơn giá"
        Me.ExchangeRate.Name = "ExchangeRate"
        Me.ExchangeRate.Visible = False
        Me.ExchangeRate.Width = 70
        '
        'DoiTuong
        '
        Me.DoiTuong.DataPropertyName = "DoiTuong"
        Me.DoiTuong.HeaderText = "ProductID"
        Me.DoiTuong.Name = "DoiTuong"
        Me.DoiTuong.Visible = False
        Me.DoiTuong.Width = 80
        '
        'DeptID
        '
        Me.DeptID.DataPropertyName = "DeptID"
        Me.DeptID.HeaderText = "Tên VTHH"
        Me.DeptID.Name = "DeptID"
        Me.DeptID.Visible = False
        Me.DeptID.Width = 120
        '
        'ExpenseItemID
        '
        Me.ExpenseItemID.DataPropertyName = "ExpenseItemID"
        Me.ExpenseItemID.HeaderText = "ExpenseItemID"
        Me.ExpenseItemID.Name = "ExpenseItemID"
        Me.ExpenseItemID.Visible = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem11, Me.MenuItem10, Me.MenuItem12, Me.MenuItem13})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(157, 92)
        '
        'MenuItem11
        '
        Me.MenuItem11.Name = "MenuItem11"
        Me.MenuItem11.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.MenuItem11.Size = New System.Drawing.Size(156, 22)
        Me.MenuItem11.Text = "Xóa hàng"
        Me.MenuItem11.Visible = False
        '
        'MenuItem10
        '
        Me.MenuItem10.Name = "MenuItem10"
        Me.MenuItem10.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.MenuItem10.Size = New System.Drawing.Size(156, 22)
        Me.MenuItem10.Text = "Thêm hàng"
        '
        'MenuItem12
        '
        Me.MenuItem12.Name = "MenuItem12"
        Me.MenuItem12.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.MenuItem12.Size = New System.Drawing.Size(156, 22)
        Me.MenuItem12.Text = "Chèn dòng phía trên"
        '
        'MenuItem13
        '
        Me.MenuItem13.Name = "MenuItem13"
        Me.MenuItem13.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.MenuItem13.Size = New System.Drawing.Size(156, 22)
        Me.MenuItem13.Text = "Nhân đôi hàng"
        '
        'tabOther
        '
        Me.tabOther.Controls.Add(Me.lblVATB)
        Me.tabOther.Controls.Add(Me.lblDinhKhoan)
        Me.tabOther.Controls.Add(Me.lblTK331)
        Me.tabOther.Controls.Add(Me.fGrdDinhKhoan)
        Me.tabOther.Location = New System.Drawing.Point(4, 23)
        Me.tabOther.Name = "tabOther"
        Me.tabOther.Size = New System.Drawing.Size(980, 265)
        Me.tabOther.TabIndex = 1
        Me.tabOther.Text = "Dinh khoan"
        Me.tabOther.UseVisualStyleBackColor = True
        '
        'lblVATB
        '
        Me.lblVATB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVATB.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblVATB.Location = New System.Drawing.Point(840, 243)
        Me.lblVATB.Name = "lblVATB"
        Me.lblVATB.Size = New System.Drawing.Size(81, 18)
        Me.lblVATB.TabIndex = 62
        Me.lblVATB.Text = "0"
        Me.lblVATB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDinhKhoan
        '
        Me.lblDinhKhoan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDinhKhoan.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDinhKhoan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDinhKhoan.Location = New System.Drawing.Point(720, 243)
        Me.lblDinhKhoan.Name = "lblDinhKhoan"
        Me.lblDinhKhoan.Size = New System.Drawing.Size(119, 18)
        Me.lblDinhKhoan.TabIndex = 62
        Me.lblDinhKhoan.Text = "0"
        Me.lblDinhKhoan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTK331
        '
        Me.lblTK331.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTK331.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTK331.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblTK331.Location = New System.Drawing.Point(582, 243)
        Me.lblTK331.Name = "lblTK331"
        Me.lblTK331.Size = New System.Drawing.Size(90, 18)
        Me.lblTK331.TabIndex = 62
        Me.lblTK331.Text = "0"
        Me.lblTK331.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fGrdDinhKhoan
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.AliceBlue
        Me.fGrdDinhKhoan.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.fGrdDinhKhoan.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.fGrdDinhKhoan.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.fGrdDinhKhoan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.fGrdDinhKhoan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.fGrdDinhKhoan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OrderApprove, Me.AccountingObjectCodeDK, Me.AccountingObjectNameDK, Me.DescriptionDK, Me.DebitAccount, Me.CreditAccount, Me.DKVatAccount, Me.CurrencyID, Me.ExchangeRate_Gia, Me.DebitAmountOriginal, Me.DebitAmount, Me.CreditAmountOriginal, Me.CreditAmount, Me.BudgetItemID, Me.CostSetID, Me.ExpenseItemName})
        Me.fGrdDinhKhoan.ContextMenuStrip = Me.ContextMenuStrip2
        Me.fGrdDinhKhoan.EnableHeadersVisualStyles = False
        Me.fGrdDinhKhoan.Location = New System.Drawing.Point(-2, 0)
        Me.fGrdDinhKhoan.MergeHeader = True
        Me.fGrdDinhKhoan.Name = "fGrdDinhKhoan"
        Me.fGrdDinhKhoan.OrderOfEnterKeys = ""
        Me.fGrdDinhKhoan.RowHeadersWidth = 31
        Me.fGrdDinhKhoan.Size = New System.Drawing.Size(983, 242)
        Me.fGrdDinhKhoan.TabIndex = 1
        '
        'OrderApprove
        '
        Me.OrderApprove.DataPropertyName = "ProductID"
        Me.OrderApprove.HeaderText = "ProductID"
        Me.OrderApprove.Name = "OrderApprove"
        Me.OrderApprove.Width = 130
        '
        'AccountingObjectCodeDK
        '
        Me.AccountingObjectCodeDK.DataPropertyName = "ProductCode"
        Me.AccountingObjectCodeDK.HeaderText = "Mã VTHH"
        Me.AccountingObjectCodeDK.Name = "AccountingObjectCodeDK"
        Me.AccountingObjectCodeDK.Width = 120
        '
        'AccountingObjectNameDK
        '
        Me.AccountingObjectNameDK.DataPropertyName = "ProductName"
        Me.AccountingObjectNameDK.HeaderText = "Tên VTHH"
        Me.AccountingObjectNameDK.Name = "AccountingObjectNameDK"
        Me.AccountingObjectNameDK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AccountingObjectNameDK.Width = 200
        '
        'DescriptionDK
        '
        Me.DescriptionDK.DataPropertyName = "OrderPriority"
        Me.DescriptionDK.FillWeight = 90.0!
        Me.DescriptionDK.HeaderText = "Đối tượng"
        Me.DescriptionDK.Name = "DescriptionDK"
        Me.DescriptionDK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescriptionDK.Visible = False
        Me.DescriptionDK.Width = 80
        '
        'DebitAccount
        '
        Me.DebitAccount.DataPropertyName = "Unit"
        Me.DebitAccount.HeaderText = "Đv tính"
        Me.DebitAccount.Name = "DebitAccount"
        Me.DebitAccount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DebitAccount.Width = 60
        '
        'CreditAccount
        '
        Me.CreditAccount.DataPropertyName = "CreditAccount"
        Me.CreditAccount.HeaderText = "TK Có"
        Me.CreditAccount.Name = "CreditAccount"
        Me.CreditAccount.Visible = False
        '
        'DKVatAccount
        '
        Me.DKVatAccount.DataPropertyName = "Quantity"
        Me.DKVatAccount.HeaderText = "Số lượng"
        Me.DKVatAccount.Name = "DKVatAccount"
        Me.DKVatAccount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DKVatAccount.Width = 40
        '
        'CurrencyID
        '
        Me.CurrencyID.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CurrencyID.DefaultCellStyle = DataGridViewCellStyle10
        Me.CurrencyID.Digital = 2
        Me.CurrencyID.HeaderText = "Đơn giá"
        Me.CurrencyID.Name = "CurrencyID"
        Me.CurrencyID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CurrencyID.Width = 60
        '
        'ExchangeRate_Gia
        '
        Me.ExchangeRate_Gia.DataPropertyName = "Amount"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ExchangeRate_Gia.DefaultCellStyle = DataGridViewCellStyle11
        Me.ExchangeRate_Gia.Digital = 2
        Me.ExchangeRate_Gia.HeaderText = "Thành tiền"
        Me.ExchangeRate_Gia.Name = "ExchangeRate_Gia"
        Me.ExchangeRate_Gia.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ExchangeRate_Gia.Width = 80
        '
        'DebitAmountOriginal
        '
        Me.DebitAmountOriginal.DataPropertyName = "VatPercent"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DebitAmountOriginal.DefaultCellStyle = DataGridViewCellStyle12
        Me.DebitAmountOriginal.Digital = 2
        Me.DebitAmountOriginal.HeaderText = "%VAT"
        Me.DebitAmountOriginal.Name = "DebitAmountOriginal"
        Me.DebitAmountOriginal.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DebitAmountOriginal.Width = 90
        '
        'DebitAmount
        '
        Me.DebitAmount.DataPropertyName = "DebitAmount"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DebitAmount.DefaultCellStyle = DataGridViewCellStyle13
        Me.DebitAmount.Digital = 2
        Me.DebitAmount.HeaderText = "Giá DN"
        Me.DebitAmount.Name = "DebitAmount"
        Me.DebitAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DebitAmount.Width = 70
        '
        'CreditAmountOriginal
        '
        Me.CreditAmountOriginal.DataPropertyName = "CreditAmountOriginal"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CreditAmountOriginal.DefaultCellStyle = DataGridViewCellStyle14
        Me.CreditAmountOriginal.Digital = 2
        Me.CreditAmountOriginal.HeaderText = "Ghi Có (NT)"
        Me.CreditAmountOriginal.Name = "CreditAmountOriginal"
        Me.CreditAmountOriginal.Width = 80
        '
        'CreditAmount
        '
        Me.CreditAmount.DataPropertyName = "VATAccount"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CreditAmount.DefaultCellStyle = DataGridViewCellStyle15
        Me.CreditAmount.Digital = 2
        Me.CreditAmount.HeaderText = "Đơn giá"
        Me.CreditAmount.Name = "CreditAmount"
        Me.CreditAmount.ReadOnly = True
        Me.CreditAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CreditAmount.Width = 80
        '
        'BudgetItemID
        '
        Me.BudgetItemID.DataPropertyName = "VATAmount"
        Me.BudgetItemID.HeaderText = "Số lượng"
        Me.BudgetItemID.Name = "BudgetItemID"
        Me.BudgetItemID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BudgetItemID.Width = 50
        '
        'CostSetID
        '
        Me.CostSetID.DataPropertyName = "AmountIncludedVAT"
        Me.CostSetID.HeaderText = "Tổng tiền"
        Me.CostSetID.Name = "CostSetID"
        Me.CostSetID.Width = 80
        '
        'ExpenseItemName
        '
        Me.ExpenseItemName.DataPropertyName = "ExpenseItemID"
        Me.ExpenseItemName.HeaderText = "ExpenseItemID"
        Me.ExpenseItemName.Name = "ExpenseItemName"
        Me.ExpenseItemName.Visible = False
        '
        'lblTDB
        '
        Me.lblTDB.BackColor = System.Drawing.Color.Transparent
        Me.lblTDB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTDB.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTDB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblTDB.Location = New System.Drawing.Point(62, 52)
        Me.lblTDB.Name = "lblTDB"
        Me.lblTDB.Size = New System.Drawing.Size(116, 16)
        Me.lblTDB.TabIndex = 25
        Me.lblTDB.Text = "0"
        Me.lblTDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTDB.Visible = False
        '
        'lblTGNH
        '
        Me.lblTGNH.AutoSize = True
        Me.lblTGNH.BackColor = System.Drawing.Color.Transparent
        Me.lblTGNH.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTGNH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTGNH.Location = New System.Drawing.Point(29, 52)
        Me.lblTGNH.Name = "lblTGNH"
        Me.lblTGNH.Size = New System.Drawing.Size(44, 14)
        Me.lblTGNH.TabIndex = 24
        Me.lblTGNH.Text = "TGNH:"
        Me.lblTGNH.Visible = False
        '
        'fGrdDeptBudget
        '
        Me.fGrdDeptBudget.BackColor = System.Drawing.Color.Transparent
        Me.fGrdDeptBudget.Location = New System.Drawing.Point(7, 44)
        Me.fGrdDeptBudget.Name = "fGrdDeptBudget"
        Me.fGrdDeptBudget.Size = New System.Drawing.Size(10, 134)
        Me.fGrdDeptBudget.TabIndex = 17
        '
        'nbrBankAmount
        '
        Me.nbrBankAmount.Location = New System.Drawing.Point(956, 40)
        Me.nbrBankAmount.Name = "nbrBankAmount"
        Me.nbrBankAmount.Size = New System.Drawing.Size(17, 22)
        Me.nbrBankAmount.TabIndex = 2
        Me.nbrBankAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbrBankAmount.Visible = False
        '
        'nbrCurrencyID
        '
        Me.nbrCurrencyID.Location = New System.Drawing.Point(924, 69)
        Me.nbrCurrencyID.Name = "nbrCurrencyID"
        Me.nbrCurrencyID.Size = New System.Drawing.Size(35, 22)
        Me.nbrCurrencyID.TabIndex = 5
        Me.nbrCurrencyID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbrCurrencyID.Visible = False
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTotalAmount.Location = New System.Drawing.Point(845, 39)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(105, 14)
        Me.lblTotalAmount.TabIndex = 56
        Me.lblTotalAmount.Text = "Tỷ giá % thuế GTGT"
        Me.lblTotalAmount.Visible = False
        '
        'lblVAT
        '
        Me.lblVAT.AutoSize = True
        Me.lblVAT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblVAT.Location = New System.Drawing.Point(858, 73)
        Me.lblVAT.Name = "lblVAT"
        Me.lblVAT.Size = New System.Drawing.Size(57, 14)
        Me.lblVAT.TabIndex = 58
        Me.lblVAT.Text = "Tỷ giá %"
        Me.lblVAT.Visible = False
        '
        'chkVAT
        '
        Me.chkVAT.AutoSize = True
        Me.chkVAT.BackColor = System.Drawing.Color.Transparent
        Me.chkVAT.Location = New System.Drawing.Point(876, 53)
        Me.chkVAT.Name = "chkVAT"
        Me.chkVAT.Size = New System.Drawing.Size(117, 18)
        Me.chkVAT.TabIndex = 19
        Me.chkVAT.Text = "Chuyển VAT thuế"
        Me.chkVAT.UseVisualStyleBackColor = False
        Me.chkVAT.Visible = False
        '
        'cboDropList
        '
        Me.cboDropList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDropList.FormattingEnabled = True
        Me.cboDropList.Location = New System.Drawing.Point(979, 96)
        Me.cboDropList.Name = "cboDropList"
        Me.cboDropList.Size = New System.Drawing.Size(14, 22)
        Me.cboDropList.TabIndex = 3
        Me.cboDropList.Visible = False
        '
        'lblDropList
        '
        Me.lblDropList.AutoSize = True
        Me.lblDropList.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDropList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDropList.Location = New System.Drawing.Point(881, 97)
        Me.lblDropList.Name = "lblDropList"
        Me.lblDropList.Size = New System.Drawing.Size(92, 14)
        Me.lblDropList.TabIndex = 55
        Me.lblDropList.Text = "FX/DropDownList"
        Me.lblDropList.Visible = False
        '
        'chkGrid2
        '
        Me.chkGrid2.AutoSize = True
        Me.chkGrid2.BackColor = System.Drawing.Color.Transparent
        Me.chkGrid2.Location = New System.Drawing.Point(890, 69)
        Me.chkGrid2.Name = "chkGrid2"
        Me.chkGrid2.Size = New System.Drawing.Size(103, 18)
        Me.chkGrid2.TabIndex = 15
        Me.chkGrid2.Text = "Giảm giá nhóm"
        Me.chkGrid2.UseVisualStyleBackColor = False
        Me.chkGrid2.Visible = False
        '
        'txtCaculateCount
        '
        Me.txtCaculateCount.Location = New System.Drawing.Point(834, 65)
        Me.txtCaculateCount.Name = "txtCaculateCount"
        Me.txtCaculateCount.Size = New System.Drawing.Size(18, 22)
        Me.txtCaculateCount.TabIndex = 5
        Me.txtCaculateCount.Visible = False
        '
        'nbrCLICHANGE
        '
        Me.nbrCLICHANGE.DisplayMember = "CurrencyID"
        Me.nbrCLICHANGE.HeightOfList = 150
        Me.nbrCLICHANGE.Location = New System.Drawing.Point(890, 72)
        Me.nbrCLICHANGE.Name = "nbrCLICHANGE"
        Me.nbrCLICHANGE.Size = New System.Drawing.Size(13, 22)
        Me.nbrCLICHANGE.TabIndex = 4
        Me.nbrCLICHANGE.ValueMember = "Name"
        Me.nbrCLICHANGE.Visible = False
        Me.nbrCLICHANGE.WidthOfList = 200
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.AutoSize = True
        Me.lblInvoiceDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblInvoiceDate.Location = New System.Drawing.Point(858, 97)
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.Size = New System.Drawing.Size(85, 14)
        Me.lblInvoiceDate.TabIndex = 54
        Me.lblInvoiceDate.Text = "Khoản mục CP:"
        Me.lblInvoiceDate.Visible = False
        '
        'btnExchangeRate
        '
        Me.btnExchangeRate.BackColor = System.Drawing.Color.Transparent
        Me.btnExchangeRate.FlatAppearance.BorderSize = 0
        Me.btnExchangeRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExchangeRate.Location = New System.Drawing.Point(772, 70)
        Me.btnExchangeRate.Name = "btnExchangeRate"
        Me.btnExchangeRate.Size = New System.Drawing.Size(70, 21)
        Me.btnExchangeRate.TabIndex = 53
        Me.btnExchangeRate.Text = "Tỷ giá"
        Me.btnExchangeRate.UseVisualStyleBackColor = False
        '
        'txtCaculatePrice
        '
        Me.txtCaculatePrice.Location = New System.Drawing.Point(874, 52)
        Me.txtCaculatePrice.Name = "txtCaculatePrice"
        Me.txtCaculatePrice.Size = New System.Drawing.Size(12, 22)
        Me.txtCaculatePrice.TabIndex = 9
        Me.txtCaculatePrice.Visible = False
        '
        'lblCurrencyID
        '
        Me.lblCurrencyID.AutoSize = True
        Me.lblCurrencyID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrencyID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCurrencyID.Location = New System.Drawing.Point(858, 83)
        Me.lblCurrencyID.Name = "lblCurrencyID"
        Me.lblCurrencyID.Size = New System.Drawing.Size(82, 14)
        Me.lblCurrencyID.TabIndex = 21
        Me.lblCurrencyID.Text = "Đơn vị tiền tệ:"
        Me.lblCurrencyID.Visible = False
        '
        'txtInvoiceTemplate
        '
        Me.txtInvoiceTemplate.Location = New System.Drawing.Point(924, 50)
        Me.txtInvoiceTemplate.Name = "txtInvoiceTemplate"
        Me.txtInvoiceTemplate.Size = New System.Drawing.Size(40, 22)
        Me.txtInvoiceTemplate.TabIndex = 9
        Me.txtInvoiceTemplate.Visible = False
        '
        'lblInvoiceNo
        '
        Me.lblInvoiceNo.AutoSize = True
        Me.lblInvoiceNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblInvoiceNo.Location = New System.Drawing.Point(889, 54)
        Me.lblInvoiceNo.Name = "lblInvoiceNo"
        Me.lblInvoiceNo.Size = New System.Drawing.Size(33, 14)
        Me.lblInvoiceNo.TabIndex = 19
        Me.lblInvoiceNo.Text = "Mẫu:"
        Me.lblInvoiceNo.Visible = False
        '
        'txtHé_nop_thuê
        '
        Me.txtHé_nop_thuê.Location = New System.Drawing.Point(428, 69)
        Me.txtHé_nop_thuê.Name = "txtHé_nop_thuê"
        Me.txtHé_nop_thuê.Size = New System.Drawing.Size(342, 22)
        Me.txtHé_nop_thuê.TabIndex = 4
        '
        'lblInvoiceDate1
        '
        Me.lblInvoiceDate1.Location = New System.Drawing.Point(509, 47)
        Me.lblInvoiceDate1.Name = "lblInvoiceDate1"
        Me.lblInvoiceDate1.Size = New System.Drawing.Size(90, 22)
        Me.lblInvoiceDate1.TabIndex = 1
        '
        'cboAddNumber
        '
        Me.cboAddNumber.DisplayMember = "CurrencyID"
        Me.cboAddNumber.HeightOfList = 150
        Me.cboAddNumber.Location = New System.Drawing.Point(292, 69)
        Me.cboAddNumber.Name = "cboAddNumber"
        Me.cboAddNumber.Size = New System.Drawing.Size(137, 22)
        Me.cboAddNumber.TabIndex = 3
        Me.cboAddNumber.ValueMember = "Name"
        Me.cboAddNumber.WidthOfList = 200
        '
        'txtHa_thue
        '
        Me.txtHa_thue.Location = New System.Drawing.Point(927, 114)
        Me.txtHa_thue.Name = "txtHa_thue"
        Me.txtHa_thue.Size = New System.Drawing.Size(46, 22)
        Me.txtHa_thue.TabIndex = 11
        Me.txtHa_thue.Visible = False
        '
        'txtlydothuhoi
        '
        Me.txtlydothuhoi.Location = New System.Drawing.Point(292, 113)
        Me.txtlydothuhoi.Name = "txtlydothuhoi"
        Me.txtlydothuhoi.Size = New System.Drawing.Size(478, 22)
        Me.txtlydothuhoi.TabIndex = 6
        '
        'lblInvoiceSeries
        '
        Me.lblInvoiceSeries.AutoSize = True
        Me.lblInvoiceSeries.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceSeries.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblInvoiceSeries.Location = New System.Drawing.Point(862, 118)
        Me.lblInvoiceSeries.Name = "lblInvoiceSeries"
        Me.lblInvoiceSeries.Size = New System.Drawing.Size(66, 14)
        Me.lblInvoiceSeries.TabIndex = 0
        Me.lblInvoiceSeries.Text = "Ký hiệu HĐ:"
        Me.lblInvoiceSeries.Visible = False
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(292, 91)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(478, 22)
        Me.txtReason.TabIndex = 5
        '
        'lblAnhEmPubac
        '
        Me.lblAnhEmPubac.AutoSize = True
        Me.lblAnhEmPubac.BackColor = System.Drawing.Color.Transparent
        Me.lblAnhEmPubac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnhEmPubac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAnhEmPubac.Location = New System.Drawing.Point(226, 118)
        Me.lblAnhEmPubac.Name = "lblAnhEmPubac"
        Me.lblAnhEmPubac.Size = New System.Drawing.Size(62, 14)
        Me.lblAnhEmPubac.TabIndex = 0
        Me.lblAnhEmPubac.Text = "Nhân viên:"
        '
        'lblInvoiceSeries1
        '
        Me.lblInvoiceSeries1.AutoSize = True
        Me.lblInvoiceSeries1.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceSeries1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceSeries1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblInvoiceSeries1.Location = New System.Drawing.Point(225, 94)
        Me.lblInvoiceSeries1.Name = "lblInvoiceSeries1"
        Me.lblInvoiceSeries1.Size = New System.Drawing.Size(47, 14)
        Me.lblInvoiceSeries1.TabIndex = 0
        Me.lblInvoiceSeries1.Text = "Số CÁ:"
        '
        'dtpNgayRaCA
        '
        Me.dtpNgayRaCA.Location = New System.Drawing.Point(363, 47)
        Me.dtpNgayRaCA.Name = "dtpNgayRaCA"
        Me.dtpNgayRaCA.Size = New System.Drawing.Size(66, 22)
        Me.dtpNgayRaCA.TabIndex = 0
        Me.dtpNgayRaCA.TabStop = False
        '
        'lblInvoiceForm
        '
        Me.lblInvoiceForm.AutoSize = True
        Me.lblInvoiceForm.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceForm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceForm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblInvoiceForm.Location = New System.Drawing.Point(225, 74)
        Me.lblInvoiceForm.Name = "lblInvoiceForm"
        Me.lblInvoiceForm.Size = New System.Drawing.Size(46, 14)
        Me.lblInvoiceForm.TabIndex = 0
        Me.lblInvoiceForm.Text = "Kho HCS:"
        '
        'lblGR
        '
        Me.lblGR.AutoSize = True
        Me.lblGR.BackColor = System.Drawing.Color.Transparent
        Me.lblGR.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblGR.Location = New System.Drawing.Point(437, 51)
        Me.lblGR.Name = "lblGR"
        Me.lblGR.Size = New System.Drawing.Size(69, 14)
        Me.lblGR.TabIndex = 0
        Me.lblGR.Text = "Từ kho HCS:"
        '
        'lblInvoiceDate2
        '
        Me.lblInvoiceDate2.AutoSize = True
        Me.lblInvoiceDate2.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceDate2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceDate2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblInvoiceDate2.Location = New System.Drawing.Point(225, 51)
        Me.lblInvoiceDate2.Name = "lblInvoiceDate2"
        Me.lblInvoiceDate2.Size = New System.Drawing.Size(52, 14)
        Me.lblInvoiceDate2.TabIndex = 0
        Me.lblInvoiceDate2.Text = "Ngày cá:"
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTop.Controls.Add(Me.lblStep)
        Me.pnlTop.Controls.Add(Me.dtpgoal)
        Me.pnlTop.Controls.Add(Me.lbSummary)
        Me.pnlTop.Controls.Add(Me.pcrLine)
        Me.pnlTop.Controls.Add(Me.lblDescription)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(6, 6)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(996, 40)
        Me.pnlTop.TabIndex = 16
        '
        'lblStep
        '
        Me.lblStep.AutoSize = True
        Me.lblStep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStep.Location = New System.Drawing.Point(692, 11)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(11, 14)
        Me.lblStep.TabIndex = 62
        Me.lblStep.Text = "/"
        '
        'dtpgoal
        '
        Me.dtpgoal.CustomFormat = "dd/MM/yyyy"
        Me.dtpgoal.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpgoal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpgoal.Location = New System.Drawing.Point(503, 5)
        Me.dtpgoal.Name = "dtpgoal"
        Me.dtpgoal.ShowUpDown = True
        Me.dtpgoal.Size = New System.Drawing.Size(91, 26)
        Me.dtpgoal.TabIndex = 0
        '
        'lbSummary
        '
        Me.lbSummary.AutoSize = True
        Me.lbSummary.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSummary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lbSummary.Location = New System.Drawing.Point(614, 12)
        Me.lbSummary.Name = "lbSummary"
        Me.lbSummary.Size = New System.Drawing.Size(71, 14)
        Me.lbSummary.TabIndex = 61
        Me.lbSummary.Text = "(100% Large)"
        '
        'pcrLine
        '
        Me.pcrLine.BackColor = System.Drawing.Color.Gainsboro
        Me.pcrLine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pcrLine.Location = New System.Drawing.Point(1, 34)
        Me.pcrLine.Name = "pcrLine"
        Me.pcrLine.Size = New System.Drawing.Size(995, 1)
        Me.pcrLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pcrLine.TabIndex = 1
        Me.pcrLine.TabStop = False
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblDescription.Location = New System.Drawing.Point(2, 1)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(495, 32)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "CHI NHÁNH"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddRow, Me.mnuDelete, Me.mnuCopyRow, Me.mnuInsertRow, Me.mnuSummary, Me.mnuRowsDetail, Me.mnuRepresent, Me.mnuExpense, Me.MenuItem1, Me.mnuAdvancePayment, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6})
        Me.ContextMenuStrip1.Name = "cmpartial"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(175, 334)
        '
        'mnuAddRow
        '
        Me.mnuAddRow.Name = "mnuAddRow"
        Me.mnuAddRow.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuAddRow.Size = New System.Drawing.Size(174, 22)
        Me.mnuAddRow.Text = "Lưu qua"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(174, 22)
        Me.mnuDelete.Text = "Cập nhật"
        '
        'mnuCopyRow
        '
        Me.mnuCopyRow.Name = "mnuCopyRow"
        Me.mnuCopyRow.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuCopyRow.Size = New System.Drawing.Size(174, 22)
        Me.mnuCopyRow.Text = "Lưu qua..."
        '
        'mnuInsertRow
        '
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuInsertRow.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuInsertRow.Size = New System.Drawing.Size(174, 22)
        Me.mnuInsertRow.Text = "Đã xuất mua hàng"
        '
        'mnuSummary
        '
        Me.mnuSummary.Name = "mnuSummary"
        Me.mnuSummary.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Space Or System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton), System.Windows.Forms.Keys)
        Me.mnuSummary.Size = New System.Drawing.Size(174, 22)
        Me.mnuSummary.Text = "Xem - In"
        '
        'mnuRowsDetail
        '
        Me.mnuRowsDetail.Name = "mnuRowsDetail"
        Me.mnuRowsDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Space Or System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.RButton), System.Windows.Forms.Keys)
        Me.mnuRowsDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuRowsDetail.Text = "Xóa bỏ"
        '
        'mnuRepresent
        '
        Me.mnuRepresent.Name = "mnuRepresent"
        Me.mnuRepresent.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuRepresent.Size = New System.Drawing.Size(174, 22)
        Me.mnuRepresent.Text = "Chèn thêm 1 dòng"
        '
        'mnuExpense
        '
        Me.mnuExpense.Name = "mnuExpense"
        Me.mnuExpense.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuExpense.Size = New System.Drawing.Size(174, 22)
        Me.mnuExpense.Text = "Chèn thêm 10 dòng"
        '
        'MenuItem1
        '
        Me.MenuItem1.Name = "MenuItem1"
        Me.MenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.MenuItem1.Text = "Đính kèm"
        '
        'mnuAdvancePayment
        '
        Me.mnuAdvancePayment.Name = "mnuAdvancePayment"
        Me.mnuAdvancePayment.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuAdvancePayment.Size = New System.Drawing.Size(174, 22)
        Me.mnuAdvancePayment.Text = "Lưu và thanh toán"
        '
        'MenuItem2
        '
        Me.MenuItem2.Name = "MenuItem2"
        Me.MenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.MenuItem2.Size = New System.Drawing.Size(174, 22)
        Me.MenuItem2.Text = ""
        '
        'MenuItem3
        '
        Me.MenuItem3.Name = "MenuItem3"
        Me.MenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.MenuItem3.Size = New System.Drawing.Size(174, 22)
        Me.MenuItem3.Text = "Xóa bỏ"
        '
        'MenuItem4
        '
        Me.MenuItem4.Name = "MenuItem4"
        Me.MenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.MenuItem4.Size = New System.Drawing.Size(174, 22)
        Me.MenuItem4.Text = ""
        '
        'MenuItem5
        '
        Me.MenuItem5.Name = "MenuItem5"
        Me.MenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MenuItem5.Size = New System.Drawing.Size(174, 22)
        Me.MenuItem5.Text = ""
        '
        'MenuItem6
        '
        Me.MenuItem6.Name = "MenuItem6"
        Me.MenuItem6.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.MenuItem6.Size = New System.Drawing.Size(174, 22)
        Me.MenuItem6.Text = ""
        '
        'txtDesDescription
        '
        Me.txtDesDescription.Location = New System.Drawing.Point(292, 47)
        Me.txtDesDescription.Name = "txtDesDescription"
        Me.txtDesDescription.Size = New System.Drawing.Size(72, 22)
        Me.txtDesDescription.TabIndex = 59
        Me.txtDesDescription.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(605, 52)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(72, 14)
        Me.lblTitle.TabIndex = 60
        Me.lblTitle.Text = "Id nhân viên:"
        '
        'dtpRegisDate
        '
        Me.dtpRegisDate.Location = New System.Drawing.Point(680, 48)
        Me.dtpRegisDate.Name = "dtpRegisDate"
        Me.dtpRegisDate.Size = New System.Drawing.Size(90, 22)
        Me.dtpRegisDate.TabIndex = 2
        '
        'frmInnerExport2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 525)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.dtpRegisDate)
        Me.Controls.Add(Me.txtDesDescription)
        Me.Controls.Add(Me.pnlStep1)
        Me.Controls.Add(Me.nbrCurrencyID)
        Me.Controls.Add(Me.fGrdDeptBudget)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.nbrBankAmount)
        Me.Controls.Add(Me.lblStep1)
        Me.Controls.Add(Me.lblOC)
        Me.Controls.Add(Me.lblVAT)
        Me.Controls.Add(Me.lblStep2)
        Me.Controls.Add(Me.lblStep3)
        Me.Controls.Add(Me.lblTDB)
        Me.Controls.Add(Me.dtpNgayRaCA)
        Me.Controls.Add(Me.chkVAT)
        Me.Controls.Add(Me.cboDropList)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.lblTGNH)
        Me.Controls.Add(Me.lblInvoiceDate2)
        Me.Controls.Add(Me.lblDropList)
        Me.Controls.Add(Me.lblGR)
        Me.Controls.Add(Me.lblInvoiceForm)
        Me.Controls.Add(Me.chkGrid2)
        Me.Controls.Add(Me.lblInvoiceSeries1)
        Me.Controls.Add(Me.lblInvoiceSeries)
        Me.Controls.Add(Me.txtCaculateCount)
        Me.Controls.Add(Me.btnExchangeRate)
        Me.Controls.Add(Me.nbrCLICHANGE)
        Me.Controls.Add(Me.lblAnhEmPubac)
        Me.Controls.Add(Me.txtInvoiceTemplate)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.lblInvoiceDate)
        Me.Controls.Add(Me.txtHa_thue)
        Me.Controls.Add(Me.txtlydothuhoi)
        Me.Controls.Add(Me.txtCaculatePrice)
        Me.Controls.Add(Me.lblInvoiceNo)
        Me.Controls.Add(Me.lblInvoiceDate1)
        Me.Controls.Add(Me.lblCurrencyID)
        Me.Controls.Add(Me.cboAddNumber)
        Me.Controls.Add(Me.txtHé_nop_thuê)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmInnerExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NHẬP HÀNG TẠM NHẬP"
        Me.pnlStep1.ResumeLayout(False)
        Me.pnlStep1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabDetail.ResumeLayout(False)
        CType(Me.fgrdGD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.tabOther.ResumeLayout(False)
        CType(Me.fGrdDinhKhoan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.pcrLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
