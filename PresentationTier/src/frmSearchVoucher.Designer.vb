Partial Class frmSearchVoucher
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.cboDeliveryStatus = New System.Windows.Forms.ComboBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.cboYear = New System.Windows.Forms.ComboBox()
        Me.cboMonth = New System.Windows.Forms.ComboBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblDeliveryStatus = New System.Windows.Forms.Label()
        Me.lblSearchVoucher = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.chkSearchForAddCode = New System.Windows.Forms.CheckBox()
        Me.panDetail = New System.Windows.Forms.Panel()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.cboStore = New System.Windows.Forms.ComboBox()
        Me.txtSearchAmount = New UserCtr.NumBerTextBox()
        Me.txtSearchDate = New UserCtr.DateTextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cboSearch = New System.Windows.Forms.ComboBox()
        Me.dgResult = New UserCtr.DataGridView()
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
        Me.colOtherTransID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumber = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.colDate2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObjectName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUserID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUpdateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colChoice = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.panTop.SuspendLayout()
        Me.panDetail.SuspendLayout()
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(1002, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(6, 495)
        Me.Label1.TabIndex = 15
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
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label4.Location = New System.Drawing.Point(0, 501)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1008, 6)
        Me.Label4.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1008, 6)
        Me.Label2.TabIndex = 12
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.cboDeliveryStatus)
        Me.panTop.Controls.Add(Me.btnAdd)
        Me.panTop.Controls.Add(Me.cboYear)
        Me.panTop.Controls.Add(Me.cboMonth)
        Me.panTop.Controls.Add(Me.btnPrint)
        Me.panTop.Controls.Add(Me.lblDeliveryStatus)
        Me.panTop.Controls.Add(Me.lblSearchVoucher)
        Me.panTop.Controls.Add(Me.btnExit)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(996, 34)
        Me.panTop.TabIndex = 16
        '
        'cboDeliveryStatus
        '
        Me.cboDeliveryStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeliveryStatus.FormattingEnabled = True
        Me.cboDeliveryStatus.Location = New System.Drawing.Point(6, 7)
        Me.cboDeliveryStatus.Name = "cboDeliveryStatus"
        Me.cboDeliveryStatus.Size = New System.Drawing.Size(223, 22)
        Me.cboDeliveryStatus.TabIndex = 42
        Me.cboDeliveryStatus.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(756, 6)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 18
        Me.btnAdd.Tag = "Add"
        Me.btnAdd.Text = "New"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'cboYear
        '
        Me.cboYear.DropDownHeight = 160
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.IntegralHeight = False
        Me.cboYear.Location = New System.Drawing.Point(562, 5)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(72, 24)
        Me.cboYear.TabIndex = 16
        '
        'cboMonth
        '
        Me.cboMonth.DropDownHeight = 160
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.FormattingEnabled = True
        Me.cboMonth.IntegralHeight = False
        Me.cboMonth.Location = New System.Drawing.Point(517, 5)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(44, 24)
        Me.cboMonth.TabIndex = 15
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(832, 6)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Tag = "Assign All"
        Me.btnPrint.Text = "Preview"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'lblDeliveryStatus
        '
        Me.lblDeliveryStatus.AutoSize = True
        Me.lblDeliveryStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeliveryStatus.ForeColor = System.Drawing.Color.Brown
        Me.lblDeliveryStatus.Location = New System.Drawing.Point(246, 10)
        Me.lblDeliveryStatus.Name = "lblDeliveryStatus"
        Me.lblDeliveryStatus.Size = New System.Drawing.Size(44, 16)
        Me.lblDeliveryStatus.TabIndex = 17
        Me.lblDeliveryStatus.Text = "Bill To"
        Me.lblDeliveryStatus.Visible = False
        '
        'lblSearchVoucher
        '
        Me.lblSearchVoucher.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchVoucher.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchVoucher.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblSearchVoucher.Location = New System.Drawing.Point(0, 4)
        Me.lblSearchVoucher.Name = "lblSearchVoucher"
        Me.lblSearchVoucher.Size = New System.Drawing.Size(501, 27)
        Me.lblSearchVoucher.TabIndex = 0
        Me.lblSearchVoucher.Text = "Voucher Register (Confirm)"
        Me.lblSearchVoucher.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(908, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Close"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'chkSearchForAddCode
        '
        Me.chkSearchForAddCode.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSearchForAddCode.ForeColor = System.Drawing.Color.Brown
        Me.chkSearchForAddCode.Location = New System.Drawing.Point(751, 435)
        Me.chkSearchForAddCode.Name = "chkSearchForAddCode"
        Me.chkSearchForAddCode.Size = New System.Drawing.Size(238, 23)
        Me.chkSearchForAddCode.TabIndex = 1
        Me.chkSearchForAddCode.Text = "Hard Currency"
        Me.chkSearchForAddCode.UseVisualStyleBackColor = True
        '
        'panDetail
        '
        Me.panDetail.Controls.Add(Me.lblMonth)
        Me.panDetail.Controls.Add(Me.cboStore)
        Me.panDetail.Controls.Add(Me.txtSearchAmount)
        Me.panDetail.Controls.Add(Me.txtSearchDate)
        Me.panDetail.Controls.Add(Me.chkSearchForAddCode)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.txtSearch)
        Me.panDetail.Controls.Add(Me.cboSearch)
        Me.panDetail.Controls.Add(Me.dgResult)
        Me.panDetail.Location = New System.Drawing.Point(6, 40)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(992, 457)
        Me.panDetail.TabIndex = 17
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.ForeColor = System.Drawing.Color.DarkRed
        Me.lblMonth.Location = New System.Drawing.Point(721, 438)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(119, 14)
        Me.lblMonth.TabIndex = 13
        Me.lblMonth.Text = "Hard CurrencyItem"
        '
        'cboStore
        '
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(843, 434)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(146, 22)
        Me.cboStore.TabIndex = 12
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
        'cboSearch
        '
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(6, 433)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(198, 22)
        Me.cboSearch.TabIndex = 0
        '
        'dgResult
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgResult.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgResult.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOtherTransID, Me.colNumber, Me.colDate2, Me.colObjectName, Me.colAddress, Me.colAmount, Me.colDescription, Me.colUserID, Me.colUpdateTime, Me.colChoice})
        Me.dgResult.EnableHeadersVisualStyles = False
        Me.dgResult.Location = New System.Drawing.Point(6, 2)
        Me.dgResult.MergeHeader = False
        Me.dgResult.Name = "dgResult"
        Me.dgResult.OrderOfEnterKeys = ""
        Me.dgResult.RowHeadersWidth = 31
        Me.dgResult.Size = New System.Drawing.Size(984, 428)
        Me.dgResult.TabIndex = 7
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(175, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Add.Text = "New"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "Modify"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "Save"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "Delete"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "Select All"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "UnSelect All"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Search.Text = "View List"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_App.Text = "Select All"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Print.Text = "Preview"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Save.Text = "Print Preview"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Cancel.Text = "Print"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Exit.Text = "Close"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_OK.Text = "Add Column"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = "Fix Columns"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Print Review"
        '
        'colOtherTransID
        '
        Me.colOtherTransID.DataPropertyName = "ID"
        Me.colOtherTransID.HeaderText = "TRANS ID"
        Me.colOtherTransID.Name = "colOtherTransID"
        Me.colOtherTransID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colOtherTransID.Visible = False
        '
        'colNumber
        '
        Me.colNumber.DataPropertyName = "Number"
        Me.colNumber.HeaderText = "Voucher No"
        Me.colNumber.LinkColor = System.Drawing.Color.Blue
        Me.colNumber.Name = "colNumber"
        Me.colNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colNumber.Width = 115
        '
        'colDate2
        '
        Me.colDate2.DataPropertyName = "Date"
        Me.colDate2.HeaderText = "Date"
        Me.colDate2.Name = "colDate2"
        Me.colDate2.Width = 75
        '
        'colObjectName
        '
        Me.colObjectName.DataPropertyName = "CustomerName"
        Me.colObjectName.HeaderText = "Receiver"
        Me.colObjectName.Name = "colObjectName"
        Me.colObjectName.Width = 130
        '
        'colAddress
        '
        Me.colAddress.DataPropertyName = "CustomerAddress"
        Me.colAddress.HeaderText = "Bill To"
        Me.colAddress.Name = "colAddress"
        Me.colAddress.Width = 150
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "TotalAmount"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle3
        Me.colAmount.HeaderText = "LC Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount.Width = 110
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 170
        '
        'colUserID
        '
        Me.colUserID.DataPropertyName = "UserID"
        Me.colUserID.HeaderText = "Currency"
        Me.colUserID.Name = "colUserID"
        Me.colUserID.Width = 60
        '
        'colUpdateTime
        '
        Me.colUpdateTime.DataPropertyName = "UpdateTime"
        Me.colUpdateTime.HeaderText = "Register By"
        Me.colUpdateTime.Name = "colUpdateTime"
        Me.colUpdateTime.Width = 75
        '
        'colChoice
        '
        Me.colChoice.HeaderText = "Select All"
        Me.colChoice.Name = "colChoice"
        Me.colChoice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colChoice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colChoice.Width = 45
        '
        'frmSearchVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 507)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSearchVoucher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSearchVoucher"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
