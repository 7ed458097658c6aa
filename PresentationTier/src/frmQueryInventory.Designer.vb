<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryInventory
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
        Me.lblQueryInventory = New System.Windows.Forms.Label
        Me.dgDetail = New UserCtr.DataGridView
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCategoryName = New UserCtr.NumberCol_Amount
        Me.colUnit = New UserCtr.NumberCol_Amount
        Me.colQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colWeight = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSalePrice1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSalePrice2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.datToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.cboStore = New System.Windows.Forms.ComboBox
        Me.btnView = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.txtProductID = New UserCtr.ListTextBox
        Me.btnPrint = New System.Windows.Forms.Button
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblQueryInventory
        '
        Me.lblQueryInventory.BackColor = System.Drawing.Color.Transparent
        Me.lblQueryInventory.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQueryInventory.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblQueryInventory.Location = New System.Drawing.Point(4, 4)
        Me.lblQueryInventory.Name = "lblQueryInventory"
        Me.lblQueryInventory.Size = New System.Drawing.Size(1001, 28)
        Me.lblQueryInventory.TabIndex = 2
        Me.lblQueryInventory.Text = "Xem chi tiết hàng tồn kho"
        Me.lblQueryInventory.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgDetail
        '
        Me.dgDetail.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colProductName, Me.colCategoryName, Me.colUnit, Me.colQuantity, Me.colUnit2, Me.colQuantity2, Me.colWeight, Me.colSalePrice1, Me.colSalePrice2})
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(4, 63)
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(999, 435)
        Me.dgDetail.TabIndex = 3
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        Me.colProductID.HeaderText = "Mã hàng"
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Width = 110
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "ProductName2"
        Me.colProductName.HeaderText = "Tên hàng"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Width = 200
        '
        'colCategoryName
        '
        Me.colCategoryName.DataPropertyName = "Quantity"
        Me.colCategoryName.Digital = 2
        Me.colCategoryName.HeaderText = "Số lượng"
        Me.colCategoryName.Name = "colCategoryName"
        Me.colCategoryName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUnit.DefaultCellStyle = DataGridViewCellStyle3
        Me.colUnit.Digital = 2
        Me.colUnit.HeaderText = "ĐVT"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit.Width = 50
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "QuantityConvert"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle4
        Me.colQuantity.HeaderText = "Quy đổi"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Width = 80
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "UnitID2"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUnit2.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUnit2.HeaderText = "ĐVT"
        Me.colUnit2.Name = "colUnit2"
        Me.colUnit2.Width = 50
        '
        'colQuantity2
        '
        Me.colQuantity2.DataPropertyName = "Quantity2"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2.DefaultCellStyle = DataGridViewCellStyle6
        Me.colQuantity2.HeaderText = "Quy đổi"
        Me.colQuantity2.Name = "colQuantity2"
        Me.colQuantity2.Width = 80
        '
        'colWeight
        '
        Me.colWeight.DataPropertyName = "Weight"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colWeight.DefaultCellStyle = DataGridViewCellStyle7
        Me.colWeight.HeaderText = "KLượng(kg)"
        Me.colWeight.Name = "colWeight"
        Me.colWeight.Width = 70
        '
        'colSalePrice1
        '
        Me.colSalePrice1.DataPropertyName = "SalePriceVND"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colSalePrice1.DefaultCellStyle = DataGridViewCellStyle8
        Me.colSalePrice1.HeaderText = "Giá bán(VN)"
        Me.colSalePrice1.Name = "colSalePrice1"
        '
        'colSalePrice2
        '
        Me.colSalePrice2.DataPropertyName = "SalePriceAUD"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colSalePrice2.DefaultCellStyle = DataGridViewCellStyle9
        Me.colSalePrice2.HeaderText = "Giá bán(AUD)"
        Me.colSalePrice2.Name = "colSalePrice2"
        '
        'datToDate
        '
        Me.datToDate.CustomFormat = "MM/yyyy"
        Me.datToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datToDate.Location = New System.Drawing.Point(73, 37)
        Me.datToDate.Name = "datToDate"
        Me.datToDate.Size = New System.Drawing.Size(103, 22)
        Me.datToDate.TabIndex = 5
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.BackColor = System.Drawing.Color.Transparent
        Me.lblToDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.ForeColor = System.Drawing.Color.Black
        Me.lblToDate.Location = New System.Drawing.Point(9, 41)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 4
        Me.lblToDate.Text = "T.gian(một)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(198, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Nhóm sản phẩm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(457, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 14)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Đến kho hàng"
        '
        'cboCategory
        '
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(273, 37)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(160, 22)
        Me.cboCategory.TabIndex = 8
        '
        'cboStore
        '
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(603, 10)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(173, 22)
        Me.cboStore.TabIndex = 9
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(792, 35)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(70, 25)
        Me.btnView.TabIndex = 10
        Me.btnView.Text = "Xem"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(934, 35)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(70, 25)
        Me.btnExit.TabIndex = 26
        Me.btnExit.Text = "Thoát"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'txtProductID
        '
        Me.txtProductID.DisplayMember = "Name"
        Me.txtProductID.HeightOfList = 150
        Me.txtProductID.Location = New System.Drawing.Point(521, 37)
        Me.txtProductID.Name = "txtProductID"
        Me.txtProductID.Size = New System.Drawing.Size(255, 22)
        Me.txtProductID.TabIndex = 27
        Me.txtProductID.ValueMember = "ID"
        Me.txtProductID.WidthOfList = 200
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(863, 35)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(70, 25)
        Me.btnPrint.TabIndex = 28
        Me.btnPrint.Tag = "InAnZ"
        Me.btnPrint.Text = "In"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'frmQueryInventory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 503)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.txtProductID)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.cboStore)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.datToDate)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.lblQueryInventory)
        Me.Controls.Add(Me.dgDetail)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmQueryInventory"
        Me.Text = "frmQueryInventory"
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblQueryInventory As System.Windows.Forms.Label
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents datToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategoryName As UserCtr.NumberCol_Amount
    Friend WithEvents colUnit As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSalePrice1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSalePrice2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtProductID As UserCtr.ListTextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button

End Class
