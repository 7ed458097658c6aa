<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjustInventory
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.dtpYear = New System.Windows.Forms.DateTimePicker()
        Me.lblAdjustInventory = New System.Windows.Forms.Label()
        Me.panRight = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPre = New System.Windows.Forms.Button()
        Me.txtDat = New UserCtr.DateTextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.lblSumQuantity = New System.Windows.Forms.Label()
        Me.lblSumQty_value = New System.Windows.Forms.Label()
        Me.btnExportExcel = New System.Windows.Forms.Button()
        Me.btnImportExcel = New System.Windows.Forms.Button()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblSum_value = New System.Windows.Forms.Label()
        Me.lblSumAmount = New System.Windows.Forms.Label()
        Me.dg = New UserCtr.DataGridView()
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuantity = New UserCtr.Number2Col()
        Me.colPrice = New UserCtr.Number2Col()
        Me.colAmount = New UserCtr.NumberCol()
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuantity2 = New UserCtr.NumberCol_Quantity()
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuItem_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItem_CopyRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItem_Formula = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItem_SplittingCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSearch = New System.Windows.Forms.ComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cboStore = New System.Windows.Forms.ComboBox()
        Me.lblStoreName = New System.Windows.Forms.Label()
        Me.cMenuShortKey = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShortKey_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Pre = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Next = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_App = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Cancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_OK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_AddDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_DeleteDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.panTop.SuspendLayout()
        Me.panRight.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenu.SuspendLayout()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(932, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 510)
        Me.Label4.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 510)
        Me.Label3.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 516)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(938, 6)
        Me.Label2.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(938, 6)
        Me.Label1.TabIndex = 8
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.dtpYear)
        Me.panTop.Controls.Add(Me.lblAdjustInventory)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(926, 36)
        Me.panTop.TabIndex = 12
        '
        'dtpYear
        '
        Me.dtpYear.CustomFormat = "MM-yyyy"
        Me.dtpYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpYear.Location = New System.Drawing.Point(607, 5)
        Me.dtpYear.Name = "dtpYear"
        Me.dtpYear.ShowUpDown = True
        Me.dtpYear.Size = New System.Drawing.Size(91, 26)
        Me.dtpYear.TabIndex = 14
        '
        'lblAdjustInventory
        '
        Me.lblAdjustInventory.BackColor = System.Drawing.Color.Transparent
        Me.lblAdjustInventory.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjustInventory.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblAdjustInventory.Location = New System.Drawing.Point(0, 2)
        Me.lblAdjustInventory.Name = "lblAdjustInventory"
        Me.lblAdjustInventory.Size = New System.Drawing.Size(897, 30)
        Me.lblAdjustInventory.TabIndex = 0
        Me.lblAdjustInventory.Text = "Điều chỉnh hàng thiếu"
        Me.lblAdjustInventory.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panRight
        '
        Me.panRight.BackColor = System.Drawing.Color.Transparent
        Me.panRight.Controls.Add(Me.Label5)
        Me.panRight.Controls.Add(Me.txtNote)
        Me.panRight.Controls.Add(Me.btnNext)
        Me.panRight.Controls.Add(Me.btnPre)
        Me.panRight.Controls.Add(Me.txtDat)
        Me.panRight.Controls.Add(Me.lblDate)
        Me.panRight.Controls.Add(Me.txtNumber)
        Me.panRight.Controls.Add(Me.lblNumber)
        Me.panRight.Controls.Add(Me.lblSumQuantity)
        Me.panRight.Controls.Add(Me.lblSumQty_value)
        Me.panRight.Controls.Add(Me.btnExportExcel)
        Me.panRight.Controls.Add(Me.btnImportExcel)
        Me.panRight.Controls.Add(Me.lblSearch)
        Me.panRight.Controls.Add(Me.btnPrint)
        Me.panRight.Controls.Add(Me.btnExit)
        Me.panRight.Controls.Add(Me.btnEdit)
        Me.panRight.Controls.Add(Me.btnDelete)
        Me.panRight.Controls.Add(Me.btnAdd)
        Me.panRight.Controls.Add(Me.lblSum_value)
        Me.panRight.Controls.Add(Me.lblSumAmount)
        Me.panRight.Controls.Add(Me.dg)
        Me.panRight.Controls.Add(Me.cboSearch)
        Me.panRight.Controls.Add(Me.btnSearch)
        Me.panRight.Controls.Add(Me.txtSearch)
        Me.panRight.Controls.Add(Me.cboStore)
        Me.panRight.Controls.Add(Me.lblStoreName)
        Me.panRight.Location = New System.Drawing.Point(8, 45)
        Me.panRight.Name = "panRight"
        Me.panRight.Size = New System.Drawing.Size(924, 467)
        Me.panRight.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(14, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 14)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Ghi chú"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(77, 29)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(618, 22)
        Me.txtNote.TabIndex = 66
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(414, 436)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 24)
        Me.btnNext.TabIndex = 8
        Me.btnNext.Tag = "vie"
        Me.btnNext.Text = "Đi trước"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPre
        '
        Me.btnPre.Location = New System.Drawing.Point(339, 436)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(75, 24)
        Me.btnPre.TabIndex = 7
        Me.btnPre.Tag = "vie"
        Me.btnPre.Text = "Đi sau"
        Me.btnPre.UseVisualStyleBackColor = True
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(605, 6)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.Size = New System.Drawing.Size(90, 22)
        Me.txtDat.TabIndex = 2
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(560, 10)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(37, 14)
        Me.lblDate.TabIndex = 64
        Me.lblDate.Text = g.ax(736422508)
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(403, 6)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(122, 22)
        Me.txtNumber.TabIndex = 1
        Me.txtNumber.TabStop = False
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNumber.Location = New System.Drawing.Point(339, 10)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(61, 14)
        Me.lblNumber.TabIndex = 62
        Me.lblNumber.Text = g.ax(736422471)
        '
        'lblSumQuantity
        '
        Me.lblSumQuantity.AutoSize = True
        Me.lblSumQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQuantity.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumQuantity.Location = New System.Drawing.Point(720, 420)
        Me.lblSumQuantity.Name = "lblSumQuantity"
        Me.lblSumQuantity.Size = New System.Drawing.Size(60, 14)
        Me.lblSumQuantity.TabIndex = 61
        Me.lblSumQuantity.Text = "Tổng cộng"
        '
        'lblSumQty_value
        '
        Me.lblSumQty_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumQty_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQty_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblSumQty_value.Location = New System.Drawing.Point(791, 418)
        Me.lblSumQty_value.Name = "lblSumQty_value"
        Me.lblSumQty_value.Size = New System.Drawing.Size(122, 19)
        Me.lblSumQty_value.TabIndex = 60
        Me.lblSumQty_value.Text = "0"
        Me.lblSumQty_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExportExcel
        '
        Me.btnExportExcel.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnExportExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportExcel.ForeColor = System.Drawing.Color.Black
        Me.btnExportExcel.Location = New System.Drawing.Point(30, 435)
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(17, 24)
        Me.btnExportExcel.TabIndex = 59
        Me.btnExportExcel.Tag = "vie"
        Me.btnExportExcel.Text = "Tách mã"
        Me.btnExportExcel.UseVisualStyleBackColor = True
        Me.btnExportExcel.Visible = False
        '
        'btnImportExcel
        '
        Me.btnImportExcel.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnImportExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportExcel.ForeColor = System.Drawing.Color.Black
        Me.btnImportExcel.Location = New System.Drawing.Point(4, 435)
        Me.btnImportExcel.Name = "btnImportExcel"
        Me.btnImportExcel.Size = New System.Drawing.Size(20, 24)
        Me.btnImportExcel.TabIndex = 58
        Me.btnImportExcel.Tag = "vie"
        Me.btnImportExcel.Text = "Công thức"
        Me.btnImportExcel.UseVisualStyleBackColor = True
        Me.btnImportExcel.Visible = False
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Location = New System.Drawing.Point(761, 9)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(56, 14)
        Me.lblSearch.TabIndex = 48
        Me.lblSearch.Text = "mnuItem"
        Me.lblSearch.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(551, 436)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(65, 24)
        Me.btnPrint.TabIndex = 10
        Me.btnPrint.Tag = "Arial"
        Me.btnPrint.Text = "In"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(617, 436)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 24)
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(273, 436)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(65, 24)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Tag = "Arial"
        Me.btnEdit.Text = "Nhận"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(207, 436)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(65, 24)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Tag = "Arial"
        Me.btnDelete.Text = "Xoá"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(131, 436)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Tag = "vie"
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblSum_value
        '
        Me.lblSum_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSum_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblSum_value.Location = New System.Drawing.Point(791, 438)
        Me.lblSum_value.Name = "lblSum_value"
        Me.lblSum_value.Size = New System.Drawing.Size(122, 17)
        Me.lblSum_value.TabIndex = 12
        Me.lblSum_value.Text = "0"
        Me.lblSum_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumAmount
        '
        Me.lblSumAmount.AutoSize = True
        Me.lblSumAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumAmount.Location = New System.Drawing.Point(720, 439)
        Me.lblSumAmount.Name = "lblSumAmount"
        Me.lblSumAmount.Size = New System.Drawing.Size(68, 14)
        Me.lblSumAmount.TabIndex = 11
        Me.lblSumAmount.Text = g.ax(736426076)
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.AliceBlue
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dg.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeight = 24
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colCode, Me.colProductName, Me.colUnit, Me.colQuantity, Me.colPrice, Me.colAmount, Me.colNote, Me.colQuantity2, Me.colUnit2})
        Me.dg.ContextMenuStrip = Me.cMenu
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(8, 57)
        Me.dg.MergeHeader = True
        Me.dg.Name = "dg"
        Me.dg.OrderOfEnterKeys = ""
        Me.dg.RowHeadersWidth = 32
        Me.dg.Size = New System.Drawing.Size(906, 356)
        Me.dg.TabIndex = 3
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        Me.colProductID.HeaderText = "Mã mặt hàng"
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Width = 120
        '
        'colCode
        '
        Me.colCode.DataPropertyName = "Code"
        Me.colCode.HeaderText = "Mã phân loại"
        Me.colCode.Name = "colCode"
        Me.colCode.Width = 120
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "pd_name"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colProductName.DefaultCellStyle = DataGridViewCellStyle2
        Me.colProductName.HeaderText = "Tên mặt hàng"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 200
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "pd_unitID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUnit.DefaultCellStyle = DataGridViewCellStyle3
        Me.colUnit.HeaderText = "ĐVT"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit.Width = 50
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "adjd_quantity"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle5
        Me.colQuantity.Digital = 2
        Me.colQuantity.HeaderText = "Thay đổi"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity.Width = 90
        '
        'colPrice
        '
        Me.colPrice.DataPropertyName = "adjd_unitprice"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle6
        Me.colPrice.Digital = 2
        Me.colPrice.HeaderText = "Đơn giá"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Width = 90
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "adjd_amount"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle7
        Me.colAmount.Digital = 0
        Me.colAmount.HeaderText = "Thành tiền"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colNote
        '
        Me.colNote.DataPropertyName = "adjd_note"
        Me.colNote.HeaderText = "Ghi chú"
        Me.colNote.Name = "colNote"
        Me.colNote.Width = 90
        '
        'colQuantity2
        '
        Me.colQuantity2.DataPropertyName = "adjd_quantity2"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2.DefaultCellStyle = DataGridViewCellStyle8
        Me.colQuantity2.Digital = 2
        Me.colQuantity2.HeaderText = "Thay đổi"
        Me.colQuantity2.Name = "colQuantity2"
        Me.colQuantity2.Width = 80
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "pd_unitID2"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUnit2.DefaultCellStyle = DataGridViewCellStyle9
        Me.colUnit2.HeaderText = "ĐVT"
        Me.colUnit2.Name = "colUnit2"
        Me.colUnit2.Width = 50
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItem_Delete, Me.mnuItem_CopyRow, Me.mnuItem_Formula, Me.mnuItem_SplittingCode})
        Me.cMenu.Name = "cMenu"
        Me.cMenu.Size = New System.Drawing.Size(181, 92)
        '
        'mnuItem_Delete
        '
        Me.mnuItem_Delete.Name = "mnuItem_Delete"
        Me.mnuItem_Delete.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuItem_Delete.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_Delete.Text = "Thêm chi tiết"
        Me.mnuItem_Delete.Visible = False
        '
        'mnuItem_CopyRow
        '
        Me.mnuItem_CopyRow.Name = "mnuItem_CopyRow"
        Me.mnuItem_CopyRow.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuItem_CopyRow.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_CopyRow.Text = "Xóa chi tiết"
        '
        'mnuItem_Formula
        '
        Me.mnuItem_Formula.Name = "mnuItem_Formula"
        Me.mnuItem_Formula.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuItem_Formula.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_Formula.Text = "Sao chép"
        '
        'mnuItem_SplittingCode
        '
        Me.mnuItem_SplittingCode.Name = "mnuItem_SplittingCode"
        Me.mnuItem_SplittingCode.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuItem_SplittingCode.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_SplittingCode.Text = "Applocation"
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(823, 5)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(38, 22)
        Me.cboSearch.TabIndex = 7
        Me.cboSearch.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(490, 436)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 24)
        Me.btnSearch.TabIndex = 9
        Me.btnSearch.Tag = "vie"
        Me.btnSearch.Text = "Tìm"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(863, 5)
        Me.txtSearch.MaxLength = 1000
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(50, 22)
        Me.txtSearch.TabIndex = 8
        Me.txtSearch.Visible = False
        '
        'cboStore
        '
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(77, 6)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(239, 22)
        Me.cboStore.TabIndex = 0
        '
        'lblStoreName
        '
        Me.lblStoreName.AutoSize = True
        Me.lblStoreName.BackColor = System.Drawing.Color.Transparent
        Me.lblStoreName.Location = New System.Drawing.Point(13, 9)
        Me.lblStoreName.Name = "lblStoreName"
        Me.lblStoreName.Size = New System.Drawing.Size(53, 14)
        Me.lblStoreName.TabIndex = 6
        Me.lblStoreName.Text = "Kho hàng"
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.DropShadowEnabled = False
        Me.cMenuShortKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(190, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Add.Text = "Thêm"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Edit.Text = "Nhận"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Delete.Text = "Sửa"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Copy.Text = "mnuItem_Pre"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Pre.Text = g.ax(736421341)
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Next.Text = g.ax(736421310)
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Search.Text = g.ax(736421266)
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_App.Text = g.ax(736420978)
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Print.Text = "In"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Save.Text = "mnuItem_Save"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Cancel.Text = "mnuItem_Cancel"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_Exit.Text = "Thoát"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_OK.Text = "mnu_Exit"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_AddDetail.Text = "mnuItem_Print"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(189, 22)
        Me.mnuShortKey_DeleteDetail.Text = g.ax(736421759)
        '
        'frmAdjustInventory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(938, 522)
        Me.Controls.Add(Me.panRight)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAdjustInventory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAdjustInventory"
        Me.panTop.ResumeLayout(False)
        Me.panRight.ResumeLayout(False)
        Me.panRight.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenu.ResumeLayout(False)
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblAdjustInventory As System.Windows.Forms.Label
    Friend WithEvents panRight As System.Windows.Forms.Panel
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents lblStoreName As System.Windows.Forms.Label
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dg As UserCtr.DataGridView
    Friend WithEvents lblSumAmount As System.Windows.Forms.Label
    Friend WithEvents lblSum_value As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents cMenuShortKey As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuShortKey_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Pre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_App As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Cancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_OK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_AddDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_DeleteDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExportExcel As System.Windows.Forms.Button
    Friend WithEvents btnImportExcel As System.Windows.Forms.Button
    Friend WithEvents dtpYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSumQuantity As System.Windows.Forms.Label
    Friend WithEvents lblSumQty_value As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents txtDat As UserCtr.DateTextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPre As System.Windows.Forms.Button
    Friend WithEvents cMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem_CopyRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem_Formula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem_SplittingCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.Number2Col
    Friend WithEvents colPrice As UserCtr.Number2Col
    Friend WithEvents colAmount As UserCtr.NumberCol
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
