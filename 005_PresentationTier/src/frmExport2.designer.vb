Partial Class frmExport2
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.txtTotalAmount = New UserCtr.NumBerTextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.txtGridNote = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GridEX1 = New UserCtr.DataGridView()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiF8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiF3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiF1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiF12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiF6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblNgoaiTe = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtTigia = New UserCtr.NumBerTextBox()
        Me.txtRoyalty = New UserCtr.NumBerTextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2090 = New System.Windows.Forms.Label()
        Me.IsGetPriceIn = New System.Windows.Forms.CheckBox()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.txtPriceTT = New UserCtr.ListTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.txtLongNote = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.dtePODate = New UserCtr.DateTextBox()
        Me.comboSupplier = New UserCtr.ListTextBox()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.txtPODate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem66 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem65 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem68 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem70 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem71 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem72 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem62 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem64 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem73 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.KYND = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NhomCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KyHieu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn87 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn88 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn89 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn90 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.BarcodeD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaNCC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TongTien = New UserCtr.NumberCol_Quantity()
        Me.Tax = New UserCtr.NumberCol_Price()
        Me.Amount = New UserCtr.NumberCol_Amount()
        Me.SoLuong = New UserCtr.NumberCol_Quantity()
        Me.Percentage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dongia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PricePercentage = New UserCtr.NumberCol_Quantity()
        Me.TieuThuc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gia = New UserCtr.NumberCol_Price()
        Me.TyGia = New UserCtr.NumberCol_Amount()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightBlue
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label23.Location = New System.Drawing.Point(1002, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(6, 513)
        Me.Label23.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LightBlue
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label25.Location = New System.Drawing.Point(0, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(6, 513)
        Me.Label25.TabIndex = 14
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.LightBlue
        Me.Label102.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label102.Location = New System.Drawing.Point(0, 519)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(1008, 6)
        Me.Label102.TabIndex = 13
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.LightBlue
        Me.Label104.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label104.Location = New System.Drawing.Point(0, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(1008, 6)
        Me.Label104.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label96)
        Me.Panel1.Controls.Add(Me.Label97)
        Me.Panel1.Controls.Add(Me.Button25)
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.txtTotalAmount)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label103)
        Me.Panel1.Controls.Add(Me.Label106)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.txtGridNote)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(6, 184)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(995, 332)
        Me.Panel1.TabIndex = 18
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label96.Location = New System.Drawing.Point(815, 220)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(91, 18)
        Me.Label96.TabIndex = 64
        Me.Label96.Text = ""
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label97
        '
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label97.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label97.Location = New System.Drawing.Point(909, 220)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(81, 18)
        Me.Label97.TabIndex = 63
        Me.Label97.Text = "0.00"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(6, 220)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(147, 24)
        Me.Button25.TabIndex = 60
        Me.Button25.Text = ""
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(762, 258)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(82, 24)
        Me.Button13.TabIndex = 11
        Me.Button13.Text = "Tạo chi phí"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmount.ForeColor = System.Drawing.Color.IndianRed
        Me.txtTotalAmount.Location = New System.Drawing.Point(638, 258)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Size = New System.Drawing.Size(122, 23)
        Me.txtTotalAmount.TabIndex = 12
        Me.txtTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label95.Location = New System.Drawing.Point(530, 262)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(81, 16)
        Me.Label95.TabIndex = 59
        Me.Label95.Text = "Tổng phân bổ"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Chocolate
        Me.Label1.Location = New System.Drawing.Point(638, 281)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "0.00"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Brown
        Me.Label2.Location = New System.Drawing.Point(530, 282)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 14)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Chênh lệch"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.Label3.Location = New System.Drawing.Point(638, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 16)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "0.00"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(530, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 14)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Tổng chi phí nhập"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(118, 7)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(498, 13)
        Me.Label103.TabIndex = 11
        Me.Label103.Text = "Nhập thông tin dạng text"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label106.Location = New System.Drawing.Point(530, 241)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(72, 14)
        Me.Label106.TabIndex = 58
        Me.Label106.Text = "Ghi chú chung"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(686, 303)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 24)
        Me.Button12.TabIndex = 9
        Me.Button12.Tag = "1"
        Me.Button12.Text = "Lưu"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'txtGridNote
        '
        Me.txtGridNote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGridNote.Location = New System.Drawing.Point(638, 237)
        Me.txtGridNote.Name = "txtGridNote"
        Me.txtGridNote.Size = New System.Drawing.Size(122, 23)
        Me.txtGridNote.TabIndex = 57
        Me.txtGridNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(685, 303)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 24)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Save"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(610, 303)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 24)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Mới"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(761, 303)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(82, 24)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "Đóng"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(385, 303)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 24)
        Me.Button6.TabIndex = 4
        Me.Button6.Tag = "3"
        Me.Button6.Text = "Sửa"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(310, 303)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 24)
        Me.Button5.TabIndex = 3
        Me.Button5.Tag = "4"
        Me.Button5.Text = "Tìm kiếm"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(535, 303)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 24)
        Me.Button4.TabIndex = 6
        Me.Button4.Tag = "5"
        Me.Button4.Text = "Duyệt"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(460, 303)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 24)
        Me.Button3.TabIndex = 5
        Me.Button3.Tag = "5"
        Me.Button3.Text = "Huỷ duyệt"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(214, 303)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Tag = "5"
        Me.Button2.Text = "Nhập phiếu mẫu"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(139, 303)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Tag = "5"
        Me.Button1.Text = "Lưu mẫu"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(6, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(988, 215)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GridEX1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(980, 188)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Chi tiết"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GridEX1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.GridEX1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridEX1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.GridEX1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridEX1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridEX1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridEX1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KYND, Me.NhomCP, Me.KyHieu, Me.DataGridViewTextBoxColumn87, Me.DataGridViewTextBoxColumn88, Me.DataGridViewTextBoxColumn89, Me.DataGridViewTextBoxColumn90, Me.BarcodeD, Me.MaNCC, Me.TongTien, Me.Tax, Me.Amount, Me.SoLuong, Me.Percentage, Me.dongia, Me.PricePercentage, Me.TieuThuc, Me.Gia, Me.TyGia})
        Me.GridEX1.ContextMenuStrip = Me.ContextMenuStrip4
        Me.GridEX1.EnableHeadersVisualStyles = False
        Me.GridEX1.Location = New System.Drawing.Point(-3, -2)
        Me.GridEX1.MergeHeader = True
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.OrderOfEnterKeys = ""
        Me.GridEX1.RowHeadersWidth = 31
        Me.GridEX1.Size = New System.Drawing.Size(984, 190)
        Me.GridEX1.TabIndex = 0
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiF8, Me.tsmiF3, Me.tsmiF1, Me.tsmiF12, Me.tsmiF6})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(181, 114)
        '
        'tsmiF8
        '
        Me.tsmiF8.Name = "tsmiF8"
        Me.tsmiF8.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmiF8.Size = New System.Drawing.Size(180, 22)
        Me.tsmiF8.Text = "Other"
        Me.tsmiF8.Visible = False
        '
        'tsmiF3
        '
        Me.tsmiF3.Name = "tsmiF3"
        Me.tsmiF3.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.tsmiF3.Size = New System.Drawing.Size(180, 22)
        Me.tsmiF3.Text = "Sao chép xuống"
        '
        'tsmiF1
        '
        Me.tsmiF1.Name = "tsmiF1"
        Me.tsmiF1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmiF1.Size = New System.Drawing.Size(180, 22)
        Me.tsmiF1.Text = "Sao chép &&&&&&&&&&&& dán"
        '
        'tsmiF12
        '
        Me.tsmiF12.Name = "tsmiF12"
        Me.tsmiF12.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmiF12.Size = New System.Drawing.Size(180, 22)
        Me.tsmiF12.Text = "Xóa"
        '
        'tsmiF6
        '
        Me.tsmiF6.Name = "tsmiF6"
        Me.tsmiF6.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmiF6.Size = New System.Drawing.Size(180, 22)
        Me.tsmiF6.Text = "Thêm dòng"
        '
        'lblNgoaiTe
        '
        Me.lblNgoaiTe.BackColor = System.Drawing.Color.Transparent
        Me.lblNgoaiTe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNgoaiTe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgoaiTe.ForeColor = System.Drawing.Color.Chocolate
        Me.lblNgoaiTe.Location = New System.Drawing.Point(861, 156)
        Me.lblNgoaiTe.Name = "lblNgoaiTe"
        Me.lblNgoaiTe.Size = New System.Drawing.Size(122, 18)
        Me.lblNgoaiTe.TabIndex = 25
        Me.lblNgoaiTe.Text = "0.00"
        Me.lblNgoaiTe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.BackColor = System.Drawing.Color.Transparent
        Me.Label213.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label213.Location = New System.Drawing.Point(801, 158)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(43, 16)
        Me.Label213.TabIndex = 24
        Me.Label213.Text = "Tỷ giá"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Location = New System.Drawing.Point(7, 44)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 134)
        Me.Panel3.TabIndex = 17
        '
        'txtTigia
        '
        Me.txtTigia.Location = New System.Drawing.Point(716, 50)
        Me.txtTigia.Name = "txtTigia"
        Me.txtTigia.Size = New System.Drawing.Size(68, 22)
        Me.txtTigia.TabIndex = 2
        Me.txtTigia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRoyalty
        '
        Me.txtRoyalty.Location = New System.Drawing.Point(924, 106)
        Me.txtRoyalty.Name = "txtRoyalty"
        Me.txtRoyalty.Size = New System.Drawing.Size(35, 22)
        Me.txtRoyalty.TabIndex = 5
        Me.txtRoyalty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRoyalty.Visible = False
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(592, 53)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(105, 14)
        Me.Label71.TabIndex = 56
        Me.Label71.Text = "Đơn vị tính vòng Al"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(858, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 14)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "Tác quyền"
        Me.Label11.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Location = New System.Drawing.Point(595, 73)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(117, 18)
        Me.CheckBox2.TabIndex = 19
        Me.CheckBox2.Text = "Là vòng khuyên Al"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(206, 71)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(373, 22)
        Me.ComboBox1.TabIndex = 3
        '
        'Label2090
        '
        Me.Label2090.AutoSize = True
        Me.Label2090.BackColor = System.Drawing.Color.Transparent
        Me.Label2090.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2090.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label2090.Location = New System.Drawing.Point(114, 76)
        Me.Label2090.Name = "Label2090"
        Me.Label2090.Size = New System.Drawing.Size(92, 14)
        Me.Label2090.TabIndex = 55
        Me.Label2090.Text = "Mẫu lưu trên SOLRIFEN"
        '
        'IsGetPriceIn
        '
        Me.IsGetPriceIn.AutoSize = True
        Me.IsGetPriceIn.BackColor = System.Drawing.Color.Transparent
        Me.IsGetPriceIn.Location = New System.Drawing.Point(679, 94)
        Me.IsGetPriceIn.Name = "IsGetPriceIn"
        Me.IsGetPriceIn.Size = New System.Drawing.Size(103, 18)
        Me.IsGetPriceIn.TabIndex = 15
        Me.IsGetPriceIn.Text = "Được sửa giá?"
        Me.IsGetPriceIn.UseVisualStyleBackColor = False
        Me.IsGetPriceIn.Visible = False
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(327, 92)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(252, 22)
        Me.txtBarcode.TabIndex = 5
        '
        'txtPriceTT
        '
        Me.txtPriceTT.DisplayMember = "Name"
        Me.txtPriceTT.HeightOfList = 150
        Me.txtPriceTT.Location = New System.Drawing.Point(206, 92)
        Me.txtPriceTT.Name = "txtPriceTT"
        Me.txtPriceTT.Size = New System.Drawing.Size(122, 22)
        Me.txtPriceTT.TabIndex = 4
        Me.txtPriceTT.ValueMember = "ID"
        Me.txtPriceTT.WidthOfList = 200
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(115, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 14)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Bảng giá phiếu"
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Transparent
        Me.Button29.FlatAppearance.BorderSize = 0
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Location = New System.Drawing.Point(789, 113)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(70, 21)
        Me.Button29.TabIndex = 53
        Me.Button29.Text = "Thêm vòng"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'txtLongNote
        '
        Me.txtLongNote.Location = New System.Drawing.Point(577, 155)
        Me.txtLongNote.Name = "txtLongNote"
        Me.txtLongNote.Size = New System.Drawing.Size(207, 22)
        Me.txtLongNote.TabIndex = 11
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(494, 159)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(82, 14)
        Me.Label50.TabIndex = 21
        Me.Label50.Text = "Ghi chú dài hơn"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(924, 53)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(40, 22)
        Me.TextBox12.TabIndex = 9
        Me.TextBox12.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(889, 57)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(33, 14)
        Me.Label40.TabIndex = 19
        Me.Label40.Text = "KH"
        Me.Label40.Visible = False
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Location = New System.Drawing.Point(327, 113)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(457, 22)
        Me.txtInvoiceNo.TabIndex = 7
        '
        'dtePODate
        '
        Me.dtePODate.Location = New System.Drawing.Point(413, 50)
        Me.dtePODate.Name = "dtePODate"
        Me.dtePODate.Size = New System.Drawing.Size(90, 22)
        Me.dtePODate.TabIndex = 1
        '
        'comboSupplier
        '
        Me.comboSupplier.DisplayMember = "Name"
        Me.comboSupplier.HeightOfList = 150
        Me.comboSupplier.Location = New System.Drawing.Point(206, 113)
        Me.comboSupplier.Name = "comboSupplier"
        Me.comboSupplier.Size = New System.Drawing.Size(122, 22)
        Me.comboSupplier.TabIndex = 6
        Me.comboSupplier.ValueMember = "ID"
        Me.comboSupplier.WidthOfList = 200
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(924, 81)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(46, 22)
        Me.txtCustomer.TabIndex = 11
        Me.txtCustomer.Visible = False
        '
        'txtPODate
        '
        Me.txtPODate.Location = New System.Drawing.Point(786, 83)
        Me.txtPODate.Name = "txtPODate"
        Me.txtPODate.Size = New System.Drawing.Size(61, 22)
        Me.txtPODate.TabIndex = 11
        Me.txtPODate.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(838, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 14)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Số PO tham chiếu"
        Me.Label7.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(206, 134)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(281, 22)
        Me.TextBox5.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(797, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 14)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Đơn vị KH"
        Me.Label9.Visible = False
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNote.Location = New System.Drawing.Point(115, 138)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(47, 14)
        Me.lblNote.TabIndex = 0
        Me.lblNote.Text = "Ghi chú"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Location = New System.Drawing.Point(206, 50)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(122, 22)
        Me.txtOrderNo.TabIndex = 0
        Me.txtOrderNo.TabStop = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(115, 117)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(79, 14)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Số PO nội bộ"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(368, 54)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(37, 14)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = ""
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label89.Location = New System.Drawing.Point(115, 54)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(52, 14)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "Số phiếu"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Label93)
        Me.Panel4.Controls.Add(Me.dtpToDate)
        Me.Panel4.Controls.Add(Me.Label57)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(6, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(996, 40)
        Me.Panel4.TabIndex = 16
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label93.Location = New System.Drawing.Point(678, 13)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(11, 14)
        Me.Label93.TabIndex = 60
        Me.Label93.Text = "+"
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpToDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(495, 5)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowUpDown = True
        Me.dtpToDate.Size = New System.Drawing.Size(90, 26)
        Me.dtpToDate.TabIndex = 0
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(600, 13)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(71, 14)
        Me.Label57.TabIndex = 59
        Me.Label57.Text = "Ngày giao dịch"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(995, 1)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(2, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(488, 32)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Chi phí (nhập trực tiếp vào CP)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem16, Me.ToolStripMenuItem36, Me.ToolStripMenuItem37, Me.ToolStripMenuItem38, Me.ToolStripMenuItem39, Me.ToolStripMenuItem66, Me.ToolStripMenuItem65, Me.ToolStripMenuItem68, Me.ToolStripMenuItem70, Me.ToolStripMenuItem71, Me.ToolStripMenuItem72, Me.ToolStripMenuItem20, Me.ToolStripMenuItem62, Me.ToolStripMenuItem64, Me.ToolStripMenuItem73})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(175, 334)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem16.Text = "Lưu mẫu"
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem36.Text = "Sửa"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem37.Text = "Tìm kiếm"
        '
        'ToolStripMenuItem38
        '
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem38.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem38.Text = "Phải trả NCC"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem39.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem39.Text = "Đặt cọc"
        '
        'ToolStripMenuItem66
        '
        Me.ToolStripMenuItem66.Name = "ToolStripMenuItem66"
        Me.ToolStripMenuItem66.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem66.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem66.Text = "Xem tồn trong kho"
        '
        'ToolStripMenuItem65
        '
        Me.ToolStripMenuItem65.Name = "ToolStripMenuItem65"
        Me.ToolStripMenuItem65.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ToolStripMenuItem65.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem65.Text = "Tính chiết khấu"
        '
        'ToolStripMenuItem68
        '
        Me.ToolStripMenuItem68.Name = "ToolStripMenuItem68"
        Me.ToolStripMenuItem68.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem68.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem68.Text = "Chọn tất cả"
        '
        'ToolStripMenuItem70
        '
        Me.ToolStripMenuItem70.Name = "ToolStripMenuItem70"
        Me.ToolStripMenuItem70.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.ToolStripMenuItem70.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem70.Text = "Lưu"
        '
        'ToolStripMenuItem71
        '
        Me.ToolStripMenuItem71.Name = "ToolStripMenuItem71"
        Me.ToolStripMenuItem71.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ToolStripMenuItem71.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem71.Text = "In"
        '
        'ToolStripMenuItem72
        '
        Me.ToolStripMenuItem72.Name = "ToolStripMenuItem72"
        Me.ToolStripMenuItem72.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem72.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem72.Text = "Undo"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem20.Text = "Đóng"
        '
        'ToolStripMenuItem62
        '
        Me.ToolStripMenuItem62.Name = "ToolStripMenuItem62"
        Me.ToolStripMenuItem62.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem62.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem62.Text = "Xóa dòng"
        '
        'ToolStripMenuItem64
        '
        Me.ToolStripMenuItem64.Name = "ToolStripMenuItem64"
        Me.ToolStripMenuItem64.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem64.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem64.Text = "Thiết lập giá"
        '
        'ToolStripMenuItem73
        '
        Me.ToolStripMenuItem73.Name = "ToolStripMenuItem73"
        Me.ToolStripMenuItem73.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem73.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem73.Text = "Phóng to"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(633, 190)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(362, 13)
        Me.Label18.TabIndex = 71
        Me.Label18.Text = "Hệ thống thực hiện phân bổ chi phí khi áp dụng các mặt hàng cùng nhóm chi phí"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.BackColor = System.Drawing.Color.Transparent
        Me.Label214.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label214.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label214.Location = New System.Drawing.Point(116, 159)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(77, 14)
        Me.Label214.TabIndex = 72
        Me.Label214.Text = "Tờ khai hải quan"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(206, 155)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(281, 22)
        Me.TextBox13.TabIndex = 10
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(577, 134)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(207, 22)
        Me.TextBox6.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(495, 138)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 14)
        Me.Label21.TabIndex = 75
        Me.Label21.Text = "Ngày giao hàng"
        '
        'KYND
        '
        Me.KYND.DataPropertyName = "OtherExpensesID"
        Me.KYND.HeaderText = "ID KyND"
        Me.KYND.Name = "KYND"
        Me.KYND.Width = 110
        '
        'NhomCP
        '
        Me.NhomCP.DataPropertyName = "TypePrice"
        Me.NhomCP.HeaderText = "Nhóm chi phí"
        Me.NhomCP.Name = "NhomCP"
        Me.NhomCP.Width = 120
        '
        'KyHieu
        '
        Me.KyHieu.DataPropertyName = "CostsCodes"
        Me.KyHieu.HeaderText = "Ký hiệu"
        Me.KyHieu.Name = "KyHieu"
        Me.KyHieu.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KyHieu.Width = 200
        '
        'DataGridViewTextBoxColumn87
        '
        Me.DataGridViewTextBoxColumn87.DataPropertyName = "PONO"
        Me.DataGridViewTextBoxColumn87.FillWeight = 90.0!
        Me.DataGridViewTextBoxColumn87.HeaderText = "PO Nội bộ"
        Me.DataGridViewTextBoxColumn87.Name = "DataGridViewTextBoxColumn87"
        Me.DataGridViewTextBoxColumn87.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn87.Visible = False
        Me.DataGridViewTextBoxColumn87.Width = 80
        '
        'DataGridViewTextBoxColumn88
        '
        Me.DataGridViewTextBoxColumn88.DataPropertyName = "POCodeFrom"
        Me.DataGridViewTextBoxColumn88.HeaderText = "PO tham chiếu"
        Me.DataGridViewTextBoxColumn88.Name = "DataGridViewTextBoxColumn88"
        Me.DataGridViewTextBoxColumn88.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn88.Width = 60
        '
        'DataGridViewTextBoxColumn89
        '
        Me.DataGridViewTextBoxColumn89.DataPropertyName = "UnitPrice"
        Me.DataGridViewTextBoxColumn89.HeaderText = "Phân bổ %"
        Me.DataGridViewTextBoxColumn89.Name = "DataGridViewTextBoxColumn89"
        Me.DataGridViewTextBoxColumn89.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn89.Width = 50
        '
        'DataGridViewTextBoxColumn90
        '
        Me.DataGridViewTextBoxColumn90.DataPropertyName = "Opera"
        Me.DataGridViewTextBoxColumn90.HeaderText = ""
        Me.DataGridViewTextBoxColumn90.Name = "DataGridViewTextBoxColumn90"
        Me.DataGridViewTextBoxColumn90.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn90.Width = 30
        '
        'BarcodeD
        '
        Me.BarcodeD.DataPropertyName = "Barcode"
        Me.BarcodeD.HeaderText = "Barcode"
        Me.BarcodeD.Name = "BarcodeD"
        Me.BarcodeD.Visible = False
        Me.BarcodeD.Width = 70
        '
        'MaNCC
        '
        Me.MaNCC.DataPropertyName = "BreakDowes"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MaNCC.DefaultCellStyle = DataGridViewCellStyle3
        Me.MaNCC.HeaderText = "MaNCC"
        Me.MaNCC.Name = "MaNCC"
        Me.MaNCC.Visible = False
        Me.MaNCC.Width = 60
        '
        'TongTien
        '
        Me.TongTien.DataPropertyName = "QuantityOC"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TongTien.DefaultCellStyle = DataGridViewCellStyle4
        Me.TongTien.Digital = 2
        Me.TongTien.HeaderText = "Tổng số lượng"
        Me.TongTien.Name = "TongTien"
        Me.TongTien.Width = 70
        '
        'Tax
        '
        Me.Tax.DataPropertyName = "TaxOC"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Tax.DefaultCellStyle = DataGridViewCellStyle5
        Me.Tax.Digital = 2
        Me.Tax.HeaderText = "Thuế"
        Me.Tax.Name = "Tax"
        Me.Tax.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tax.Width = 80
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "Facturation"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle6
        Me.Amount.Digital = 2
        Me.Amount.HeaderText = "Thành tiền"
        Me.Amount.Name = "Amount"
        Me.Amount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Amount.Width = 90
        '
        'SoLuong
        '
        Me.SoLuong.DataPropertyName = "Quantity"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SoLuong.DefaultCellStyle = DataGridViewCellStyle7
        Me.SoLuong.Digital = 2
        Me.SoLuong.HeaderText = "Tổng số lượng"
        Me.SoLuong.Name = "SoLuong"
        Me.SoLuong.ReadOnly = True
        Me.SoLuong.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SoLuong.Width = 70
        '
        'Percentage
        '
        Me.Percentage.DataPropertyName = "Percentage"
        Me.Percentage.HeaderText = "Phân bổ %"
        Me.Percentage.Name = "Percentage"
        Me.Percentage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Percentage.Width = 50
        '
        'dongia
        '
        Me.dongia.DataPropertyName = "UnitPriceOC"
        Me.dongia.HeaderText = "Đơn giá trong PO"
        Me.dongia.Name = "dongia"
        Me.dongia.Width = 80
        '
        'PricePercentage
        '
        Me.PricePercentage.DataPropertyName = "Allocationpercent"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PricePercentage.DefaultCellStyle = DataGridViewCellStyle8
        Me.PricePercentage.Digital = 2
        Me.PricePercentage.HeaderText = "%"
        Me.PricePercentage.Name = "PricePercentage"
        Me.PricePercentage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PricePercentage.Width = 70
        '
        'TieuThuc
        '
        Me.TieuThuc.DataPropertyName = "Formula"
        Me.TieuThuc.HeaderText = "Formula"
        Me.TieuThuc.Name = "TieuThuc"
        Me.TieuThuc.Visible = False
        '
        'Gia
        '
        Me.Gia.DataPropertyName = "UnitPrice"
        Me.Gia.Digital = 2
        Me.Gia.HeaderText = "Gía"
        Me.Gia.Name = "Gia"
        Me.Gia.Visible = False
        '
        'TyGia
        '
        Me.TyGia.DataPropertyName = "ExchangRate"
        Me.TyGia.Digital = 2
        Me.TyGia.HeaderText = "Tỷ giá"
        Me.TyGia.Name = "TyGia"
        Me.TyGia.Visible = False
        '
        'frmExport2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 525)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label214)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtTigia)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtRoyalty)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblNgoaiTe)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label213)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.dtePODate)
        Me.Controls.Add(Me.Label2090)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.IsGetPriceIn)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtPriceTT)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtLongNote)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.txtPODate)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.txtCustomer)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.comboSupplier)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmExport2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chi phí khác"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
