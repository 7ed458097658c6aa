<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalePriceByCategories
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblUpdateSalePrice = New System.Windows.Forms.Label()
        Me.dgDetail = New UserCtr.DataGridView()
        Me.colCategoryID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategoryName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEditValue1 = New UserCtr.NumberCol_Amount()
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEditValue2 = New UserCtr.NumberCol_Amount()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUpdateSalePrice
        '
        Me.lblUpdateSalePrice.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateSalePrice.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateSalePrice.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblUpdateSalePrice.Location = New System.Drawing.Point(12, 4)
        Me.lblUpdateSalePrice.Name = "lblUpdateSalePrice"
        Me.lblUpdateSalePrice.Size = New System.Drawing.Size(750, 28)
        Me.lblUpdateSalePrice.TabIndex = 1
        Me.lblUpdateSalePrice.Text = "lblTitle"
        Me.lblUpdateSalePrice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgDetail
        '
        Me.dgDetail.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCategoryID, Me.colCategoryName, Me.colUnit, Me.colEditValue1, Me.colUnit2, Me.colEditValue2})
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(16, 60)
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(746, 465)
        Me.dgDetail.TabIndex = 2
        '
        'colCategoryID
        '
        Me.colCategoryID.HeaderText = "Mã nhóm hàng"
        Me.colCategoryID.Name = "colCategoryID"
        Me.colCategoryID.Width = 120
        '
        'colCategoryName
        '
        Me.colCategoryName.HeaderText = "Tên nhóm hàng"
        Me.colCategoryName.Name = "colCategoryName"
        Me.colCategoryName.Width = 200
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitID"
        Me.colUnit.HeaderText = "DVT"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Width = 50
        '
        'colEditValue1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colEditValue1.DefaultCellStyle = DataGridViewCellStyle3
        Me.colEditValue1.Digital = 2
        Me.colEditValue1.HeaderText = "Giá bán"
        Me.colEditValue1.Name = "colEditValue1"
        Me.colEditValue1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEditValue1.Width = 130
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "UnitID2"
        Me.colUnit2.HeaderText = "DVT2"
        Me.colUnit2.Name = "colUnit2"
        Me.colUnit2.Width = 50
        '
        'colEditValue2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colEditValue2.DefaultCellStyle = DataGridViewCellStyle4
        Me.colEditValue2.Digital = 2
        Me.colEditValue2.HeaderText = "Giá bán2"
        Me.colEditValue2.Name = "colEditValue2"
        Me.colEditValue2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEditValue2.Width = 130
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(390, 537)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(106, 24)
        Me.btnExit.TabIndex = 25
        Me.btnExit.Text = "Kết thúc"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Location = New System.Drawing.Point(287, 537)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(102, 24)
        Me.btnEdit.TabIndex = 25
        Me.btnEdit.Tag = "Cập nhật"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Sienna
        Me.Label1.Location = New System.Drawing.Point(12, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(750, 28)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Sửa giá bán áp dụng chung theo nhóm hàng, nữa"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSalePriceByCategories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(774, 569)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.dgDetail)
        Me.Controls.Add(Me.lblUpdateSalePrice)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSalePriceByCategories"
        Me.Text = "frmSalePriceByCategories"
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblUpdateSalePrice As System.Windows.Forms.Label
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents colCategoryID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategoryName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEditValue1 As UserCtr.NumberCol_Amount
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEditValue2 As UserCtr.NumberCol_Amount
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
