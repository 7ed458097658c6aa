Partial Class frmSearchVoucher
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles MyBase.Load
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.cbodep = New System.Windows.Forms.ComboBox()
        Me.btnView = New System.Windows.Forms.Button()
        Me.cboCurrency = New System.Windows.Forms.ComboBox()
        Me.cboBillTo = New System.Windows.Forms.ComboBox()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.lblBillTo = New System.Windows.Forms.Label()
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ckbHardCurrency = New System.Windows.Forms.CheckBox()
        Me.pnlDaily = New System.Windows.Forms.Panel()
        Me.lblHardCurrency = New System.Windows.Forms.Label()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.txtAmount = New UserCtr.NumBerTextBox()
        Me.dtpFillterdate = New UserCtr.DateTextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cboSearchType = New System.Windows.Forms.ComboBox()
        Me.griddata = New UserCtr.DataGridView()
        Me.GridCommand = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAssignAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnAssignAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFreeSpace = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClearFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFixColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintReview = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewLinkColumn2 = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.pnl1.SuspendLayout()
        Me.pnlDaily.SuspendLayout()
        CType(Me.griddata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridCommand.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.LightBlue
        Me.lbl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbl1.Location = New System.Drawing.Point(1002, 6)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(6, 495)
        Me.lbl1.TabIndex = 15
        '
        'lbl3
        '
        Me.lbl3.BackColor = System.Drawing.Color.LightBlue
        Me.lbl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl3.Location = New System.Drawing.Point(0, 6)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(6, 495)
        Me.lbl3.TabIndex = 14
        '
        'lbl4
        '
        Me.lbl4.BackColor = System.Drawing.Color.LightBlue
        Me.lbl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl4.Location = New System.Drawing.Point(0, 501)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(1008, 6)
        Me.lbl4.TabIndex = 13
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.LightBlue
        Me.lbl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl2.Location = New System.Drawing.Point(0, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(1008, 6)
        Me.lbl2.TabIndex = 12
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.Transparent
        Me.pnl1.Controls.Add(Me.cbodep)
        Me.pnl1.Controls.Add(Me.btnView)
        Me.pnl1.Controls.Add(Me.cboCurrency)
        Me.pnl1.Controls.Add(Me.cboBillTo)
        Me.pnl1.Controls.Add(Me.cmdBrowse)
        Me.pnl1.Controls.Add(Me.lblBillTo)
        Me.pnl1.Controls.Add(Me.lblCurrency)
        Me.pnl1.Controls.Add(Me.btnClose)
        Me.pnl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl1.Location = New System.Drawing.Point(6, 6)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(996, 34)
        Me.pnl1.TabIndex = 16
        '
        'cbodep
        '
        Me.cbodep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbodep.FormattingEnabled = True
        Me.cbodep.Location = New System.Drawing.Point(6, 7)
        Me.cbodep.Name = "cbodep"
        Me.cbodep.Size = New System.Drawing.Size(223, 22)
        Me.cbodep.TabIndex = 42
        Me.cbodep.Visible = False
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(756, 6)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 24)
        Me.btnView.TabIndex = 18
        Me.btnView.Tag = "Add"
        Me.btnView.Text = "New"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'cboCurrency
        '
        Me.cboCurrency.DropDownHeight = 160
        Me.cboCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCurrency.FormattingEnabled = True
        Me.cboCurrency.IntegralHeight = False
        Me.cboCurrency.Location = New System.Drawing.Point(562, 5)
        Me.cboCurrency.Name = "cboCurrency"
        Me.cboCurrency.Size = New System.Drawing.Size(72, 24)
        Me.cboCurrency.TabIndex = 16
        '
        'cboBillTo
        '
        Me.cboBillTo.DropDownHeight = 160
        Me.cboBillTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBillTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBillTo.FormattingEnabled = True
        Me.cboBillTo.IntegralHeight = False
        Me.cboBillTo.Location = New System.Drawing.Point(517, 5)
        Me.cboBillTo.Name = "cboBillTo"
        Me.cboBillTo.Size = New System.Drawing.Size(44, 24)
        Me.cboBillTo.TabIndex = 15
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(832, 6)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 24)
        Me.cmdBrowse.TabIndex = 5
        Me.cmdBrowse.Tag = "Assign All"
        Me.cmdBrowse.Text = "Preview"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'lblBillTo
        '
        Me.lblBillTo.AutoSize = True
        Me.lblBillTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillTo.ForeColor = System.Drawing.Color.Brown
        Me.lblBillTo.Location = New System.Drawing.Point(246, 10)
        Me.lblBillTo.Name = "lblBillTo"
        Me.lblBillTo.Size = New System.Drawing.Size(44, 16)
        Me.lblBillTo.TabIndex = 17
        Me.lblBillTo.Text = "Bill To"
        Me.lblBillTo.Visible = False
        '
        'lblCurrency
        '
        Me.lblCurrency.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrency.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblCurrency.Location = New System.Drawing.Point(0, 4)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(501, 27)
        Me.lblCurrency.TabIndex = 0
        Me.lblCurrency.Text = "Voucher Register (Confirm)"
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(908, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(82, 24)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ckbHardCurrency
        '
        Me.ckbHardCurrency.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbHardCurrency.ForeColor = System.Drawing.Color.Brown
        Me.ckbHardCurrency.Location = New System.Drawing.Point(751, 435)
        Me.ckbHardCurrency.Name = "ckbHardCurrency"
        Me.ckbHardCurrency.Size = New System.Drawing.Size(238, 23)
        Me.ckbHardCurrency.TabIndex = 1
        Me.ckbHardCurrency.Text = "Hard Currency"
        Me.ckbHardCurrency.UseVisualStyleBackColor = True
        '
        'pnlDaily
        '
        Me.pnlDaily.Controls.Add(Me.lblHardCurrency)
        Me.pnlDaily.Controls.Add(Me.cboLocation)
        Me.pnlDaily.Controls.Add(Me.txtAmount)
        Me.pnlDaily.Controls.Add(Me.dtpFillterdate)
        Me.pnlDaily.Controls.Add(Me.ckbHardCurrency)
        Me.pnlDaily.Controls.Add(Me.btnSearch)
        Me.pnlDaily.Controls.Add(Me.txtSearch)
        Me.pnlDaily.Controls.Add(Me.cboSearchType)
        Me.pnlDaily.Controls.Add(Me.griddata)
        Me.pnlDaily.Location = New System.Drawing.Point(6, 40)
        Me.pnlDaily.Name = "pnlDaily"
        Me.pnlDaily.Size = New System.Drawing.Size(992, 457)
        Me.pnlDaily.TabIndex = 17
        '
        'lblHardCurrency
        '
        Me.lblHardCurrency.AutoSize = True
        Me.lblHardCurrency.ForeColor = System.Drawing.Color.DarkRed
        Me.lblHardCurrency.Location = New System.Drawing.Point(721, 438)
        Me.lblHardCurrency.Name = "lblHardCurrency"
        Me.lblHardCurrency.Size = New System.Drawing.Size(119, 14)
        Me.lblHardCurrency.TabIndex = 13
        Me.lblHardCurrency.Text = "Hard CurrencyItem"
        '
        'cboLocation
        '
        Me.cboLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(843, 434)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(146, 22)
        Me.cboLocation.TabIndex = 12
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(608, 433)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtAmount.TabIndex = 3
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount.Visible = False
        '
        'dtpFillterdate
        '
        Me.dtpFillterdate.Location = New System.Drawing.Point(504, 433)
        Me.dtpFillterdate.Name = "dtpFillterdate"
        Me.dtpFillterdate.Size = New System.Drawing.Size(100, 22)
        Me.dtpFillterdate.TabIndex = 2
        Me.dtpFillterdate.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(415, 432)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(84, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = String.Empty
        Me.btnSearch.Text = "View List"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(208, 433)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(204, 22)
        Me.txtSearch.TabIndex = 1
        '
        'cboSearchType
        '
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Location = New System.Drawing.Point(6, 433)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(198, 22)
        Me.cboSearchType.TabIndex = 0
        '
        'griddata
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.griddata.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.griddata.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.griddata.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griddata.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.griddata.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.griddata.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewLinkColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewCheckBoxColumn1})
        Me.griddata.EnableHeadersVisualStyles = False
        Me.griddata.Location = New System.Drawing.Point(6, 2)
        Me.griddata.MergeHeader = False
        Me.griddata.Name = "griddata"
        Me.griddata.OrderOfEnterKeys = ""
        Me.griddata.RowHeadersWidth = 31
        Me.griddata.Size = New System.Drawing.Size(984, 428)
        Me.griddata.TabIndex = 7
        '
        'GridCommand
        '
        Me.GridCommand.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GridCommand.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuEdit, Me.mnuSave, Me.mnuDelete, Me.mnuAssignAll, Me.mnuUnAssignAll, Me.mnuFreeSpace, Me.mnuSelectAll, Me.mnufind, Me.mnuPrintPreview, Me.mnuPrint, Me.mnuClearFilter, Me.mnuAddColumn, Me.mnuFixColumn, Me.mnuPrintReview})
        Me.GridCommand.Name = "GridCommand"
        Me.GridCommand.Size = New System.Drawing.Size(175, 334)
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNew.Size = New System.Drawing.Size(174, 22)
        Me.mnuNew.Text = "New"
        '
        'mnuEdit
        '
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuEdit.Size = New System.Drawing.Size(174, 22)
        Me.mnuEdit.Text = "Modify"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(174, 22)
        Me.mnuSave.Text = "Save"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(174, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'mnuAssignAll
        '
        Me.mnuAssignAll.Name = "mnuAssignAll"
        Me.mnuAssignAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuAssignAll.Size = New System.Drawing.Size(174, 22)
        Me.mnuAssignAll.Text = "Select All"
        '
        'mnuUnAssignAll
        '
        Me.mnuUnAssignAll.Name = "mnuUnAssignAll"
        Me.mnuUnAssignAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuUnAssignAll.Size = New System.Drawing.Size(174, 22)
        Me.mnuUnAssignAll.Text = "UnSelect All"
        '
        'mnuFreeSpace
        '
        Me.mnuFreeSpace.Name = "mnuFreeSpace"
        Me.mnuFreeSpace.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFreeSpace.Size = New System.Drawing.Size(174, 22)
        Me.mnuFreeSpace.Text = "View List"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(174, 22)
        Me.mnuSelectAll.Text = "Select All"
        '
        'mnufind
        '
        Me.mnufind.Name = "mnufind"
        Me.mnufind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnufind.Size = New System.Drawing.Size(174, 22)
        Me.mnufind.Text = "Preview"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuPrintPreview.Size = New System.Drawing.Size(174, 22)
        Me.mnuPrintPreview.Text = "Print Preview"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(174, 22)
        Me.mnuPrint.Text = "Print"
        '
        'mnuClearFilter
        '
        Me.mnuClearFilter.Name = "mnuClearFilter"
        Me.mnuClearFilter.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuClearFilter.Size = New System.Drawing.Size(174, 22)
        Me.mnuClearFilter.Text = "Close"
        '
        'mnuAddColumn
        '
        Me.mnuAddColumn.Name = "mnuAddColumn"
        Me.mnuAddColumn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuAddColumn.Size = New System.Drawing.Size(174, 22)
        Me.mnuAddColumn.Text = "Add Column"
        '
        'mnuFixColumn
        '
        Me.mnuFixColumn.Name = "mnuFixColumn"
        Me.mnuFixColumn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuFixColumn.Size = New System.Drawing.Size(174, 22)
        Me.mnuFixColumn.Text = "Fix Columns"
        '
        'mnuPrintReview
        '
        Me.mnuPrintReview.Name = "mnuPrintReview"
        Me.mnuPrintReview.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuPrintReview.Size = New System.Drawing.Size(174, 22)
        Me.mnuPrintReview.Text = "Print Review"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "TRANS_ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "TRANS ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewLinkColumn2
        '
        Me.DataGridViewLinkColumn2.DataPropertyName = "TRANS_NO"
        Me.DataGridViewLinkColumn2.HeaderText = "Voucher No"
        Me.DataGridViewLinkColumn2.LinkColor = System.Drawing.Color.Blue
        Me.DataGridViewLinkColumn2.Name = "DataGridViewLinkColumn2"
        Me.DataGridViewLinkColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewLinkColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewLinkColumn2.Width = 115
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "TRANS_DATE"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 75
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "RECEIVER_NAME"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Receiver"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 130
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "BILL_TO"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Bill To"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 150
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "AMOUNT"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn6.HeaderText = "LC Amount"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.Width = 110
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "DESCRIPTION"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 170
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "CURRENCY_CODE"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Currency"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 60
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "REC_CREATE_BY"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Register By"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 75
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Select All"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 45
        '
        'frmSearchVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 507)
        Me.ContextMenuStrip = Me.GridCommand
        Me.Controls.Add(Me.pnlDaily)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lbl2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSearchVoucher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSearchVoucher"
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.pnlDaily.ResumeLayout(False)
        Me.pnlDaily.PerformLayout()
        CType(Me.griddata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridCommand.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
