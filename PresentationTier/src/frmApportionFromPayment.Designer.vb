<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApportionFromPayment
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblApportion = New System.Windows.Forms.Label
        Me.lblAmount_Value = New System.Windows.Forms.Label
        Me.lblApportionAmount = New System.Windows.Forms.Label
        Me.lblImportListSelected = New System.Windows.Forms.Label
        Me.lblApportionDetail = New System.Windows.Forms.Label
        Me.grpNormApportion = New System.Windows.Forms.GroupBox
        Me.radByQuantity = New System.Windows.Forms.RadioButton
        Me.radByValue = New System.Windows.Forms.RadioButton
        Me.btnAutoApportion = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.lblSum = New System.Windows.Forms.Label
        Me.lblSumAmount_value = New System.Windows.Forms.Label
        Me.btnAddImport = New System.Windows.Forms.Button
        Me.btnDeleteImport = New System.Windows.Forms.Button
        Me.dgDetail = New UserCtr.DataGridView
        Me.colID_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colInNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colApportionValue = New UserCtr.NumberCol
        Me.colProgress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgMaster = New UserCtr.DataGridView
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDateVoucher = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colObjectName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNormApportion.SuspendLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(976, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 544)
        Me.Label4.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 544)
        Me.Label3.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 550)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(982, 6)
        Me.Label2.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(982, 6)
        Me.Label1.TabIndex = 20
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblApportion)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(970, 40)
        Me.panTop.TabIndex = 24
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(970, 1)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblApportion
        '
        Me.lblApportion.BackColor = System.Drawing.Color.Transparent
        Me.lblApportion.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApportion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblApportion.Location = New System.Drawing.Point(3, 7)
        Me.lblApportion.Name = "lblApportion"
        Me.lblApportion.Size = New System.Drawing.Size(964, 25)
        Me.lblApportion.TabIndex = 0
        Me.lblApportion.Text = "PHÂN BỔ CHI PHÍ"
        Me.lblApportion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAmount_Value
        '
        Me.lblAmount_Value.AutoSize = True
        Me.lblAmount_Value.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount_Value.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblAmount_Value.Location = New System.Drawing.Point(525, 53)
        Me.lblAmount_Value.Name = "lblAmount_Value"
        Me.lblAmount_Value.Size = New System.Drawing.Size(15, 14)
        Me.lblAmount_Value.TabIndex = 26
        Me.lblAmount_Value.Text = "0"
        '
        'lblApportionAmount
        '
        Me.lblApportionAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblApportionAmount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApportionAmount.Location = New System.Drawing.Point(370, 53)
        Me.lblApportionAmount.Name = "lblApportionAmount"
        Me.lblApportionAmount.Size = New System.Drawing.Size(150, 14)
        Me.lblApportionAmount.TabIndex = 25
        Me.lblApportionAmount.Text = "Số tiền chi phí cần PB: "
        Me.lblApportionAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblImportListSelected
        '
        Me.lblImportListSelected.AutoSize = True
        Me.lblImportListSelected.BackColor = System.Drawing.Color.Transparent
        Me.lblImportListSelected.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportListSelected.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblImportListSelected.Location = New System.Drawing.Point(13, 68)
        Me.lblImportListSelected.Name = "lblImportListSelected"
        Me.lblImportListSelected.Size = New System.Drawing.Size(212, 14)
        Me.lblImportListSelected.TabIndex = 27
        Me.lblImportListSelected.Text = "Danh sách chứng từ đã được bạn chọn"
        '
        'lblApportionDetail
        '
        Me.lblApportionDetail.AutoSize = True
        Me.lblApportionDetail.BackColor = System.Drawing.Color.Transparent
        Me.lblApportionDetail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApportionDetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblApportionDetail.Location = New System.Drawing.Point(13, 253)
        Me.lblApportionDetail.Name = "lblApportionDetail"
        Me.lblApportionDetail.Size = New System.Drawing.Size(107, 14)
        Me.lblApportionDetail.TabIndex = 29
        Me.lblApportionDetail.Text = "Chi tiết phân bổ: "
        '
        'grpNormApportion
        '
        Me.grpNormApportion.BackColor = System.Drawing.Color.Transparent
        Me.grpNormApportion.Controls.Add(Me.radByQuantity)
        Me.grpNormApportion.Controls.Add(Me.radByValue)
        Me.grpNormApportion.Location = New System.Drawing.Point(13, 492)
        Me.grpNormApportion.Name = "grpNormApportion"
        Me.grpNormApportion.Size = New System.Drawing.Size(243, 51)
        Me.grpNormApportion.TabIndex = 34
        Me.grpNormApportion.TabStop = False
        Me.grpNormApportion.Text = "Kiểu phân bổ"
        '
        'radByQuantity
        '
        Me.radByQuantity.AutoSize = True
        Me.radByQuantity.Location = New System.Drawing.Point(131, 24)
        Me.radByQuantity.Name = "radByQuantity"
        Me.radByQuantity.Size = New System.Drawing.Size(104, 18)
        Me.radByQuantity.TabIndex = 24
        Me.radByQuantity.TabStop = True
        Me.radByQuantity.Text = "Theo số lượng"
        Me.radByQuantity.UseVisualStyleBackColor = True
        '
        'radByValue
        '
        Me.radByValue.AutoSize = True
        Me.radByValue.Location = New System.Drawing.Point(8, 24)
        Me.radByValue.Name = "radByValue"
        Me.radByValue.Size = New System.Drawing.Size(88, 18)
        Me.radByValue.TabIndex = 23
        Me.radByValue.TabStop = True
        Me.radByValue.Text = "Theo giá trị"
        Me.radByValue.UseVisualStyleBackColor = True
        '
        'btnAutoApportion
        '
        Me.btnAutoApportion.Location = New System.Drawing.Point(355, 520)
        Me.btnAutoApportion.Name = "btnAutoApportion"
        Me.btnAutoApportion.Size = New System.Drawing.Size(124, 24)
        Me.btnAutoApportion.TabIndex = 32
        Me.btnAutoApportion.Text = "Tự động phân bổ"
        Me.btnAutoApportion.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(552, 520)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 33
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(478, 520)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 31
        Me.btnEdit.Tag = "Lưu"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'lblSum
        '
        Me.lblSum.AutoSize = True
        Me.lblSum.BackColor = System.Drawing.Color.Transparent
        Me.lblSum.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblSum.Location = New System.Drawing.Point(614, 486)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(73, 13)
        Me.lblSum.TabIndex = 35
        Me.lblSum.Text = "Tổng số tiền"
        '
        'lblSumAmount_value
        '
        Me.lblSumAmount_value.BackColor = System.Drawing.Color.Transparent
        Me.lblSumAmount_value.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSumAmount_value.Location = New System.Drawing.Point(693, 486)
        Me.lblSumAmount_value.Name = "lblSumAmount_value"
        Me.lblSumAmount_value.Size = New System.Drawing.Size(126, 13)
        Me.lblSumAmount_value.TabIndex = 36
        Me.lblSumAmount_value.Text = "0"
        Me.lblSumAmount_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAddImport
        '
        Me.btnAddImport.Location = New System.Drawing.Point(777, 58)
        Me.btnAddImport.Name = "btnAddImport"
        Me.btnAddImport.Size = New System.Drawing.Size(97, 24)
        Me.btnAddImport.TabIndex = 37
        Me.btnAddImport.Text = "Thêm chứng từ"
        Me.btnAddImport.UseVisualStyleBackColor = True
        '
        'btnDeleteImport
        '
        Me.btnDeleteImport.Location = New System.Drawing.Point(873, 58)
        Me.btnDeleteImport.Name = "btnDeleteImport"
        Me.btnDeleteImport.Size = New System.Drawing.Size(97, 24)
        Me.btnDeleteImport.TabIndex = 37
        Me.btnDeleteImport.Text = "Bỏ chứng từ này"
        Me.btnDeleteImport.UseVisualStyleBackColor = True
        '
        'dgDetail
        '
        Me.dgDetail.AllowUserToAddRows = False
        Me.dgDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID_1, Me.colInNumber, Me.colProductName, Me.colQuantity, Me.colUnitPrice, Me.colAmount, Me.colApportionValue, Me.colProgress})
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(13, 270)
        Me.dgDetail.MergeHeader = False
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(957, 210)
        Me.dgDetail.TabIndex = 30
        '
        'colID_1
        '
        Me.colID_1.DataPropertyName = "ID"
        Me.colID_1.HeaderText = "ID"
        Me.colID_1.Name = "colID_1"
        Me.colID_1.Visible = False
        Me.colID_1.Width = 90
        '
        'colInNumber
        '
        Me.colInNumber.DataPropertyName = "Number"
        Me.colInNumber.HeaderText = "Số"
        Me.colInNumber.Name = "colInNumber"
        Me.colInNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colInNumber.Width = 120
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "ProductName"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colProductName.DefaultCellStyle = DataGridViewCellStyle3
        Me.colProductName.HeaderText = "Vật tư, hàng hóa"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 210
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle4
        Me.colQuantity.HeaderText = "Số lượng"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colUnitPrice
        '
        Me.colUnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPrice.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUnitPrice.HeaderText = "Đơn giá"
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle6
        Me.colAmount.HeaderText = "Thành tiền"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Width = 120
        '
        'colApportionValue
        '
        Me.colApportionValue.DataPropertyName = "ApportionValue"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colApportionValue.DefaultCellStyle = DataGridViewCellStyle7
        Me.colApportionValue.Digital = 0
        Me.colApportionValue.HeaderText = "Chi phí phân bổ"
        Me.colApportionValue.Name = "colApportionValue"
        Me.colApportionValue.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colApportionValue.Width = 120
        '
        'colProgress
        '
        Me.colProgress.DataPropertyName = "Progress"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colProgress.DefaultCellStyle = DataGridViewCellStyle8
        Me.colProgress.HeaderText = "Chi phí hiện tại"
        Me.colProgress.Name = "colProgress"
        Me.colProgress.Width = 120
        '
        'dgMaster
        '
        Me.dgMaster.AllowUserToAddRows = False
        Me.dgMaster.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.AliceBlue
        Me.dgMaster.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgMaster.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgMaster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgMaster.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colNumber, Me.colDateVoucher, Me.colObjectName, Me.colDescription})
        Me.dgMaster.EnableHeadersVisualStyles = False
        Me.dgMaster.Location = New System.Drawing.Point(13, 85)
        Me.dgMaster.MergeHeader = False
        Me.dgMaster.Name = "dgMaster"
        Me.dgMaster.OrderOfEnterKeys = ""
        Me.dgMaster.RowHeadersWidth = 31
        Me.dgMaster.Size = New System.Drawing.Size(957, 156)
        Me.dgMaster.TabIndex = 28
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'colNumber
        '
        Me.colNumber.DataPropertyName = "Number"
        Me.colNumber.HeaderText = "Số"
        Me.colNumber.Name = "colNumber"
        Me.colNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNumber.Width = 120
        '
        'colDateVoucher
        '
        Me.colDateVoucher.DataPropertyName = "DateVoucher"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colDateVoucher.DefaultCellStyle = DataGridViewCellStyle11
        Me.colDateVoucher.HeaderText = "Ngày chứng từ"
        Me.colDateVoucher.Name = "colDateVoucher"
        Me.colDateVoucher.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDateVoucher.Width = 110
        '
        'colObjectName
        '
        Me.colObjectName.DataPropertyName = "ObjectName"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colObjectName.DefaultCellStyle = DataGridViewCellStyle12
        Me.colObjectName.HeaderText = "Họ tên người giao dịch"
        Me.colObjectName.Name = "colObjectName"
        Me.colObjectName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colObjectName.Width = 300
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "ProductName"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colDescription.DefaultCellStyle = DataGridViewCellStyle13
        Me.colDescription.HeaderText = "Nội dung"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDescription.Width = 350
        '
        'frmApportionFromPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(982, 556)
        Me.Controls.Add(Me.btnDeleteImport)
        Me.Controls.Add(Me.btnAddImport)
        Me.Controls.Add(Me.lblSumAmount_value)
        Me.Controls.Add(Me.lblSum)
        Me.Controls.Add(Me.grpNormApportion)
        Me.Controls.Add(Me.btnAutoApportion)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.dgDetail)
        Me.Controls.Add(Me.lblApportionDetail)
        Me.Controls.Add(Me.dgMaster)
        Me.Controls.Add(Me.lblImportListSelected)
        Me.Controls.Add(Me.lblAmount_Value)
        Me.Controls.Add(Me.lblApportionAmount)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmApportionFromPayment"
        Me.Text = "Phân bổ chi phí từ chứng từ chi"
        Me.panTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNormApportion.ResumeLayout(False)
        Me.grpNormApportion.PerformLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblApportion As System.Windows.Forms.Label
    Friend WithEvents lblAmount_Value As System.Windows.Forms.Label
    Friend WithEvents lblApportionAmount As System.Windows.Forms.Label
    Friend WithEvents lblImportListSelected As System.Windows.Forms.Label
    Friend WithEvents dgMaster As UserCtr.DataGridView
    Friend WithEvents lblApportionDetail As System.Windows.Forms.Label
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents grpNormApportion As System.Windows.Forms.GroupBox
    Friend WithEvents radByQuantity As System.Windows.Forms.RadioButton
    Friend WithEvents radByValue As System.Windows.Forms.RadioButton
    Friend WithEvents btnAutoApportion As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents lblSum As System.Windows.Forms.Label
    Friend WithEvents lblSumAmount_value As System.Windows.Forms.Label
    Friend WithEvents btnAddImport As System.Windows.Forms.Button
    Friend WithEvents btnDeleteImport As System.Windows.Forms.Button
    Friend WithEvents colID_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApportionValue As UserCtr.NumberCol
    Friend WithEvents colProgress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateVoucher As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObjectName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
