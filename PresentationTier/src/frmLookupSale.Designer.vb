<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLookupSale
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblLookupSale = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.grplAmountSale = New System.Windows.Forms.GroupBox
        Me.txtToAmount = New UserCtr.NumBerTextBox
        Me.lblFrom = New System.Windows.Forms.Label
        Me.txtFromAmount = New UserCtr.NumBerTextBox
        Me.lblTo = New System.Windows.Forms.Label
        Me.grpTime = New System.Windows.Forms.GroupBox
        Me.lblToDate = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.btnExcute = New System.Windows.Forms.Button
        Me.lblAmountSale = New System.Windows.Forms.Label
        Me.txtSearchAmount = New UserCtr.NumBerTextBox
        Me.txtSearchDate = New UserCtr.DateTextBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.dgResult = New UserCtr.DataGridView
        Me.colCustomerID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colObjectName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSaleAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCostAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colChenhLech = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMenuShortKey = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShortKey_Add = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Pre = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_App = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Cancel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_OK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_AddDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShortKey_DeleteDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.panTop.SuspendLayout()
        Me.panDetail.SuspendLayout()
        Me.grplAmountSale.SuspendLayout()
        Me.grpTime.SuspendLayout()
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1002, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 495)
        Me.Label4.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 495)
        Me.Label3.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 501)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1008, 6)
        Me.Label2.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1008, 6)
        Me.Label1.TabIndex = 12
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.lblLookupSale)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(996, 34)
        Me.panTop.TabIndex = 16
        '
        'lblLookupSale
        '
        Me.lblLookupSale.BackColor = System.Drawing.Color.Transparent
        Me.lblLookupSale.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLookupSale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblLookupSale.Location = New System.Drawing.Point(2, 1)
        Me.lblLookupSale.Name = "lblLookupSale"
        Me.lblLookupSale.Size = New System.Drawing.Size(993, 32)
        Me.lblLookupSale.TabIndex = 0
        Me.lblLookupSale.Text = "Tra cứu bán hàng"
        Me.lblLookupSale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.Controls.Add(Me.grplAmountSale)
        Me.panDetail.Controls.Add(Me.grpTime)
        Me.panDetail.Controls.Add(Me.btnExcute)
        Me.panDetail.Controls.Add(Me.lblAmountSale)
        Me.panDetail.Controls.Add(Me.txtSearchAmount)
        Me.panDetail.Controls.Add(Me.txtSearchDate)
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.txtSearch)
        Me.panDetail.Controls.Add(Me.cboSearch)
        Me.panDetail.Controls.Add(Me.dgResult)
        Me.panDetail.Location = New System.Drawing.Point(6, 40)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(992, 457)
        Me.panDetail.TabIndex = 17
        '
        'grplAmountSale
        '
        Me.grplAmountSale.Controls.Add(Me.txtToAmount)
        Me.grplAmountSale.Controls.Add(Me.lblFrom)
        Me.grplAmountSale.Controls.Add(Me.txtFromAmount)
        Me.grplAmountSale.Controls.Add(Me.lblTo)
        Me.grplAmountSale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grplAmountSale.ForeColor = System.Drawing.Color.DarkCyan
        Me.grplAmountSale.Location = New System.Drawing.Point(499, 9)
        Me.grplAmountSale.Name = "grplAmountSale"
        Me.grplAmountSale.Size = New System.Drawing.Size(313, 49)
        Me.grplAmountSale.TabIndex = 1
        Me.grplAmountSale.TabStop = False
        Me.grplAmountSale.Text = "Bán ra"
        '
        'txtToAmount
        '
        Me.txtToAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToAmount.ForeColor = System.Drawing.Color.Black
        Me.txtToAmount.Location = New System.Drawing.Point(197, 20)
        Me.txtToAmount.Name = "txtToAmount"
        Me.txtToAmount.Size = New System.Drawing.Size(110, 22)
        Me.txtToAmount.TabIndex = 1
        Me.txtToAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.ForeColor = System.Drawing.Color.Black
        Me.lblFrom.Location = New System.Drawing.Point(5, 24)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(23, 14)
        Me.lblFrom.TabIndex = 20
        Me.lblFrom.Text = "Đến"
        '
        'txtFromAmount
        '
        Me.txtFromAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromAmount.ForeColor = System.Drawing.Color.Black
        Me.txtFromAmount.Location = New System.Drawing.Point(35, 20)
        Me.txtFromAmount.Name = "txtFromAmount"
        Me.txtFromAmount.Size = New System.Drawing.Size(110, 22)
        Me.txtFromAmount.TabIndex = 0
        Me.txtFromAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.ForeColor = System.Drawing.Color.Black
        Me.lblTo.Location = New System.Drawing.Point(160, 23)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(29, 14)
        Me.lblTo.TabIndex = 22
        Me.lblTo.Text = "Điến"
        '
        'grpTime
        '
        Me.grpTime.Controls.Add(Me.lblToDate)
        Me.grpTime.Controls.Add(Me.dtpToDate)
        Me.grpTime.Controls.Add(Me.dtpFromDate)
        Me.grpTime.Controls.Add(Me.lblFromDate)
        Me.grpTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTime.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpTime.Location = New System.Drawing.Point(161, 7)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(334, 51)
        Me.grpTime.TabIndex = 0
        Me.grpTime.TabStop = False
        Me.grpTime.Text = "Thoi gian"
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Black
        Me.lblToDate.Location = New System.Drawing.Point(168, 25)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(62, 16)
        Me.lblToDate.TabIndex = 18
        Me.lblToDate.Text = "Đến ngày"
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(232, 21)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(96, 23)
        Me.dtpToDate.TabIndex = 1
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(65, 21)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(92, 23)
        Me.dtpFromDate.TabIndex = 0
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.ForeColor = System.Drawing.Color.Black
        Me.lblFromDate.Location = New System.Drawing.Point(6, 25)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(55, 16)
        Me.lblFromDate.TabIndex = 19
        Me.lblFromDate.Text = "Từ ngày"
        '
        'btnExcute
        '
        Me.btnExcute.Location = New System.Drawing.Point(412, 67)
        Me.btnExcute.Name = "btnExcute"
        Me.btnExcute.Size = New System.Drawing.Size(84, 24)
        Me.btnExcute.TabIndex = 2
        Me.btnExcute.Tag = ""
        Me.btnExcute.Text = "Kết hợp"
        Me.btnExcute.UseVisualStyleBackColor = True
        '
        'lblAmountSale
        '
        Me.lblAmountSale.AutoSize = True
        Me.lblAmountSale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountSale.ForeColor = System.Drawing.Color.DarkCyan
        Me.lblAmountSale.Location = New System.Drawing.Point(860, 31)
        Me.lblAmountSale.Name = "lblAmountSale"
        Me.lblAmountSale.Size = New System.Drawing.Size(127, 14)
        Me.lblAmountSale.TabIndex = 9
        Me.lblAmountSale.Text = "Bán ra"
        Me.lblAmountSale.Visible = False
        '
        'txtSearchAmount
        '
        Me.txtSearchAmount.Location = New System.Drawing.Point(608, 433)
        Me.txtSearchAmount.Name = "txtSearchAmount"
        Me.txtSearchAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtSearchAmount.TabIndex = 3
        Me.txtSearchAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSearchAmount.Visible = False
        '
        'txtSearchDate
        '
        Me.txtSearchDate.Location = New System.Drawing.Point(504, 433)
        Me.txtSearchDate.Name = "txtSearchDate"
        Me.txtSearchDate.Size = New System.Drawing.Size(100, 22)
        Me.txtSearchDate.TabIndex = 2
        Me.txtSearchDate.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(832, 432)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Tag = "CUS04"
        Me.btnPrint.Text = "In..."
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(497, 67)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(415, 432)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(84, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = "CUS03"
        Me.btnSearch.Text = "Tìm kiếm"
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnSearch.Visible = False
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(208, 433)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(204, 22)
        Me.txtSearch.TabIndex = 1
        Me.txtSearch.Visible = False
        '
        'cboSearch
        '
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(6, 433)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(198, 22)
        Me.cboSearch.TabIndex = 0
        Me.cboSearch.Visible = False
        '
        'dgResult
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.AliceBlue
        Me.dgResult.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgResult.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgResult.ColumnHeadersHeight = 30
        Me.dgResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCustomerID, Me.colObjectName, Me.colSaleAmount, Me.colCostAmount, Me.colChenhLech})
        Me.dgResult.EnableHeadersVisualStyles = False
        Me.dgResult.Location = New System.Drawing.Point(6, 99)
        Me.dgResult.MergeHeader = False
        Me.dgResult.Name = "dgResult"
        Me.dgResult.OrderOfEnterKeys = ""
        Me.dgResult.RowHeadersWidth = 31
        Me.dgResult.Size = New System.Drawing.Size(984, 355)
        Me.dgResult.TabIndex = 7
        '
        'colCustomerID
        '
        Me.colCustomerID.DataPropertyName = "ID"
        Me.colCustomerID.HeaderText = "Mã"
        Me.colCustomerID.Name = "colCustomerID"
        Me.colCustomerID.Width = 120
        '
        'colObjectName
        '
        Me.colObjectName.DataPropertyName = "ObjName"
        Me.colObjectName.HeaderText = "Đối tượng"
        Me.colObjectName.Name = "colObjectName"
        Me.colObjectName.Width = 275
        '
        'colSaleAmount
        '
        Me.colSaleAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colSaleAmount.DefaultCellStyle = DataGridViewCellStyle13
        Me.colSaleAmount.FillWeight = 120.0!
        Me.colSaleAmount.HeaderText = "Thành tiền"
        Me.colSaleAmount.Name = "colSaleAmount"
        Me.colSaleAmount.Width = 130
        '
        'colCostAmount
        '
        Me.colCostAmount.DataPropertyName = "CostAmount"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCostAmount.DefaultCellStyle = DataGridViewCellStyle14
        Me.colCostAmount.FillWeight = 120.0!
        Me.colCostAmount.HeaderText = "Giá vốn"
        Me.colCostAmount.Name = "colCostAmount"
        Me.colCostAmount.Width = 130
        '
        'colChenhLech
        '
        Me.colChenhLech.DataPropertyName = "PriceDiff"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colChenhLech.DefaultCellStyle = DataGridViewCellStyle12
        Me.colChenhLech.FillWeight = 120.0!
        Me.colChenhLech.HeaderText = "Chênh lệch"
        Me.colChenhLech.Name = "colChenhLech"
        Me.colChenhLech.Width = 120
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "Add"
        Me.cMenuShortKey.Size = New System.Drawing.Size(175, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Add.Text = "Thêm (Ctrl+N)"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "Sửa (Ctrl+M)"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "Xóa (Ctrl+D)"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "Sao chép (Ctrl+Y)"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "Đến trước (Ctrl+Dấu trống)"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "Đến sau (Ctrl+Back)"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Search.Text = "Tìm kiếm"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_App.Text = "Phê duyệt (Ctrl+A)"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Print.Text = "In..."
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Save.Text = "Lưu (Ctrl + S)"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Cancel.Text = "Hủy (Ctrl + Z)"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Exit.Text = "Thoát"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_OK.Text = "Đồng ý (Ctrl . K)"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = "Thêm chi tiết (Crtl+F4)"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Xóa chi tiết (Ctrl + F8)"
        '
        'frmLookupSale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 507)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmLookupSale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLookupSale"
        Me.panTop.ResumeLayout(False)
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.grplAmountSale.ResumeLayout(False)
        Me.grplAmountSale.PerformLayout()
        Me.grpTime.ResumeLayout(False)
        Me.grpTime.PerformLayout()
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblLookupSale As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents dgResult As UserCtr.DataGridView
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtSearchAmount As UserCtr.NumBerTextBox
    Friend WithEvents txtSearchDate As UserCtr.DateTextBox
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
    Friend WithEvents btnExcute As System.Windows.Forms.Button
    Friend WithEvents lblAmountSale As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents txtToAmount As UserCtr.NumBerTextBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents txtFromAmount As UserCtr.NumBerTextBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents grpTime As System.Windows.Forms.GroupBox
    Friend WithEvents grplAmountSale As System.Windows.Forms.GroupBox
    Friend WithEvents colCustomerID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObjectName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaleAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCostAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colChenhLech As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
