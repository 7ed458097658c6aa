Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles MyBase.Load
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumberCol_Quantity4 = New UserCtr.NumBerTextBox()
        Me.NumberCol_Quantity5 = New UserCtr.NumBerTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.NumBerTextBox4 = New UserCtr.NumBerTextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.UcGrid1 = New UserCtr.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumberCol_Quantity1 = New UserCtr.NumberCol_Quantity()
        Me.NumberCol_Price1 = New UserCtr.NumberCol_Price()
        Me.NumberCol_Amount1 = New UserCtr.NumberCol_Amount()
        Me.NumberCol_Quantity2 = New UserCtr.NumberCol_Quantity()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumberCol_Quantity3 = New UserCtr.NumberCol_Quantity()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumberCol_Price2 = New UserCtr.NumberCol_Price()
        Me.NumberCol_Amount2 = New UserCtr.NumberCol_Amount()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertService = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FromNumberTextBox = New UserCtr.NumBerTextBox()
        Me.ToNumberTextBox = New UserCtr.NumBerTextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkPostedRS = New System.Windows.Forms.CheckBox()
        Me.cbbCurrency = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.ComboBox4 = New UserCtr.ListTextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.AccountingObjectTextBox = New System.Windows.Forms.TextBox()
        Me.DateTextBox1 = New UserCtr.DateTextBox()
        Me.ComboBox1 = New UserCtr.ListTextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.txtAccounting = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TimeDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.UcGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1002, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 513)
        Me.Label4.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightBlue
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label5.Location = New System.Drawing.Point(0, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(6, 513)
        Me.Label5.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightBlue
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label6.Location = New System.Drawing.Point(0, 519)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1008, 6)
        Me.Label6.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightBlue
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1008, 6)
        Me.Label7.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.NumberCol_Quantity4)
        Me.Panel1.Controls.Add(Me.NumberCol_Quantity5)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.NumBerTextBox4)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button14)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.TabControl2)
        Me.Panel1.Location = New System.Drawing.Point(6, 184)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(995, 332)
        Me.Panel1.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(882, 223)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 14)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "4/ "
        '
        'NumberCol_Quantity4
        '
        Me.NumberCol_Quantity4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberCol_Quantity4.ForeColor = System.Drawing.Color.RosyBrown
        Me.NumberCol_Quantity4.Location = New System.Drawing.Point(849, 220)
        Me.NumberCol_Quantity4.Name = "NumberCol_Quantity4"
        Me.NumberCol_Quantity4.Size = New System.Drawing.Size(32, 22)
        Me.NumberCol_Quantity4.TabIndex = 12
        Me.NumberCol_Quantity4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumberCol_Quantity5
        '
        Me.NumberCol_Quantity5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberCol_Quantity5.ForeColor = System.Drawing.Color.RosyBrown
        Me.NumberCol_Quantity5.Location = New System.Drawing.Point(903, 220)
        Me.NumberCol_Quantity5.Name = "NumberCol_Quantity5"
        Me.NumberCol_Quantity5.Size = New System.Drawing.Size(89, 22)
        Me.NumberCol_Quantity5.TabIndex = 13
        Me.NumberCol_Quantity5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(780, 223)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 14)
        Me.Label20.TabIndex = 69
        Me.Label20.Text = "Thuế nhập "
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(324, 220)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 18)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Tổng giá trị nhập"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label38.Location = New System.Drawing.Point(418, 220)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(81, 18)
        Me.Label38.TabIndex = 63
        Me.Label38.Text = "0"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 220)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(147, 24)
        Me.Button4.TabIndex = 60
        Me.Button4.Text = "Chọn hoá đơn mua"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(765, 258)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(82, 24)
        Me.Button8.TabIndex = 15
        Me.Button8.Text = "Phân bổ"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'NumBerTextBox4
        '
        Me.NumBerTextBox4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumBerTextBox4.ForeColor = System.Drawing.Color.IndianRed
        Me.NumBerTextBox4.Location = New System.Drawing.Point(641, 258)
        Me.NumBerTextBox4.Name = "NumBerTextBox4"
        Me.NumBerTextBox4.Size = New System.Drawing.Size(122, 23)
        Me.NumBerTextBox4.TabIndex = 14
        Me.NumBerTextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label37.Location = New System.Drawing.Point(533, 262)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(78, 14)
        Me.Label37.TabIndex = 59
        Me.Label37.Text = "Tổng giá thành"
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Chocolate
        Me.Label36.Location = New System.Drawing.Point(641, 280)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(122, 15)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "0"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Brown
        Me.Label16.Location = New System.Drawing.Point(533, 282)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 14)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "ĐƠN GIÁ"
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.Label18.Location = New System.Drawing.Point(641, 220)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(123, 16)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "0"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label17.Location = New System.Drawing.Point(533, 222)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(105, 14)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Tổng tiền hàng  (P)"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(118, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(498, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "BẢNG PHÂN BỔ CHI PHÍ MUA HÀNG THEO GIÁ TRỊ HÀNG HÓA"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(533, 241)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 14)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "Tỷ giá XNK"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(686, 303)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 24)
        Me.Button10.TabIndex = 9
        Me.Button10.Tag = "C_STOCK_CORSTOCK"
        Me.Button10.Text = "Sửa"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(641, 237)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(122, 23)
        Me.TextBox3.TabIndex = 57
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(685, 303)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 24)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = "Xóa"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Visible = False
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(610, 303)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 24)
        Me.Button12.TabIndex = 7
        Me.Button12.Text = "Đóng"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(761, 303)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 24)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Bỏ qua"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(385, 303)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(75, 24)
        Me.Button14.TabIndex = 4
        Me.Button14.Tag = "C_AUTO_CAU"
        Me.Button14.Text = "Cộng 1"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(310, 303)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 24)
        Me.Button7.TabIndex = 3
        Me.Button7.Tag = "C_AUTO_AUTO"
        Me.Button7.Text = "Tự động"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(535, 303)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 24)
        Me.Button6.TabIndex = 6
        Me.Button6.Tag = "C_AUTO_SCANNER"
        Me.Button6.Text = "Quét mã"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(460, 303)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 24)
        Me.Button5.TabIndex = 5
        Me.Button5.Tag = "C_AUTO_SCANNER"
        Me.Button5.Text = "Xóa dòng"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(214, 303)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 24)
        Me.Button3.TabIndex = 2
        Me.Button3.Tag = "C_AUTO_SCANNER"
        Me.Button3.Text = "Thêm dòng"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(139, 303)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Tag = "C_AUTO_SCANNER"
        Me.Button2.Text = "Chèn"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Location = New System.Drawing.Point(6, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(988, 215)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.UcGrid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(980, 188)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Hàng hóa"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'UcGrid1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.UcGrid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.UcGrid1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.UcGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UcGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.UcGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UcGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column8, Me.Column17, Me.Column9, Me.Column28, Me.NumberCol_Quantity1, Me.NumberCol_Price1, Me.NumberCol_Amount1, Me.NumberCol_Quantity2, Me.Column21, Me.Column22, Me.NumberCol_Quantity3, Me.Column10, Me.NumberCol_Price2, Me.NumberCol_Amount2})
        Me.UcGrid1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.UcGrid1.EnableHeadersVisualStyles = False
        Me.UcGrid1.Location = New System.Drawing.Point(-3, -2)
        Me.UcGrid1.MergeHeader = True
        Me.UcGrid1.Name = "UcGrid1"
        Me.UcGrid1.OrderOfEnterKeys = String.Empty
        Me.UcGrid1.RowHeadersWidth = 31
        Me.UcGrid1.Size = New System.Drawing.Size(984, 190)
        Me.UcGrid1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "Description"
        Me.Column1.HeaderText = "Diễn giải"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 110
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "ConsignCode"
        Me.Column2.HeaderText = "Mã lô"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "AccountingObjectName"
        Me.Column3.HeaderText = "Nhà cung cấp"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column3.Width = 200
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "MaterialGoodsCode"
        Me.Column4.FillWeight = 90.0!
        Me.Column4.HeaderText = "Vật tư hàng hóa"
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.Visible = False
        Me.Column4.Width = 80
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "Unit"
        Me.Column5.HeaderText = "Đvt"
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.Width = 60
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "TaxAttribute"
        Me.Column8.HeaderText = "Loại thuế"
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column8.Width = 50
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "List"
        Me.Column17.HeaderText = "..."
        Me.Column17.Name = "Column17"
        Me.Column17.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column17.Width = 40
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "ExpenseItemCode"
        Me.Column9.HeaderText = "Chi phí"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        Me.Column9.Width = 70
        '
        'Column28
        '
        Me.Column28.DataPropertyName = "DepartmentCode"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column28.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column28.HeaderText = "Phòng ban"
        Me.Column28.Name = "Column28"
        Me.Column28.Visible = False
        Me.Column28.Width = 60
        '
        'NumberCol_Quantity1
        '
        Me.NumberCol_Quantity1.DataPropertyName = "Quantity"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Quantity1.DefaultCellStyle = DataGridViewCellStyle13
        Me.NumberCol_Quantity1.Digital = 2
        Me.NumberCol_Quantity1.HeaderText = "Số lượng"
        Me.NumberCol_Quantity1.Name = "NumberCol_Quantity1"
        Me.NumberCol_Quantity1.Width = 70
        '
        'NumberCol_Price1
        '
        Me.NumberCol_Price1.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Price1.DefaultCellStyle = DataGridViewCellStyle14
        Me.NumberCol_Price1.Digital = 2
        Me.NumberCol_Price1.HeaderText = "Đơn giá"
        Me.NumberCol_Price1.Name = "NumberCol_Price1"
        Me.NumberCol_Price1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Price1.Width = 80
        '
        'NumberCol_Amount1
        '
        Me.NumberCol_Amount1.DataPropertyName = "Amount"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Amount1.DefaultCellStyle = DataGridViewCellStyle15
        Me.NumberCol_Amount1.Digital = 2
        Me.NumberCol_Amount1.HeaderText = "Thành tiền"
        Me.NumberCol_Amount1.Name = "NumberCol_Amount1"
        Me.NumberCol_Amount1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Amount1.Width = 90
        '
        'NumberCol_Quantity2
        '
        Me.NumberCol_Quantity2.DataPropertyName = "UnitPriceForeignPortion"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Quantity2.DefaultCellStyle = DataGridViewCellStyle16
        Me.NumberCol_Quantity2.Digital = 2
        Me.NumberCol_Quantity2.HeaderText = "Số lượng"
        Me.NumberCol_Quantity2.Name = "NumberCol_Quantity2"
        Me.NumberCol_Quantity2.ReadOnly = True
        Me.NumberCol_Quantity2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Quantity2.Width = 70
        '
        'Column21
        '
        Me.Column21.DataPropertyName = "AmountForeignPortion"
        Me.Column21.HeaderText = "Loại thuế"
        Me.Column21.Name = "Column21"
        Me.Column21.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column21.Width = 50
        '
        'Column22
        '
        Me.Column22.DataPropertyName = "Rate"
        Me.Column22.HeaderText = "Tỷ giá"
        Me.Column22.Name = "Column22"
        Me.Column22.Width = 80
        '
        'NumberCol_Quantity3
        '
        Me.NumberCol_Quantity3.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Quantity3.DefaultCellStyle = DataGridViewCellStyle17
        Me.NumberCol_Quantity3.Digital = 2
        Me.NumberCol_Quantity3.HeaderText = "Đơn giá"
        Me.NumberCol_Quantity3.Name = "NumberCol_Quantity3"
        Me.NumberCol_Quantity3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Quantity3.Width = 70
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "Thành tiền"
        Me.Column10.HeaderText = "Thành tiền"
        Me.Column10.Name = "Column10"
        Me.Column10.Visible = False
        '
        'NumberCol_Price2
        '
        Me.NumberCol_Price2.DataPropertyName = ""
        Me.NumberCol_Price2.Digital = 2
        Me.NumberCol_Price2.HeaderText = "Đơn giá"
        Me.NumberCol_Price2.Name = "NumberCol_Price2"
        Me.NumberCol_Price2.Visible = False
        '
        'NumberCol_Amount2
        '
        Me.NumberCol_Amount2.DataPropertyName = ""
        Me.NumberCol_Amount2.Digital = 2
        Me.NumberCol_Amount2.HeaderText = "Thành tiền"
        Me.NumberCol_Amount2.Name = "NumberCol_Amount2"
        Me.NumberCol_Amount2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Amount2.Visible = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertService, Me.ToolStripMenuItem20, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem21})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(181, 114)
        '
        'InsertService
        '
        Me.InsertService.Name = "InsertService"
        Me.InsertService.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.InsertService.Size = New System.Drawing.Size(180, 22)
        Me.InsertService.Text = "Thêm chi phí"
        Me.InsertService.Visible = False
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem20.Text = "Sao chép"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem2.Text = "Tham chiếu"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem3.Text = "Chi tiết vật tư"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem21.Text = "Sắp xếp dòng"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Chocolate
        Me.Label39.Location = New System.Drawing.Point(861, 156)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(122, 17)
        Me.Label39.TabIndex = 25
        Me.Label39.Text = "0"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(801, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Tổng"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Location = New System.Drawing.Point(7, 44)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 134)
        Me.Panel3.TabIndex = 17
        '
        'FromNumberTextBox
        '
        Me.FromNumberTextBox.Location = New System.Drawing.Point(716, 50)
        Me.FromNumberTextBox.Name = "FromNumberTextBox"
        Me.FromNumberTextBox.Size = New System.Drawing.Size(68, 22)
        Me.FromNumberTextBox.TabIndex = 2
        Me.FromNumberTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToNumberTextBox
        '
        Me.ToNumberTextBox.Location = New System.Drawing.Point(955, 60)
        Me.ToNumberTextBox.Name = "ToNumberTextBox"
        Me.ToNumberTextBox.Size = New System.Drawing.Size(35, 22)
        Me.ToNumberTextBox.TabIndex = 5
        Me.ToNumberTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToNumberTextBox.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(592, 53)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(105, 14)
        Me.Label45.TabIndex = 56
        Me.Label45.Text = "Nhà cung cấp(*)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(889, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 14)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "Số CT(*)"
        Me.Label14.Visible = False
        '
        'chkPostedRS
        '
        Me.chkPostedRS.AutoSize = True
        Me.chkPostedRS.BackColor = System.Drawing.Color.Transparent
        Me.chkPostedRS.Location = New System.Drawing.Point(595, 73)
        Me.chkPostedRS.Name = "chkPostedRS"
        Me.chkPostedRS.Size = New System.Drawing.Size(117, 18)
        Me.chkPostedRS.TabIndex = 19
        Me.chkPostedRS.Text = "Chi phí đi đường"
        Me.chkPostedRS.UseVisualStyleBackColor = False
        '
        'cbbCurrency
        '
        Me.cbbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbCurrency.FormattingEnabled = True
        Me.cbbCurrency.Location = New System.Drawing.Point(206, 71)
        Me.cbbCurrency.Name = "cbbCurrency"
        Me.cbbCurrency.Size = New System.Drawing.Size(373, 22)
        Me.cbbCurrency.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(114, 76)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 14)
        Me.Label29.TabIndex = 55
        Me.Label29.Text = "Nghiệp vụ(*)"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(679, 94)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(103, 18)
        Me.CheckBox2.TabIndex = 15
        Me.CheckBox2.Text = ""
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(327, 92)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(252, 22)
        Me.TextBox15.TabIndex = 5
        '
        'ComboBox4
        '
        Me.ComboBox4.DisplayMember = "TypeName"
        Me.ComboBox4.HeightOfList = 150
        Me.ComboBox4.Location = New System.Drawing.Point(206, 92)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(122, 22)
        Me.ComboBox4.TabIndex = 4
        Me.ComboBox4.ValueMember = "UncashbookNumber"
        Me.ComboBox4.WidthOfList = 200
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(115, 96)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(85, 14)
        Me.Label61.TabIndex = 54
        Me.Label61.Text = "Diễn giải(*)"
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.Transparent
        Me.Button25.FlatAppearance.BorderSize = 0
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Location = New System.Drawing.Point(789, 113)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(70, 21)
        Me.Button25.TabIndex = 53
        Me.Button25.Text = "Chi tiết chi phí"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(577, 155)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(207, 22)
        Me.TextBox12.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(494, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 14)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Ý kiến kế toán"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(924, 53)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(40, 22)
        Me.TextBox9.TabIndex = 9
        Me.TextBox9.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(889, 57)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 14)
        Me.Label30.TabIndex = 19
        Me.Label30.Text = ""
        Me.Label30.Visible = False
        '
        'AccountingObjectTextBox
        '
        Me.AccountingObjectTextBox.Location = New System.Drawing.Point(327, 113)
        Me.AccountingObjectTextBox.Name = "AccountingObjectTextBox"
        Me.AccountingObjectTextBox.Size = New System.Drawing.Size(457, 22)
        Me.AccountingObjectTextBox.TabIndex = 7
        '
        'DateTextBox1
        '
        Me.DateTextBox1.Location = New System.Drawing.Point(413, 50)
        Me.DateTextBox1.Name = "DateTextBox1"
        Me.DateTextBox1.Size = New System.Drawing.Size(90, 22)
        Me.DateTextBox1.TabIndex = 1
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = "TypeName"
        Me.ComboBox1.HeightOfList = 150
        Me.ComboBox1.Location = New System.Drawing.Point(206, 113)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(122, 22)
        Me.ComboBox1.TabIndex = 6
        Me.ComboBox1.ValueMember = "UncashbookNumber"
        Me.ComboBox1.WidthOfList = 200
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(924, 81)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(46, 22)
        Me.TextBox10.TabIndex = 11
        Me.TextBox10.Visible = False
        '
        'txtAccounting
        '
        Me.txtAccounting.Location = New System.Drawing.Point(786, 83)
        Me.txtAccounting.Name = "txtAccounting"
        Me.txtAccounting.Size = New System.Drawing.Size(61, 22)
        Me.txtAccounting.TabIndex = 11
        Me.txtAccounting.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(838, 85)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(66, 14)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "Tài khoản"
        Me.Label65.Visible = False
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(206, 134)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(281, 22)
        Me.TextBox13.TabIndex = 8
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(797, 53)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(62, 14)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = ""
        Me.Label31.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(115, 138)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(47, 14)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Địa chỉ"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(206, 50)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(122, 22)
        Me.TextBox41.TabIndex = 0
        Me.TextBox41.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(115, 117)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 14)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Nhận từ(*)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(368, 54)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 14)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Số CT"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(115, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, 14)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Chọn(*)"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.TimeDateTimePicker)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(996, 40)
        Me.Panel2.TabIndex = 16
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(692, 13)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(11, 14)
        Me.Label33.TabIndex = 60
        Me.Label33.Text = "#"
        '
        'TimeDateTimePicker
        '
        Me.TimeDateTimePicker.CustomFormat = "HH:mm"
        Me.TimeDateTimePicker.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TimeDateTimePicker.Location = New System.Drawing.Point(515, 6)
        Me.TimeDateTimePicker.Name = "TimeDateTimePicker"
        Me.TimeDateTimePicker.ShowUpDown = True
        Me.TimeDateTimePicker.Size = New System.Drawing.Size(92, 26)
        Me.TimeDateTimePicker.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(614, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 14)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "Ngày chứng từ"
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
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(500, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Gán chi phí mua hàng vào giá trị vật tư hàng hóa"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem17, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(175, 334)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem1.Text = "Chèn"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem4.Text = "Cộng 1"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem5.Text = "Tự động"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem6.Text = "Thêm dòng"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem7.Text = "Chèn dòng"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem17.Text = ""
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem8.Text = "Tham chiếu"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem9.Text = "Chọn tất cả"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem10.Text = "Sửa"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem11.Text = "Sắp xếp dòng"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem12.Text = "Lấy dữ liệu"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem13.Text = "Bỏ qua"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem14.Text = "Số dư"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem15.Text = "In ảnh"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem16.Text = "Cấu hình (Ctrl+F8)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(633, 190)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(362, 13)
        Me.Label25.TabIndex = 71
        Me.Label25.Text = "Cách nhập Chi phí vào phần mềm"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(116, 159)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 14)
        Me.Label26.TabIndex = 72
        Me.Label26.Text = "Địa chỉ trả"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(206, 155)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(281, 22)
        Me.TextBox17.TabIndex = 10
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(577, 134)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(207, 22)
        Me.TextBox1.TabIndex = 9
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(495, 138)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 14)
        Me.Label28.TabIndex = 75
        Me.Label28.Text = "Thanh toán"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Sienna
        Me.CheckBox1.Location = New System.Drawing.Point(912, 132)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(71, 20)
        Me.CheckBox1.TabIndex = 96
        Me.CheckBox1.Text = "Có hàng"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'frmExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 525)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.FromNumberTextBox)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.ToNumberTextBox)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkPostedRS)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbbCurrency)
        Me.Controls.Add(Me.DateTextBox1)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.TextBox41)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.txtAccounting)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.AccountingObjectTextBox)
        Me.Controls.Add(Me.ComboBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmExport"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.UcGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
