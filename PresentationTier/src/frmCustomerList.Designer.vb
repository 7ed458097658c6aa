<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerList
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents panTop As System.Windows.Forms.Panel
	Friend WithEvents lblCustomerList As System.Windows.Forms.Label
	Friend WithEvents panLeft As System.Windows.Forms.Panel
	Friend WithEvents panRight As System.Windows.Forms.Panel
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents btnEdit As System.Windows.Forms.Button
	Friend WithEvents btnDelete As System.Windows.Forms.Button
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents grpDetailInfo As System.Windows.Forms.GroupBox
	Friend WithEvents txtAddress As System.Windows.Forms.TextBox
	Friend WithEvents lblAddress As System.Windows.Forms.Label
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents lblCustomerName As System.Windows.Forms.Label
	Friend WithEvents txtID As System.Windows.Forms.TextBox
	Friend WithEvents lblCustomerID As System.Windows.Forms.Label
	Friend WithEvents lsvCustomerList As System.Windows.Forms.ListView
	Friend WithEvents colID As System.Windows.Forms.ColumnHeader
	Friend WithEvents colName As System.Windows.Forms.ColumnHeader
	Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
	Friend WithEvents btnSearch As System.Windows.Forms.Button
	Friend WithEvents txtSearch As System.Windows.Forms.TextBox
	Friend WithEvents txtNote As System.Windows.Forms.TextBox
	Friend WithEvents lblNote As System.Windows.Forms.Label
	Friend WithEvents txtEmail As System.Windows.Forms.TextBox
	Friend WithEvents txtTaxCode As System.Windows.Forms.TextBox
	Friend WithEvents txtFax As System.Windows.Forms.TextBox
	Friend WithEvents lblEmail As System.Windows.Forms.Label
	Friend WithEvents txtTel As System.Windows.Forms.TextBox
	Friend WithEvents lblTaxCode As System.Windows.Forms.Label
	Friend WithEvents lblFax As System.Windows.Forms.Label
	Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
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
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents cboArea As System.Windows.Forms.ComboBox
    Friend WithEvents cboAreaFilter As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkNoPrintDebt As System.Windows.Forms.CheckBox
	Friend WithEvents dgStore As UserCtr.DataGridView
	Friend WithEvents colStoreID As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents colBranchName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lblViewDataBranchOther As System.Windows.Forms.Label
    Friend WithEvents btnExportExcel As System.Windows.Forms.Button
    Friend WithEvents btnImportExcel As System.Windows.Forms.Button
    Friend WithEvents txtContactEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblContactEmail As System.Windows.Forms.Label
    Friend WithEvents txtContactPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblContactPhone As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents cboContractor As System.Windows.Forms.ComboBox
    Friend WithEvents lblContractor As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyleRow As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyleHeader As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblCustomerList = New System.Windows.Forms.Label
        Me.panLeft = New System.Windows.Forms.Panel
        Me.cboAreaFilter = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.lsvCustomerList = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.panRight = New System.Windows.Forms.Panel
        Me.grpDetailInfo = New System.Windows.Forms.GroupBox
        Me.txtContactEmail = New System.Windows.Forms.TextBox
        Me.lblContactEmail = New System.Windows.Forms.Label
        Me.txtContactPhone = New System.Windows.Forms.TextBox
        Me.lblContactPhone = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.lblContact = New System.Windows.Forms.Label
        Me.btnExportExcel = New System.Windows.Forms.Button
        Me.btnImportExcel = New System.Windows.Forms.Button
        Me.dgStore = New UserCtr.DataGridView
        Me.colStoreID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBranchName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.lblViewDataBranchOther = New System.Windows.Forms.Label
        Me.chkNoPrintDebt = New System.Windows.Forms.CheckBox
        Me.cboArea = New System.Windows.Forms.ComboBox
        Me.lblArea = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtTaxCode = New System.Windows.Forms.TextBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.lblTaxCode = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblTel = New System.Windows.Forms.Label
        Me.lblCustomerID = New System.Windows.Forms.Label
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
        Me.cboContractor = New System.Windows.Forms.ComboBox
        Me.lblContractor = New System.Windows.Forms.Label
        Me.panTop.SuspendLayout()
        Me.panLeft.SuspendLayout()
        Me.panRight.SuspendLayout()
        Me.grpDetailInfo.SuspendLayout()
        CType(Me.dgStore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(886, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 522)
        Me.Label4.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 522)
        Me.Label3.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 528)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(892, 6)
        Me.Label2.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(892, 6)
        Me.Label1.TabIndex = 4
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.lblCustomerList)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(880, 34)
        Me.panTop.TabIndex = 8
        '
        'lblCustomerList
        '
        Me.lblCustomerList.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerList.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblCustomerList.Location = New System.Drawing.Point(2, 2)
        Me.lblCustomerList.Name = "lblCustomerList"
        Me.lblCustomerList.Size = New System.Drawing.Size(876, 28)
        Me.lblCustomerList.TabIndex = 0
        Me.lblCustomerList.Text = "Danh sách khách hàng"
        Me.lblCustomerList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panLeft
        '
        Me.panLeft.BackColor = System.Drawing.Color.Transparent
        Me.panLeft.Controls.Add(Me.cboAreaFilter)
        Me.panLeft.Controls.Add(Me.Label5)
        Me.panLeft.Controls.Add(Me.cboSearch)
        Me.panLeft.Controls.Add(Me.lsvCustomerList)
        Me.panLeft.Controls.Add(Me.btnSearch)
        Me.panLeft.Controls.Add(Me.txtSearch)
        Me.panLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.panLeft.Location = New System.Drawing.Point(6, 40)
        Me.panLeft.Name = "panLeft"
        Me.panLeft.Size = New System.Drawing.Size(360, 488)
        Me.panLeft.TabIndex = 9
        '
        'cboAreaFilter
        '
        Me.cboAreaFilter.DropDownHeight = 150
        Me.cboAreaFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAreaFilter.DropDownWidth = 145
        Me.cboAreaFilter.FormattingEnabled = True
        Me.cboAreaFilter.IntegralHeight = False
        Me.cboAreaFilter.Location = New System.Drawing.Point(109, 4)
        Me.cboAreaFilter.Name = "cboAreaFilter"
        Me.cboAreaFilter.Size = New System.Drawing.Size(248, 22)
        Me.cboAreaFilter.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label5.Location = New System.Drawing.Point(46, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 14)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Khu vực:"
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(6, 456)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(103, 22)
        Me.cboSearch.TabIndex = 2
        '
        'lsvCustomerList
        '
        Me.lsvCustomerList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName})
        Me.lsvCustomerList.FullRowSelect = True
        Me.lsvCustomerList.GridLines = True
        Me.lsvCustomerList.Location = New System.Drawing.Point(6, 28)
        Me.lsvCustomerList.MultiSelect = False
        Me.lsvCustomerList.Name = "lsvCustomerList"
        Me.lsvCustomerList.Size = New System.Drawing.Size(352, 420)
        Me.lsvCustomerList.TabIndex = 1
        Me.lsvCustomerList.UseCompatibleStateImageBehavior = False
        Me.lsvCustomerList.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Tag = "ID"
        Me.colID.Text = "ID"
        Me.colID.Width = 100
        '
        'colName
        '
        Me.colName.Tag = "Name"
        Me.colName.Text = "Name"
        Me.colName.Width = 229
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(287, 455)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = "1"
        Me.btnSearch.Text = "Tìm"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(115, 456)
        Me.txtSearch.MaxLength = 400
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(167, 22)
        Me.txtSearch.TabIndex = 3
        '
        'panRight
        '
        Me.panRight.BackColor = System.Drawing.Color.Transparent
        Me.panRight.Controls.Add(Me.grpDetailInfo)
        Me.panRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.panRight.Location = New System.Drawing.Point(373, 40)
        Me.panRight.Name = "panRight"
        Me.panRight.Size = New System.Drawing.Size(513, 488)
        Me.panRight.TabIndex = 10
        '
        'grpDetailInfo
        '
        Me.grpDetailInfo.Controls.Add(Me.cboContractor)
        Me.grpDetailInfo.Controls.Add(Me.lblContractor)
        Me.grpDetailInfo.Controls.Add(Me.txtContactEmail)
        Me.grpDetailInfo.Controls.Add(Me.lblContactEmail)
        Me.grpDetailInfo.Controls.Add(Me.txtContactPhone)
        Me.grpDetailInfo.Controls.Add(Me.lblContactPhone)
        Me.grpDetailInfo.Controls.Add(Me.txtContact)
        Me.grpDetailInfo.Controls.Add(Me.lblContact)
        Me.grpDetailInfo.Controls.Add(Me.btnExportExcel)
        Me.grpDetailInfo.Controls.Add(Me.btnImportExcel)
        Me.grpDetailInfo.Controls.Add(Me.dgStore)
        Me.grpDetailInfo.Controls.Add(Me.lblViewDataBranchOther)
        Me.grpDetailInfo.Controls.Add(Me.chkNoPrintDebt)
        Me.grpDetailInfo.Controls.Add(Me.cboArea)
        Me.grpDetailInfo.Controls.Add(Me.lblArea)
        Me.grpDetailInfo.Controls.Add(Me.btnPrint)
        Me.grpDetailInfo.Controls.Add(Me.btnExit)
        Me.grpDetailInfo.Controls.Add(Me.btnEdit)
        Me.grpDetailInfo.Controls.Add(Me.btnDelete)
        Me.grpDetailInfo.Controls.Add(Me.txtAddress)
        Me.grpDetailInfo.Controls.Add(Me.btnAdd)
        Me.grpDetailInfo.Controls.Add(Me.lblAddress)
        Me.grpDetailInfo.Controls.Add(Me.txtNote)
        Me.grpDetailInfo.Controls.Add(Me.lblNote)
        Me.grpDetailInfo.Controls.Add(Me.txtName)
        Me.grpDetailInfo.Controls.Add(Me.lblCustomerName)
        Me.grpDetailInfo.Controls.Add(Me.txtEmail)
        Me.grpDetailInfo.Controls.Add(Me.txtTaxCode)
        Me.grpDetailInfo.Controls.Add(Me.txtFax)
        Me.grpDetailInfo.Controls.Add(Me.lblEmail)
        Me.grpDetailInfo.Controls.Add(Me.txtTel)
        Me.grpDetailInfo.Controls.Add(Me.lblTaxCode)
        Me.grpDetailInfo.Controls.Add(Me.lblFax)
        Me.grpDetailInfo.Controls.Add(Me.txtID)
        Me.grpDetailInfo.Controls.Add(Me.lblTel)
        Me.grpDetailInfo.Controls.Add(Me.lblCustomerID)
        Me.grpDetailInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailInfo.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpDetailInfo.Location = New System.Drawing.Point(9, 4)
        Me.grpDetailInfo.Name = "grpDetailInfo"
        Me.grpDetailInfo.Size = New System.Drawing.Size(498, 475)
        Me.grpDetailInfo.TabIndex = 0
        Me.grpDetailInfo.TabStop = False
        Me.grpDetailInfo.Text = "Thông tin chi tiết"
        '
        'txtContactEmail
        '
        Me.txtContactEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactEmail.ForeColor = System.Drawing.Color.Black
        Me.txtContactEmail.Location = New System.Drawing.Point(350, 169)
        Me.txtContactEmail.MaxLength = 100
        Me.txtContactEmail.Name = "txtContactEmail"
        Me.txtContactEmail.Size = New System.Drawing.Size(139, 22)
        Me.txtContactEmail.TabIndex = 11
        '
        'lblContactEmail
        '
        Me.lblContactEmail.AutoSize = True
        Me.lblContactEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactEmail.ForeColor = System.Drawing.Color.Black
        Me.lblContactEmail.Location = New System.Drawing.Point(265, 174)
        Me.lblContactEmail.Name = "lblContactEmail"
        Me.lblContactEmail.Size = New System.Drawing.Size(74, 14)
        Me.lblContactEmail.TabIndex = 82
        Me.lblContactEmail.Text = "Email (CT)"
        '
        'txtContactPhone
        '
        Me.txtContactPhone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactPhone.ForeColor = System.Drawing.Color.Black
        Me.txtContactPhone.Location = New System.Drawing.Point(117, 169)
        Me.txtContactPhone.MaxLength = 100
        Me.txtContactPhone.Name = "txtContactPhone"
        Me.txtContactPhone.Size = New System.Drawing.Size(139, 22)
        Me.txtContactPhone.TabIndex = 10
        '
        'lblContactPhone
        '
        Me.lblContactPhone.AutoSize = True
        Me.lblContactPhone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPhone.ForeColor = System.Drawing.Color.Black
        Me.lblContactPhone.Location = New System.Drawing.Point(9, 174)
        Me.lblContactPhone.Name = "lblContactPhone"
        Me.lblContactPhone.Size = New System.Drawing.Size(63, 14)
        Me.lblContactPhone.TabIndex = 81
        Me.lblContactPhone.Text = "Phone (Liên)"
        '
        'txtContact
        '
        Me.txtContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact.ForeColor = System.Drawing.Color.Black
        Me.txtContact.Location = New System.Drawing.Point(117, 148)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(372, 22)
        Me.txtContact.TabIndex = 9
        '
        'lblContact
        '
        Me.lblContact.AutoSize = True
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.lblContact.Location = New System.Drawing.Point(9, 152)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(79, 14)
        Me.lblContact.TabIndex = 80
        Me.lblContact.Text = "Liên hệ"
        '
        'btnExportExcel
        '
        Me.btnExportExcel.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnExportExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportExcel.ForeColor = System.Drawing.Color.Black
        Me.btnExportExcel.Location = New System.Drawing.Point(311, 443)
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(94, 24)
        Me.btnExportExcel.TabIndex = 70
        Me.btnExportExcel.Tag = "1"
        Me.btnExportExcel.Text = "Xuất excel"
        Me.btnExportExcel.UseVisualStyleBackColor = True
        '
        'btnImportExcel
        '
        Me.btnImportExcel.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnImportExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportExcel.ForeColor = System.Drawing.Color.Black
        Me.btnImportExcel.Location = New System.Drawing.Point(217, 443)
        Me.btnImportExcel.Name = "btnImportExcel"
        Me.btnImportExcel.Size = New System.Drawing.Size(91, 24)
        Me.btnImportExcel.TabIndex = 69
        Me.btnImportExcel.Tag = "1"
        Me.btnImportExcel.Text = "Import excel"
        Me.btnImportExcel.UseVisualStyleBackColor = True
        '
        'dgStore
        '
        Me.dgStore.AllowUserToAddRows = False
        Me.dgStore.AllowUserToDeleteRows = False
        DataGridViewCellStyleRow.BackColor = System.Drawing.Color.AliceBlue
        Me.dgStore.AlternatingRowsDefaultCellStyle = DataGridViewCellStyleRow
        Me.dgStore.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgStore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyleHeader.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyleHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyleHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyleHeader.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyleHeader.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyleHeader.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyleHeader.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgStore.ColumnHeadersDefaultCellStyle = DataGridViewCellStyleHeader
        Me.dgStore.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgStore.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStoreID, Me.colBranchName, Me.colSelect})
        Me.dgStore.EnableHeadersVisualStyles = False
        Me.dgStore.Location = New System.Drawing.Point(116, 274)
        Me.dgStore.MergeHeader = False
        Me.dgStore.Name = "dgStore"
        Me.dgStore.OrderOfEnterKeys = ""
        Me.dgStore.RowHeadersWidth = 31
        Me.dgStore.Size = New System.Drawing.Size(372, 115)
        Me.dgStore.TabIndex = 19
        '
        'colStoreID
        '
        Me.colStoreID.DataPropertyName = "ID"
        Me.colStoreID.HeaderText = "BranchID"
        Me.colStoreID.Name = "colStoreID"
        Me.colStoreID.ReadOnly = True
        Me.colStoreID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colStoreID.Visible = False
        Me.colStoreID.Width = 90
        '
        'colBranchName
        '
        Me.colBranchName.DataPropertyName = "Name"
        Me.colBranchName.HeaderText = "Branch Name"
        Me.colBranchName.Name = "colBranchName"
        Me.colBranchName.ReadOnly = True
        Me.colBranchName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBranchName.Width = 250
        '
        'colSelect
        '
        Me.colSelect.HeaderText = "Chọn"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Width = 60
        '
        'lblViewDataBranchOther
        '
        Me.lblViewDataBranchOther.AutoSize = True
        Me.lblViewDataBranchOther.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViewDataBranchOther.ForeColor = System.Drawing.Color.Black
        Me.lblViewDataBranchOther.Location = New System.Drawing.Point(113, 255)
        Me.lblViewDataBranchOther.Name = "lblViewDataBranchOther"
        Me.lblViewDataBranchOther.Size = New System.Drawing.Size(105, 16)
        Me.lblViewDataBranchOther.TabIndex = 20
        Me.lblViewDataBranchOther.Text = "Chỉ dữ liệu chi nhánh:"
        '
        'chkNoPrintDebt
        '
        Me.chkNoPrintDebt.AutoSize = True
        Me.chkNoPrintDebt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoPrintDebt.ForeColor = System.Drawing.Color.Black
        Me.chkNoPrintDebt.Location = New System.Drawing.Point(116, 228)
        Me.chkNoPrintDebt.Name = "chkNoPrintDebt"
        Me.chkNoPrintDebt.Size = New System.Drawing.Size(195, 20)
        Me.chkNoPrintDebt.TabIndex = 14
        Me.chkNoPrintDebt.Text = "Không in công nợ đầu kỳ"
        Me.chkNoPrintDebt.UseVisualStyleBackColor = True
        '
        'cboArea
        '
        Me.cboArea.DropDownHeight = 150
        Me.cboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArea.DropDownWidth = 145
        Me.cboArea.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArea.ForeColor = System.Drawing.Color.Black
        Me.cboArea.FormattingEnabled = True
        Me.cboArea.IntegralHeight = False
        Me.cboArea.Location = New System.Drawing.Point(349, 22)
        Me.cboArea.Name = "cboArea"
        Me.cboArea.Size = New System.Drawing.Size(139, 22)
        Me.cboArea.TabIndex = 1
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArea.ForeColor = System.Drawing.Color.Black
        Me.lblArea.Location = New System.Drawing.Point(290, 24)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(52, 14)
        Me.lblArea.TabIndex = 13
        Me.lblArea.Text = "Khu vực:"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Location = New System.Drawing.Point(336, 401)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(73, 24)
        Me.btnPrint.TabIndex = 15
        Me.btnPrint.Tag = "1"
        Me.btnPrint.Text = "In"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(410, 401)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(78, 24)
        Me.btnExit.TabIndex = 16
        Me.btnExit.Text = "Đóng"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Location = New System.Drawing.Point(262, 401)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(73, 24)
        Me.btnEdit.TabIndex = 12
        Me.btnEdit.Tag = "1"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(188, 401)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(73, 24)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Tag = "4"
        Me.btnDelete.Text = "Xóa"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(116, 64)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(372, 22)
        Me.txtAddress.TabIndex = 3
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Location = New System.Drawing.Point(114, 401)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(73, 24)
        Me.btnAdd.TabIndex = 13
        Me.btnAdd.Tag = "1"
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.Black
        Me.lblAddress.Location = New System.Drawing.Point(8, 69)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(42, 14)
        Me.lblAddress.TabIndex = 6
        Me.lblAddress.Text = "Địa chỉ giao"
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        Me.txtNote.Location = New System.Drawing.Point(116, 127)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(372, 22)
        Me.txtNote.TabIndex = 8
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Black
        Me.lblNote.Location = New System.Drawing.Point(8, 130)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(48, 14)
        Me.lblNote.TabIndex = 2
        Me.lblNote.Text = "Mơ chú"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(116, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(372, 22)
        Me.txtName.TabIndex = 2
        '
        'lblCustomerName
        '
        Me.lblCustomerName.AutoSize = True
        Me.lblCustomerName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerName.ForeColor = System.Drawing.Color.Black
        Me.lblCustomerName.Location = New System.Drawing.Point(8, 47)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(96, 14)
        Me.lblCustomerName.TabIndex = 2
        Me.lblCustomerName.Text = "Tên viết tắt"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(349, 106)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(139, 22)
        Me.txtEmail.TabIndex = 7
        '
        'txtTaxCode
        '
        Me.txtTaxCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCode.ForeColor = System.Drawing.Color.Black
        Me.txtTaxCode.Location = New System.Drawing.Point(349, 85)
        Me.txtTaxCode.MaxLength = 100
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(139, 22)
        Me.txtTaxCode.TabIndex = 5
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.ForeColor = System.Drawing.Color.Black
        Me.txtFax.Location = New System.Drawing.Point(116, 106)
        Me.txtFax.MaxLength = 100
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(139, 22)
        Me.txtFax.TabIndex = 6
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.Location = New System.Drawing.Point(274, 111)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(34, 14)
        Me.lblEmail.TabIndex = 0
        Me.lblEmail.Text = "Email"
        '
        'txtTel
        '
        Me.txtTel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel.ForeColor = System.Drawing.Color.Black
        Me.txtTel.Location = New System.Drawing.Point(116, 85)
        Me.txtTel.MaxLength = 100
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(139, 22)
        Me.txtTel.TabIndex = 4
        '
        'lblTaxCode
        '
        Me.lblTaxCode.AutoSize = True
        Me.lblTaxCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxCode.ForeColor = System.Drawing.Color.Black
        Me.lblTaxCode.Location = New System.Drawing.Point(274, 90)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(68, 14)
        Me.lblTaxCode.TabIndex = 0
        Me.lblTaxCode.Text = "Mã số"
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.lblFax.Location = New System.Drawing.Point(8, 109)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(25, 14)
        Me.lblFax.TabIndex = 0
        Me.lblFax.Text = "Fax"
        '
        'txtID
        '
        Me.txtID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(116, 22)
        Me.txtID.MaxLength = 20
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(139, 22)
        Me.txtID.TabIndex = 0
        '
        'lblTel
        '
        Me.lblTel.AutoSize = True
        Me.lblTel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel.ForeColor = System.Drawing.Color.Black
        Me.lblTel.Location = New System.Drawing.Point(8, 90)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(62, 14)
        Me.lblTel.TabIndex = 0
        Me.lblTel.Text = "Điện thoại"
        '
        'lblCustomerID
        '
        Me.lblCustomerID.AutoSize = True
        Me.lblCustomerID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerID.ForeColor = System.Drawing.Color.Black
        Me.lblCustomerID.Location = New System.Drawing.Point(8, 24)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.Size = New System.Drawing.Size(89, 14)
        Me.lblCustomerID.TabIndex = 0
        Me.lblCustomerID.Text = "Khách hàng ID"
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.DropShadowEnabled = False
        Me.cMenuShortKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(191, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Add.Text = "Thêm"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Edit.Text = "Sửa"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Delete.Text = "Xóa"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Copy.Text = "Chép"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Pre.Text = "&Phiếu trước"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Next.Text = "&Phiếu tiếp theo"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Search.Text = "Tìm"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_App.Text = "Duyệt phiếu"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Print.Text = "In phiếu"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Save.Text = "Lưu"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Cancel.Text = "Bỏ qua"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Exit.Text = "Đóng"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_OK.Text = "Đồng ý"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_AddDetail.Text = "Thêm 1 dòng"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Xóa dòng hiện tại"
        '
        'cboContractor
        '
        Me.cboContractor.DropDownHeight = 150
        Me.cboContractor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContractor.DropDownWidth = 145
        Me.cboContractor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboContractor.ForeColor = System.Drawing.Color.Black
        Me.cboContractor.FormattingEnabled = True
        Me.cboContractor.IntegralHeight = False
        Me.cboContractor.Location = New System.Drawing.Point(116, 191)
        Me.cboContractor.Name = "cboContractor"
        Me.cboContractor.Size = New System.Drawing.Size(372, 22)
        Me.cboContractor.TabIndex = 12
        '
        'lblContractor
        '
        Me.lblContractor.AutoSize = True
        Me.lblContractor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContractor.ForeColor = System.Drawing.Color.Black
        Me.lblContractor.Location = New System.Drawing.Point(8, 196)
        Me.lblContractor.Name = "lblContractor"
        Me.lblContractor.Size = New System.Drawing.Size(95, 14)
        Me.lblContractor.TabIndex = 84
        Me.lblContractor.Text = "Nhà thầu xây dựng"
        '
        'frmCustomerList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(892, 534)
        Me.Controls.Add(Me.panRight)
        Me.Controls.Add(Me.panLeft)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmCustomerList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCustomerList"
        Me.panTop.ResumeLayout(False)
        Me.panLeft.ResumeLayout(False)
        Me.panLeft.PerformLayout()
        Me.panRight.ResumeLayout(False)
        Me.grpDetailInfo.ResumeLayout(False)
        Me.grpDetailInfo.PerformLayout()
        CType(Me.dgStore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
