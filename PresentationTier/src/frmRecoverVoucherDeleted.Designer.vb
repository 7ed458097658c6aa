<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecoverVoucherDeleted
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblRecoverVoucherDeleted = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.btnRecoverVoucher = New System.Windows.Forms.Button
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.cboVoucherType = New System.Windows.Forms.ComboBox
        Me.lblVoucherType = New System.Windows.Forms.Label
        Me.lblListVoucherDeleted = New System.Windows.Forms.Label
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
        Me.panTop.SuspendLayout()
        Me.panDetail.SuspendLayout()
        CType(Me.dgMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1000, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 493)
        Me.Label4.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 493)
        Me.Label3.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 499)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1006, 6)
        Me.Label2.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1006, 6)
        Me.Label1.TabIndex = 24
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.Controls.Add(Me.lblRecoverVoucherDeleted)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(994, 34)
        Me.panTop.TabIndex = 28
        '
        'lblRecoverVoucherDeleted
        '
        Me.lblRecoverVoucherDeleted.BackColor = System.Drawing.Color.Transparent
        Me.lblRecoverVoucherDeleted.Font = New System.Drawing.Font("Verdana", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecoverVoucherDeleted.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblRecoverVoucherDeleted.Location = New System.Drawing.Point(2, 3)
        Me.lblRecoverVoucherDeleted.Name = "lblRecoverVoucherDeleted"
        Me.lblRecoverVoucherDeleted.Size = New System.Drawing.Size(990, 37)
        Me.lblRecoverVoucherDeleted.TabIndex = 0
        Me.lblRecoverVoucherDeleted.Text = "RECOVER VOUCHER DELETED"
        Me.lblRecoverVoucherDeleted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.Controls.Add(Me.btnRecoverVoucher)
        Me.panDetail.Controls.Add(Me.cboYear)
        Me.panDetail.Controls.Add(Me.cboMonth)
        Me.panDetail.Controls.Add(Me.lblMonth)
        Me.panDetail.Controls.Add(Me.cboVoucherType)
        Me.panDetail.Controls.Add(Me.lblVoucherType)
        Me.panDetail.Controls.Add(Me.lblListVoucherDeleted)
        Me.panDetail.Controls.Add(Me.dgMaster)
        Me.panDetail.Controls.Add(Me.txtSearchAmount)
        Me.panDetail.Controls.Add(Me.txtSearchDate)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.txtSearch)
        Me.panDetail.Controls.Add(Me.cboSearch)
        Me.panDetail.Location = New System.Drawing.Point(7, 42)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(992, 457)
        Me.panDetail.TabIndex = 29
        '
        'btnRecoverVoucher
        '
        Me.btnRecoverVoucher.Location = New System.Drawing.Point(3, 429)
        Me.btnRecoverVoucher.Name = "btnRecoverVoucher"
        Me.btnRecoverVoucher.Size = New System.Drawing.Size(133, 24)
        Me.btnRecoverVoucher.TabIndex = 15
        Me.btnRecoverVoucher.Tag = "Delete"
        Me.btnRecoverVoucher.Text = "Phục hồi chứng từ"
        Me.btnRecoverVoucher.UseVisualStyleBackColor = True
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
        Me.lblMonth.Text = "Tháng :"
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
        Me.lblVoucherType.Text = "Hình thức chứng từ"
        Me.lblVoucherType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblListVoucherDeleted
        '
        Me.lblListVoucherDeleted.AutoSize = True
        Me.lblListVoucherDeleted.BackColor = System.Drawing.Color.Transparent
        Me.lblListVoucherDeleted.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListVoucherDeleted.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblListVoucherDeleted.Location = New System.Drawing.Point(2, 8)
        Me.lblListVoucherDeleted.Name = "lblListVoucherDeleted"
        Me.lblListVoucherDeleted.Size = New System.Drawing.Size(172, 14)
        Me.lblListVoucherDeleted.TabIndex = 9
        Me.lblListVoucherDeleted.Text = "Danh sách chứng từ đã xóa"
        '
        'dgMaster
        '
        Me.dgMaster.AllowUserToAddRows = False
        Me.dgMaster.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgMaster.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgMaster.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgMaster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgMaster.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colNumber_1, Me.colDate2_1, Me.colDescription_1, Me.colAmount_1, Me.colObjectName_1, Me.colAddress_1, Me.colUserID_1, Me.colUpdateTime_1})
        Me.dgMaster.EnableHeadersVisualStyles = False
        Me.dgMaster.Location = New System.Drawing.Point(4, 26)
        Me.dgMaster.MergeHeader = False
        Me.dgMaster.Name = "dgMaster"
        Me.dgMaster.OrderOfEnterKeys = ""
        Me.dgMaster.RowHeadersWidth = 31
        Me.dgMaster.Size = New System.Drawing.Size(984, 399)
        Me.dgMaster.TabIndex = 8
        '
        'colID
        '
        Me.colID.DataPropertyName = "_trans_type_id"
        Me.colID.HeaderText = "Column_0"
        Me.colID.Name = "colID"
        Me.colID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colID.Visible = False
        '
        'colNumber_1
        '
        Me.colNumber_1.DataPropertyName = "reference_document_number"
        Me.colNumber_1.HeaderText = "Số chứng từ"
        Me.colNumber_1.LinkColor = System.Drawing.Color.Blue
        Me.colNumber_1.Name = "colNumber_1"
        Me.colNumber_1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNumber_1.Width = 110
        '
        'colDate2_1
        '
        Me.colDate2_1.DataPropertyName = "reference_document_doc_date"
        Me.colDate2_1.HeaderText = "Ngày chứng từ"
        Me.colDate2_1.Name = "colDate2_1"
        Me.colDate2_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDate2_1.Width = 80
        '
        'colDescription_1
        '
        Me.colDescription_1.DataPropertyName = "VoucherName"
        Me.colDescription_1.HeaderText = "Nội dung"
        Me.colDescription_1.Name = "colDescription_1"
        Me.colDescription_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescription_1.Width = 170
        '
        'colAmount_1
        '
        Me.colAmount_1.DataPropertyName = "Amount"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount_1.DefaultCellStyle = DataGridViewCellStyle2
        Me.colAmount_1.HeaderText = "Thành tiền"
        Me.colAmount_1.Name = "colAmount_1"
        Me.colAmount_1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAmount_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAmount_1.Width = 110
        '
        'colObjectName_1
        '
        Me.colObjectName_1.DataPropertyName = "ObjectName"
        Me.colObjectName_1.HeaderText = "Đối tượng nhận"
        Me.colObjectName_1.Name = "colObjectName_1"
        Me.colObjectName_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colObjectName_1.Width = 150
        '
        'colAddress_1
        '
        Me.colAddress_1.DataPropertyName = "address"
        Me.colAddress_1.HeaderText = "Địa chỉ"
        Me.colAddress_1.Name = "colAddress_1"
        Me.colAddress_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAddress_1.Width = 140
        '
        'colUserID_1
        '
        Me.colUserID_1.DataPropertyName = "revision_user_id_create"
        Me.colUserID_1.HeaderText = "Người tạo"
        Me.colUserID_1.Name = "colUserID_1"
        Me.colUserID_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUserID_1.Width = 80
        '
        'colUpdateTime_1
        '
        Me.colUpdateTime_1.DataPropertyName = "revision_update_time"
        Me.colUpdateTime_1.HeaderText = "Ngày tạo"
        Me.colUpdateTime_1.Name = "colUpdateTime_1"
        Me.colUpdateTime_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUpdateTime_1.Width = 80
        '
        'txtSearchAmount
        '
        Me.txtSearchAmount.Location = New System.Drawing.Point(724, 430)
        Me.txtSearchAmount.Name = "txtSearchAmount"
        Me.txtSearchAmount.Size = New System.Drawing.Size(45, 22)
        Me.txtSearchAmount.TabIndex = 3
        Me.txtSearchAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSearchAmount.Visible = False
        '
        'txtSearchDate
        '
        Me.txtSearchDate.Location = New System.Drawing.Point(671, 430)
        Me.txtSearchDate.Name = "txtSearchDate"
        Me.txtSearchDate.Size = New System.Drawing.Size(52, 22)
        Me.txtSearchDate.TabIndex = 2
        Me.txtSearchDate.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(907, 429)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(823, 429)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(84, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Tag = ""
        Me.btnSearch.Text = "Tìm kiếm"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(616, 430)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(204, 22)
        Me.txtSearch.TabIndex = 1
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(414, 430)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(198, 22)
        Me.cboSearch.TabIndex = 0
        '
        'frmRecoverVoucherDeleted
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
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmRecoverVoucherDeleted"
        Me.Text = "frmRecoverVoucherDeleted"
        Me.panTop.ResumeLayout(False)
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        CType(Me.dgMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents lblRecoverVoucherDeleted As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents cboVoucherType As System.Windows.Forms.ComboBox
    Friend WithEvents lblVoucherType As System.Windows.Forms.Label
    Friend WithEvents lblListVoucherDeleted As System.Windows.Forms.Label
    Friend WithEvents dgMaster As UserCtr.DataGridView
    Friend WithEvents txtSearchAmount As UserCtr.NumBerTextBox
    Friend WithEvents txtSearchDate As UserCtr.DateTextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents btnRecoverVoucher As System.Windows.Forms.Button
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumber_1 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colDate2_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObjectName_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUserID_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUpdateTime_1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
