<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceivableDetailBook_View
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblToDate_value = New System.Windows.Forms.Label
        Me.lblFromDate_value = New System.Windows.Forms.Label
        Me.lblDetailData = New System.Windows.Forms.Label
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.btnPrint = New System.Windows.Forms.Button
        Me.lblRemain_value = New System.Windows.Forms.Label
        Me.btnReload = New System.Windows.Forms.Button
        Me.lblCloseCredit_value = New System.Windows.Forms.Label
        Me.lblCloseDebit_value = New System.Windows.Forms.Label
        Me.lblCloseBalance = New System.Windows.Forms.Label
        Me.lblArisingCredit_value = New System.Windows.Forms.Label
        Me.lblArisingDebit_value = New System.Windows.Forms.Label
        Me.lblArising = New System.Windows.Forms.Label
        Me.lblOpenCredit_value = New System.Windows.Forms.Label
        Me.lblOpenDebit_value = New System.Windows.Forms.Label
        Me.txtSearchAmount = New UserCtr.NumBerTextBox
        Me.lblOpenBalance = New System.Windows.Forms.Label
        Me.txtSearchDate = New UserCtr.DateTextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.cboObject = New System.Windows.Forms.ComboBox
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.lblObject = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.dgResult = New UserCtr.DataGridView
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
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNumber = New System.Windows.Forms.DataGridViewLinkColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDebit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCredit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRemain = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.panTop.SuspendLayout()
        Me.panDetail.SuspendLayout()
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
        Me.Label4.Size = New System.Drawing.Size(6, 499)
        Me.Label4.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 499)
        Me.Label3.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 505)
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
        Me.panTop.Controls.Add(Me.lblToDate_value)
        Me.panTop.Controls.Add(Me.lblFromDate_value)
        Me.panTop.Controls.Add(Me.lblDetailData)
        Me.panTop.Controls.Add(Me.lblToDate)
        Me.panTop.Controls.Add(Me.lblFromDate)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(996, 52)
        Me.panTop.TabIndex = 16
        '
        'lblToDate_value
        '
        Me.lblToDate_value.AutoSize = True
        Me.lblToDate_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblToDate_value.Location = New System.Drawing.Point(552, 34)
        Me.lblToDate_value.Name = "lblToDate_value"
        Me.lblToDate_value.Size = New System.Drawing.Size(11, 14)
        Me.lblToDate_value.TabIndex = 24
        Me.lblToDate_value.Text = "-"
        '
        'lblFromDate_value
        '
        Me.lblFromDate_value.AutoSize = True
        Me.lblFromDate_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblFromDate_value.Location = New System.Drawing.Point(405, 34)
        Me.lblFromDate_value.Name = "lblFromDate_value"
        Me.lblFromDate_value.Size = New System.Drawing.Size(11, 14)
        Me.lblFromDate_value.TabIndex = 23
        Me.lblFromDate_value.Text = "-"
        '
        'lblDetailData
        '
        Me.lblDetailData.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblDetailData.Location = New System.Drawing.Point(2, 5)
        Me.lblDetailData.Name = "lblDetailData"
        Me.lblDetailData.Size = New System.Drawing.Size(993, 27)
        Me.lblDetailData.TabIndex = 0
        Me.lblDetailData.Text = "Số dư chi tiết"
        Me.lblDetailData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(493, 34)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 9
        Me.lblToDate.Text = "Đến ngày"
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(353, 34)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(53, 14)
        Me.lblFromDate.TabIndex = 8
        Me.lblFromDate.Text = "Từ ngày"
        '
        'panDetail
        '
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.lblRemain_value)
        Me.panDetail.Controls.Add(Me.btnReload)
        Me.panDetail.Controls.Add(Me.lblCloseCredit_value)
        Me.panDetail.Controls.Add(Me.lblCloseDebit_value)
        Me.panDetail.Controls.Add(Me.lblCloseBalance)
        Me.panDetail.Controls.Add(Me.lblArisingCredit_value)
        Me.panDetail.Controls.Add(Me.lblArisingDebit_value)
        Me.panDetail.Controls.Add(Me.lblArising)
        Me.panDetail.Controls.Add(Me.lblOpenCredit_value)
        Me.panDetail.Controls.Add(Me.lblOpenDebit_value)
        Me.panDetail.Controls.Add(Me.txtSearchAmount)
        Me.panDetail.Controls.Add(Me.lblOpenBalance)
        Me.panDetail.Controls.Add(Me.txtSearchDate)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.txtSearch)
        Me.panDetail.Controls.Add(Me.cboObject)
        Me.panDetail.Controls.Add(Me.cboSearch)
        Me.panDetail.Controls.Add(Me.lblObject)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.dgResult)
        Me.panDetail.Location = New System.Drawing.Point(6, 64)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(992, 440)
        Me.panDetail.TabIndex = 17
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(806, 412)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 21
        Me.btnPrint.Tag = "Print"
        Me.btnPrint.Text = "In"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'lblRemain_value
        '
        Me.lblRemain_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemain_value.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemain_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblRemain_value.Location = New System.Drawing.Point(843, 389)
        Me.lblRemain_value.Name = "lblRemain_value"
        Me.lblRemain_value.Size = New System.Drawing.Size(120, 20)
        Me.lblRemain_value.TabIndex = 33
        Me.lblRemain_value.Text = "#,##0"
        Me.lblRemain_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnReload
        '
        Me.btnReload.Location = New System.Drawing.Point(715, 412)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(91, 24)
        Me.btnReload.TabIndex = 32
        Me.btnReload.Tag = ""
        Me.btnReload.Text = "Tải lại"
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'lblCloseCredit_value
        '
        Me.lblCloseCredit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCloseCredit_value.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseCredit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblCloseCredit_value.Location = New System.Drawing.Point(724, 408)
        Me.lblCloseCredit_value.Name = "lblCloseCredit_value"
        Me.lblCloseCredit_value.Size = New System.Drawing.Size(120, 20)
        Me.lblCloseCredit_value.TabIndex = 29
        Me.lblCloseCredit_value.Text = "#,##0"
        Me.lblCloseCredit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCloseCredit_value.Visible = False
        '
        'lblCloseDebit_value
        '
        Me.lblCloseDebit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCloseDebit_value.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseDebit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblCloseDebit_value.Location = New System.Drawing.Point(606, 408)
        Me.lblCloseDebit_value.Name = "lblCloseDebit_value"
        Me.lblCloseDebit_value.Size = New System.Drawing.Size(119, 20)
        Me.lblCloseDebit_value.TabIndex = 30
        Me.lblCloseDebit_value.Text = "#,##0"
        Me.lblCloseDebit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCloseDebit_value.Visible = False
        '
        'lblCloseBalance
        '
        Me.lblCloseBalance.AutoSize = True
        Me.lblCloseBalance.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseBalance.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblCloseBalance.Location = New System.Drawing.Point(501, 413)
        Me.lblCloseBalance.Name = "lblCloseBalance"
        Me.lblCloseBalance.Size = New System.Drawing.Size(93, 13)
        Me.lblCloseBalance.TabIndex = 28
        Me.lblCloseBalance.Text = "Số dư cuối kỳ:"
        Me.lblCloseBalance.Visible = False
        '
        'lblArisingCredit_value
        '
        Me.lblArisingCredit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArisingCredit_value.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArisingCredit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblArisingCredit_value.Location = New System.Drawing.Point(724, 389)
        Me.lblArisingCredit_value.Name = "lblArisingCredit_value"
        Me.lblArisingCredit_value.Size = New System.Drawing.Size(120, 20)
        Me.lblArisingCredit_value.TabIndex = 26
        Me.lblArisingCredit_value.Text = "#,##0"
        Me.lblArisingCredit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblArisingDebit_value
        '
        Me.lblArisingDebit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArisingDebit_value.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArisingDebit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblArisingDebit_value.Location = New System.Drawing.Point(606, 389)
        Me.lblArisingDebit_value.Name = "lblArisingDebit_value"
        Me.lblArisingDebit_value.Size = New System.Drawing.Size(119, 20)
        Me.lblArisingDebit_value.TabIndex = 27
        Me.lblArisingDebit_value.Text = "#,##0"
        Me.lblArisingDebit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblArising
        '
        Me.lblArising.AutoSize = True
        Me.lblArising.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArising.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblArising.Location = New System.Drawing.Point(524, 392)
        Me.lblArising.Name = "lblArising"
        Me.lblArising.Size = New System.Drawing.Size(73, 13)
        Me.lblArising.TabIndex = 25
        Me.lblArising.Text = "Phát sinh:"
        '
        'lblOpenCredit_value
        '
        Me.lblOpenCredit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOpenCredit_value.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenCredit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblOpenCredit_value.Location = New System.Drawing.Point(843, 6)
        Me.lblOpenCredit_value.Name = "lblOpenCredit_value"
        Me.lblOpenCredit_value.Size = New System.Drawing.Size(120, 20)
        Me.lblOpenCredit_value.TabIndex = 23
        Me.lblOpenCredit_value.Text = "#,##0"
        Me.lblOpenCredit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOpenCredit_value.Visible = False
        '
        'lblOpenDebit_value
        '
        Me.lblOpenDebit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOpenDebit_value.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenDebit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblOpenDebit_value.Location = New System.Drawing.Point(723, 6)
        Me.lblOpenDebit_value.Name = "lblOpenDebit_value"
        Me.lblOpenDebit_value.Size = New System.Drawing.Size(121, 20)
        Me.lblOpenDebit_value.TabIndex = 24
        Me.lblOpenDebit_value.Text = "#,##0"
        Me.lblOpenDebit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOpenDebit_value.Visible = False
        '
        'txtSearchAmount
        '
        Me.txtSearchAmount.Location = New System.Drawing.Point(383, 417)
        Me.txtSearchAmount.Name = "txtSearchAmount"
        Me.txtSearchAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtSearchAmount.TabIndex = 19
        Me.txtSearchAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSearchAmount.Visible = False
        '
        'lblOpenBalance
        '
        Me.lblOpenBalance.AutoSize = True
        Me.lblOpenBalance.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenBalance.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblOpenBalance.Location = New System.Drawing.Point(621, 9)
        Me.lblOpenBalance.Name = "lblOpenBalance"
        Me.lblOpenBalance.Size = New System.Drawing.Size(91, 13)
        Me.lblOpenBalance.TabIndex = 22
        Me.lblOpenBalance.Text = "Số dư mở sổ:"
        Me.lblOpenBalance.Visible = False
        '
        'txtSearchDate
        '
        Me.txtSearchDate.Location = New System.Drawing.Point(279, 417)
        Me.txtSearchDate.Name = "txtSearchDate"
        Me.txtSearchDate.Size = New System.Drawing.Size(100, 22)
        Me.txtSearchDate.TabIndex = 18
        Me.txtSearchDate.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(283, 390)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 24)
        Me.btnSearch.TabIndex = 20
        Me.btnSearch.Tag = ""
        Me.btnSearch.Text = "Tìm kiếm"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(137, 391)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(142, 22)
        Me.txtSearch.TabIndex = 19
        '
        'cboObject
        '
        Me.cboObject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboObject.FormattingEnabled = True
        Me.cboObject.Location = New System.Drawing.Point(111, 4)
        Me.cboObject.Name = "cboObject"
        Me.cboObject.Size = New System.Drawing.Size(330, 22)
        Me.cboObject.TabIndex = 11
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(7, 391)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(125, 22)
        Me.cboSearch.TabIndex = 18
        '
        'lblObject
        '
        Me.lblObject.AutoSize = True
        Me.lblObject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObject.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblObject.Location = New System.Drawing.Point(19, 7)
        Me.lblObject.Name = "lblObject"
        Me.lblObject.Size = New System.Drawing.Size(79, 14)
        Me.lblObject.TabIndex = 10
        Me.lblObject.Text = "Nhà cung cấp"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(881, 412)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'dgResult
        '
        Me.dgResult.AllowUserToAddRows = False
        Me.dgResult.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgResult.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgResult.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgResult.ColumnHeadersHeight = 35
        Me.dgResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colNumber, Me.colDate, Me.colDescription, Me.colUnit, Me.colQuantity, Me.colUnitPrice, Me.colDebit, Me.colCredit, Me.colRemain})
        Me.dgResult.EnableHeadersVisualStyles = False
        Me.dgResult.Location = New System.Drawing.Point(6, 29)
        Me.dgResult.MergeHeader = False
        Me.dgResult.Name = "dgResult"
        Me.dgResult.RowHeadersWidth = 31
        Me.dgResult.Size = New System.Drawing.Size(984, 356)
        Me.dgResult.TabIndex = 7
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(175, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Add.Text = "Thêm mới"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "Hiệu chỉnh"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "Xóa"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "Copy"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "Xem trước"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "Đến trang cuối"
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
        Me.mnuShortKey_App.Text = "Phê chuẩn"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Print.Text = "In"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Save.Text = "Lưu"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Cancel.Text = "Bỏ qua"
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
        Me.mnuShortKey_OK.Text = "Đồng ý"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = "Thêm dòng chi tiết"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Xóa dòng chi tiết"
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
        'colNumber
        '
        Me.colNumber.DataPropertyName = "IDCode"
        Me.colNumber.HeaderText = "Số"
        Me.colNumber.LinkColor = System.Drawing.Color.Blue
        Me.colNumber.Name = "colNumber"
        Me.colNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNumber.Width = 110
        '
        'colDate
        '
        Me.colDate.DataPropertyName = "AccDate"
        Me.colDate.HeaderText = "Ngày"
        Me.colDate.Name = "colDate"
        Me.colDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDate.Width = 90
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.HeaderText = "Diễn giải"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescription.Width = 150
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitName"
        Me.colUnit.HeaderText = "ĐVT"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Width = 55
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle3
        Me.colQuantity.HeaderText = "Số lượng"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colQuantity.Width = 85
        '
        'colUnitPrice
        '
        Me.colUnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPrice.DefaultCellStyle = DataGridViewCellStyle4
        Me.colUnitPrice.HeaderText = "Đơn giá"
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.Width = 80
        '
        'colDebit
        '
        Me.colDebit.DataPropertyName = "Debit"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDebit.DefaultCellStyle = DataGridViewCellStyle5
        Me.colDebit.HeaderText = "Nợ"
        Me.colDebit.Name = "colDebit"
        Me.colDebit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDebit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDebit.Width = 115
        '
        'colCredit
        '
        Me.colCredit.DataPropertyName = "Credit"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCredit.DefaultCellStyle = DataGridViewCellStyle6
        Me.colCredit.HeaderText = "Có"
        Me.colCredit.Name = "colCredit"
        Me.colCredit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCredit.Width = 115
        '
        'colRemain
        '
        Me.colRemain.DataPropertyName = "Remain"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colRemain.DefaultCellStyle = DataGridViewCellStyle7
        Me.colRemain.HeaderText = "Còn lại"
        Me.colRemain.Name = "colRemain"
        Me.colRemain.Width = 115
        '
        'frmReceivableDetailBook_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 511)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "ReceivableDetailBook_View"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReceivableDetailBook_View"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblDetailData As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents dgResult As UserCtr.DataGridView
    Friend WithEvents btnExit As System.Windows.Forms.Button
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
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblObject As System.Windows.Forms.Label
    Friend WithEvents cboObject As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtSearchAmount As UserCtr.NumBerTextBox
    Friend WithEvents txtSearchDate As UserCtr.DateTextBox
    Friend WithEvents lblToDate_value As System.Windows.Forms.Label
    Friend WithEvents lblFromDate_value As System.Windows.Forms.Label
    Friend WithEvents lblOpenCredit_value As System.Windows.Forms.Label
    Friend WithEvents lblOpenDebit_value As System.Windows.Forms.Label
    Friend WithEvents lblOpenBalance As System.Windows.Forms.Label
    Friend WithEvents lblArisingCredit_value As System.Windows.Forms.Label
    Friend WithEvents lblArisingDebit_value As System.Windows.Forms.Label
    Friend WithEvents lblArising As System.Windows.Forms.Label
    Friend WithEvents lblCloseCredit_value As System.Windows.Forms.Label
    Friend WithEvents lblCloseDebit_value As System.Windows.Forms.Label
    Friend WithEvents lblCloseBalance As System.Windows.Forms.Label
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents lblRemain_value As System.Windows.Forms.Label
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumber As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemain As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
