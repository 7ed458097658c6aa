<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistoryVoucher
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblHistoryVoucher = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.lblNumberVoucher_value = New System.Windows.Forms.Label
        Me.lblModifyDetailOfVoucher = New System.Windows.Forms.Label
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.cboVoucherType = New System.Windows.Forms.ComboBox
        Me.lblVoucherType = New System.Windows.Forms.Label
        Me.lblListCurrentVoucherHasModify = New System.Windows.Forms.Label
        Me.dgMaster = New UserCtr.DataGridView
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNumber_1 = New System.Windows.Forms.DataGridViewLinkColumn
        Me.colDate2_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colObjectName_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddress_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUserID_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUpdateTime_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtSearchAmount = New UserCtr.NumBerTextBox
        Me.txtSearchDate = New UserCtr.DateTextBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.dgDetail = New UserCtr.DataGridView
        Me.colOtherTransID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNumber = New System.Windows.Forms.DataGridViewLinkColumn
        Me.colDate2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colObjectName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUserID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUpdateTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.panTop.SuspendLayout()
        Me.panDetail.SuspendLayout()
        CType(Me.dgMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1000, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 493)
        Me.Label4.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 493)
        Me.Label3.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 499)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1006, 6)
        Me.Label2.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1006, 6)
        Me.Label1.TabIndex = 20
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.lblHistoryVoucher)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(994, 34)
        Me.panTop.TabIndex = 24
        '
        'lblHistoryVoucher
        '
        Me.lblHistoryVoucher.BackColor = System.Drawing.Color.Transparent
        Me.lblHistoryVoucher.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistoryVoucher.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblHistoryVoucher.Location = New System.Drawing.Point(2, 3)
        Me.lblHistoryVoucher.Name = "lblHistoryVoucher"
        Me.lblHistoryVoucher.Size = New System.Drawing.Size(990, 33)
        Me.lblHistoryVoucher.TabIndex = 0
        Me.lblHistoryVoucher.Text = "HISTORY VOUCHER"
        Me.lblHistoryVoucher.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.Controls.Add(Me.lblNumberVoucher_value)
        Me.panDetail.Controls.Add(Me.lblModifyDetailOfVoucher)
        Me.panDetail.Controls.Add(Me.cboYear)
        Me.panDetail.Controls.Add(Me.cboMonth)
        Me.panDetail.Controls.Add(Me.lblMonth)
        Me.panDetail.Controls.Add(Me.cboVoucherType)
        Me.panDetail.Controls.Add(Me.lblVoucherType)
        Me.panDetail.Controls.Add(Me.lblListCurrentVoucherHasModify)
        Me.panDetail.Controls.Add(Me.dgMaster)
        Me.panDetail.Controls.Add(Me.txtSearchAmount)
        Me.panDetail.Controls.Add(Me.txtSearchDate)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.txtSearch)
        Me.panDetail.Controls.Add(Me.cboSearch)
        Me.panDetail.Controls.Add(Me.dgDetail)
        Me.panDetail.Location = New System.Drawing.Point(7, 41)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(992, 457)
        Me.panDetail.TabIndex = 25
        '
        'lblNumberVoucher_value
        '
        Me.lblNumberVoucher_value.AutoSize = True
        Me.lblNumberVoucher_value.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberVoucher_value.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumberVoucher_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblNumberVoucher_value.Location = New System.Drawing.Point(177, 263)
        Me.lblNumberVoucher_value.Name = "lblNumberVoucher_value"
        Me.lblNumberVoucher_value.Size = New System.Drawing.Size(11, 14)
        Me.lblNumberVoucher_value.TabIndex = 16
        Me.lblNumberVoucher_value.Text = "."
        '
        'lblModifyDetailOfVoucher
        '
        Me.lblModifyDetailOfVoucher.AutoSize = True
        Me.lblModifyDetailOfVoucher.BackColor = System.Drawing.Color.Transparent
        Me.lblModifyDetailOfVoucher.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModifyDetailOfVoucher.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblModifyDetailOfVoucher.Location = New System.Drawing.Point(3, 263)
        Me.lblModifyDetailOfVoucher.Name = "lblModifyDetailOfVoucher"
        Me.lblModifyDetailOfVoucher.Size = New System.Drawing.Size(169, 14)
        Me.lblModifyDetailOfVoucher.TabIndex = 15
        Me.lblModifyDetailOfVoucher.Text = "Modify detail of the voucher :"
        '
        'cboYear
        '
        Me.cboYear.DropDownHeight = 160
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.IntegralHeight = False
        Me.cboYear.Location = New System.Drawing.Point(916, 1)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(72, 22)
        Me.cboYear.TabIndex = 13
        '
        'cboMonth
        '
        Me.cboMonth.DropDownHeight = 160
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.FormattingEnabled = True
        Me.cboMonth.IntegralHeight = False
        Me.cboMonth.Location = New System.Drawing.Point(871, 1)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(44, 22)
        Me.cboMonth.TabIndex = 12
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.BackColor = System.Drawing.Color.Transparent
        Me.lblMonth.Location = New System.Drawing.Point(825, 4)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(42, 14)
        Me.lblMonth.TabIndex = 14
        Me.lblMonth.Text = "Tháng"
        '
        'cboVoucherType
        '
        Me.cboVoucherType.DropDownHeight = 170
        Me.cboVoucherType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVoucherType.DropDownWidth = 170
        Me.cboVoucherType.FormattingEnabled = True
        Me.cboVoucherType.IntegralHeight = False
        Me.cboVoucherType.Location = New System.Drawing.Point(675, 1)
        Me.cboVoucherType.Name = "cboVoucherType"
        Me.cboVoucherType.Size = New System.Drawing.Size(132, 22)
        Me.cboVoucherType.TabIndex = 11
        '
        'lblVoucherType
        '
        Me.lblVoucherType.BackColor = System.Drawing.Color.Transparent
        Me.lblVoucherType.Location = New System.Drawing.Point(567, 1)
        Me.lblVoucherType.Name = "lblVoucherType"
        Me.lblVoucherType.Size = New System.Drawing.Size(102, 22)
        Me.lblVoucherType.TabIndex = 10
        Me.lblVoucherType.Text = "Chứng từ : "
        Me.lblVoucherType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblListCurrentVoucherHasModify
        '
        Me.lblListCurrentVoucherHasModify.AutoSize = True
        Me.lblListCurrentVoucherHasModify.BackColor = System.Drawing.Color.Transparent
        Me.lblListCurrentVoucherHasModify.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListCurrentVoucherHasModify.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblListCurrentVoucherHasModify.Location = New System.Drawing.Point(2, 8)
        Me.lblListCurrentVoucherHasModify.Name = "lblListCurrentVoucherHasModify"
        Me.lblListCurrentVoucherHasModify.Size = New System.Drawing.Size(256, 14)
        Me.lblListCurrentVoucherHasModify.TabIndex = 9
        Me.lblListCurrentVoucherHasModify.Text = "Danh mục vật tư đã được thao tác trong phiếu :"
        '
        'dgMaster
        '
        Me.dgMaster.AllowUserToAddRows = False
        Me.dgMaster.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.AliceBlue
        Me.dgMaster.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgMaster.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgMaster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgMaster.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colNumber_1, Me.colDate2_1, Me.colDescription_1, Me.colAmount_1, Me.colObjectName_1, Me.colAddress_1, Me.colUserID_1, Me.colUpdateTime_1})
        Me.dgMaster.EnableHeadersVisualStyles = False
        Me.dgMaster.Location = New System.Drawing.Point(4, 26)
        Me.dgMaster.MergeHeader = False
        Me.dgMaster.Name = "dgMaster"
        Me.dgMaster.OrderOfEnterKeys = ""
        Me.dgMaster.RowHeadersWidth = 31
        Me.dgMaster.Size = New System.Drawing.Size(984, 214)
        Me.dgMaster.TabIndex = 8
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colID.Visible = False
        '
        'colNumber_1
        '
        Me.colNumber_1.DataPropertyName = "NumberVoucher"
        Me.colNumber_1.HeaderText = "SỐ  CHỨNG TỪ"
        Me.colNumber_1.LinkColor = System.Drawing.Color.Blue
        Me.colNumber_1.Name = "colNumber_1"
        Me.colNumber_1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNumber_1.Width = 110
        '
        'colDate2_1
        '
        Me.colDate2_1.DataPropertyName = "Date2_details"
        Me.colDate2_1.HeaderText = "NGÀY VIẾT PHIẾU"
        Me.colDate2_1.Name = "colDate2_1"
        Me.colDate2_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDate2_1.Width = 80
        '
        'colDescription_1
        '
        Me.colDescription_1.DataPropertyName = "Voucher_Desc_1"
        Me.colDescription_1.HeaderText = "DIỄN GIẢI"
        Me.colDescription_1.Name = "colDescription_1"
        Me.colDescription_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescription_1.Width = 170
        '
        'colAmount_1
        '
        Me.colAmount_1.DataPropertyName = "Amount"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount_1.DefaultCellStyle = DataGridViewCellStyle1
        Me.colAmount_1.HeaderText = "SỐ TIỀN"
        Me.colAmount_1.Name = "colAmount_1"
        Me.colAmount_1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAmount_1.Width = 110
        '
        'colObjectName_1
        '
        Me.colObjectName_1.DataPropertyName = "ObjectName"
        Me.colObjectName_1.HeaderText = "KHÁCH HÀNG / NHÀ CU  CẤP"
        Me.colObjectName_1.Name = "colObjectName_1"
        Me.colObjectName_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colObjectName_1.Width = 150
        '
        'colAddress_1
        '
        Me.colAddress_1.DataPropertyName = "Address"
        Me.colAddress_1.HeaderText = "ĐỊA CHỈ"
        Me.colAddress_1.Name = "colAddress_1"
        Me.colAddress_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAddress_1.Width = 140
        '
        'colUserID_1
        '
        Me.colUserID_1.DataPropertyName = "Full_Name"
        Me.colUserID_1.HeaderText = "NGƯỜI SỬA"
        Me.colUserID_1.Name = "colUserID_1"
        Me.colUserID_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUserID_1.Width = 80
        '
        'colUpdateTime_1
        '
        Me.colUpdateTime_1.DataPropertyName = "HasEditTime"
        Me.colUpdateTime_1.HeaderText = "THỜI GIAN SỬA"
        Me.colUpdateTime_1.Name = "colUpdateTime_1"
        Me.colUpdateTime_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUpdateTime_1.Width = 80
        '
        'txtSearchAmount
        '
        Me.txtSearchAmount.Location = New System.Drawing.Point(805, 244)
        Me.txtSearchAmount.Name = "txtSearchAmount"
        Me.txtSearchAmount.Size = New System.Drawing.Size(45, 22)
        Me.txtSearchAmount.TabIndex = 3
        Me.txtSearchAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSearchAmount.Visible = False
        '
        'txtSearchDate
        '
        Me.txtSearchDate.Location = New System.Drawing.Point(752, 244)
        Me.txtSearchDate.Name = "txtSearchDate"
        Me.txtSearchDate.Size = New System.Drawing.Size(52, 22)
        Me.txtSearchDate.TabIndex = 2
        Me.txtSearchDate.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(908, 431)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Bỏ qua"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(904, 243)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(84, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = ""
        Me.btnSearch.Text = "Tìm kiếm"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(697, 244)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(204, 22)
        Me.txtSearch.TabIndex = 1
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(495, 244)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(198, 22)
        Me.cboSearch.TabIndex = 0
        '
        'dgDetail
        '
        Me.dgDetail.AllowUserToAddRows = False
        Me.dgDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOtherTransID, Me.colNumber, Me.colDate2, Me.colDescription, Me.colAmount, Me.colObjectName, Me.colAddress, Me.colUserID, Me.colUpdateTime})
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(5, 281)
        Me.dgDetail.MergeHeader = False
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(984, 147)
        Me.dgDetail.TabIndex = 7
        '
        'colOtherTransID
        '
        Me.colOtherTransID.DataPropertyName = "ID"
        Me.colOtherTransID.HeaderText = "ID"
        Me.colOtherTransID.Name = "colOtherTransID"
        Me.colOtherTransID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colOtherTransID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOtherTransID.Visible = False
        '
        'colNumber
        '
        Me.colNumber.DataPropertyName = "NumberVoucher"
        Me.colNumber.HeaderText = "SỐ  CHỨNG TỪ"
        Me.colNumber.LinkColor = System.Drawing.Color.Blue
        Me.colNumber.Name = "colNumber"
        Me.colNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNumber.Width = 110
        '
        'colDate2
        '
        Me.colDate2.DataPropertyName = "Date2_details"
        Me.colDate2.HeaderText = "NGÀY VIẾT PHIẾU"
        Me.colDate2.Name = "colDate2"
        Me.colDate2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDate2.Width = 80
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "Voucher_Desc_1"
        Me.colDescription.HeaderText = "DIỄN GIẢI"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescription.Width = 170
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle2
        Me.colAmount.HeaderText = "SỐ TIỀN"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAmount.Width = 110
        '
        'colObjectName
        '
        Me.colObjectName.DataPropertyName = "ObjectName"
        Me.colObjectName.HeaderText = "KHÁCH HÀNG / NHÀ CU  CẤP"
        Me.colObjectName.Name = "colObjectName"
        Me.colObjectName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colObjectName.Width = 150
        '
        'colAddress
        '
        Me.colAddress.DataPropertyName = "Address"
        Me.colAddress.HeaderText = "ĐỊA CHỈ"
        Me.colAddress.Name = "colAddress"
        Me.colAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAddress.Width = 140
        '
        'colUserID
        '
        Me.colUserID.DataPropertyName = "Full_Name"
        Me.colUserID.HeaderText = "NGƯỜI SỬA"
        Me.colUserID.Name = "colUserID"
        Me.colUserID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUserID.Width = 80
        '
        'colUpdateTime
        '
        Me.colUpdateTime.DataPropertyName = "HasEditTime"
        Me.colUpdateTime.HeaderText = "THỜI GIAN SỬA"
        Me.colUpdateTime.Name = "colUpdateTime"
        Me.colUpdateTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUpdateTime.Width = 80
        '
        'frmHistoryVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1006, 505)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmHistoryVoucher"
        Me.Text = "frmHistoryVoucher"
        Me.panTop.ResumeLayout(False)
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        CType(Me.dgMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblHistoryVoucher As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents txtSearchAmount As UserCtr.NumBerTextBox
    Friend WithEvents txtSearchDate As UserCtr.DateTextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents dgMaster As UserCtr.DataGridView
    Friend WithEvents lblListCurrentVoucherHasModify As System.Windows.Forms.Label
    Friend WithEvents lblVoucherType As System.Windows.Forms.Label
    Friend WithEvents cboVoucherType As System.Windows.Forms.ComboBox
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblModifyDetailOfVoucher As System.Windows.Forms.Label
    Friend WithEvents lblNumberVoucher_value As System.Windows.Forms.Label
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumber_1 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colDate2_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObjectName_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUserID_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUpdateTime_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOtherTransID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumber As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colDate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObjectName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUpdateTime As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
