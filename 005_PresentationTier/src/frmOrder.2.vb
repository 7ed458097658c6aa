Partial Class frmOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this method instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeLayout() Handles MyBase.Load
        ' Must come first, because both context menus below are constructed with this container
        ' and are registered in it.
        Me.components = New System.ComponentModel.Container
        ' Style 1 is for alternating rows and style 2 for the column headers. Styles 3 to 8 are
        ' each the default cell style of one column. They are separate objects, so editing one
        ' column's style leaves the others alone.
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.LineF3 = New System.Windows.Forms.Label
        Me.LineF2 = New System.Windows.Forms.Label
        Me.LineF1 = New System.Windows.Forms.Label
        Me.LineT1 = New System.Windows.Forms.Label
        Me.LineL2 = New System.Windows.Forms.Panel
        Me.RegionTotal = New System.Windows.Forms.Label
        Me.AmountTotal = New System.Windows.Forms.Label
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.lbl_Cod = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Button
        Me.lblhis = New System.Windows.Forms.Button
        Me.NumBerTextBox1 = New UserCtr.NumBerTextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdCode = New System.Windows.Forms.Button
        Me.cmdOrder = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.DataGridView2 = New UserCtr.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumberCol_Quantity2 = New UserCtr.NumberCol_Quantity
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn
        Me.NumberCol_Price2 = New UserCtr.NumberCol_Price
        Me.NumberCol_Amount2 = New UserCtr.NumberCol_Amount
        Me.NumberCol_Quantity1 = New UserCtr.NumberCol_Quantity
        Me.Columnkey = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Columnqty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Columnbonus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChiTãiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XemGiáBánLẽToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XemGiáVổnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineL1 = New System.Windows.Forms.Panel
        Me.txtinvoice_number = New System.Windows.Forms.TextBox
        Me.cbosorting_group_number = New UserCtr.ListTextBox
        Me.lblcustomer_2 = New System.Windows.Forms.Label
        Me.txtcustomer_dead_line = New UserCtr.DateTextBox
        Me.lblcode_3 = New System.Windows.Forms.Label
        Me.txtorder_number1 = New UserCtr.NumBerTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ckcreate_inventory = New System.Windows.Forms.CheckBox
        Me.cmd_Assignment_Code = New System.Windows.Forms.Button
        Me.txtcode = New System.Windows.Forms.TextBox
        Me.lblOrder_number5 = New System.Windows.Forms.Label
        Me.txtcustomer_contact = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txttel = New System.Windows.Forms.TextBox
        Me.txtcode_customer = New UserCtr.DateTextBox
        Me.cbosorting_group = New UserCtr.ListTextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txttax_number = New System.Windows.Forms.TextBox
        Me.txtcustomer_ordering = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblcustomer = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtTransaction_date1 = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbl2 = New System.Windows.Forms.Label
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KhãXóaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TấtCảToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LưuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GởiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HủyĐơnHàngToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TìmKiếmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SườnStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ckoption = New System.Windows.Forms.CheckBox
        Me.ImportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        ' Each SuspendLayout or BeginInit here is matched by a ResumeLayout or EndInit at the end
        ' of the method, and they must stay paired. An unmatched SuspendLayout leaves that
        ' container's layout deferred. The grid and picture box finish initialization only at
        ' EndInit.
        Me.LineL2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LineF3
        '
        Me.LineF3.BackColor = System.Drawing.Color.LightBlue
        ' For a docked control, Dock decides the bounds. On these four edge strips only the 6
        ' pixel thickness is used; the other Location and Size values are recomputed and merely
        ' restate the docked result.
        Me.LineF3.Dock = System.Windows.Forms.DockStyle.Right
        Me.LineF3.Location = New System.Drawing.Point(1002, 6)
        Me.LineF3.Name = "LineF3"
        Me.LineF3.Size = New System.Drawing.Size(6, 507)
        Me.LineF3.TabIndex = 15
        '
        'LineF2
        '
        Me.LineF2.BackColor = System.Drawing.Color.LightBlue
        Me.LineF2.Dock = System.Windows.Forms.DockStyle.Left
        Me.LineF2.Location = New System.Drawing.Point(0, 6)
        Me.LineF2.Name = "LineF2"
        Me.LineF2.Size = New System.Drawing.Size(6, 507)
        Me.LineF2.TabIndex = 14
        '
        'LineF1
        '
        Me.LineF1.BackColor = System.Drawing.Color.LightBlue
        Me.LineF1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LineF1.Location = New System.Drawing.Point(0, 513)
        Me.LineF1.Name = "LineF1"
        Me.LineF1.Size = New System.Drawing.Size(1008, 6)
        Me.LineF1.TabIndex = 13
        '
        'LineT1
        '
        Me.LineT1.BackColor = System.Drawing.Color.LightBlue
        Me.LineT1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LineT1.Location = New System.Drawing.Point(0, 0)
        Me.LineT1.Name = "LineT1"
        Me.LineT1.Size = New System.Drawing.Size(1008, 6)
        Me.LineT1.TabIndex = 12
        '
        'LineL2
        '
        Me.LineL2.BackColor = System.Drawing.Color.Transparent
        Me.LineL2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.LineL2.Controls.Add(Me.RegionTotal)
        Me.LineL2.Controls.Add(Me.AmountTotal)
        Me.LineL2.Controls.Add(Me.cmdAdd)
        Me.LineL2.Controls.Add(Me.lbl_Cod)
        Me.LineL2.Controls.Add(Me.Label5)
        Me.LineL2.Controls.Add(Me.Label4)
        Me.LineL2.Controls.Add(Me.Label3)
        Me.LineL2.Controls.Add(Me.Label2)
        Me.LineL2.Controls.Add(Me.Label1)
        Me.LineL2.Controls.Add(Me.lblhis)
        Me.LineL2.Controls.Add(Me.NumBerTextBox1)
        Me.LineL2.Controls.Add(Me.Button1)
        Me.LineL2.Controls.Add(Me.Label12)
        Me.LineL2.Controls.Add(Me.cmdClose)
        Me.LineL2.Controls.Add(Me.cmdCode)
        Me.LineL2.Controls.Add(Me.cmdOrder)
        Me.LineL2.Controls.Add(Me.Button2)
        Me.LineL2.Controls.Add(Me.Button3)
        Me.LineL2.Controls.Add(Me.Button4)
        Me.LineL2.Controls.Add(Me.cmdNew)
        Me.LineL2.Controls.Add(Me.TabControl1)
        ' LineL2 is not docked. It runs from y 192 to 192 + 321 = 513, the top of LineF1, and from
        ' x 6 to 1001, between LineF2 and LineF3.
        Me.LineL2.Location = New System.Drawing.Point(6, 192)
        Me.LineL2.Name = "LineL2"
        Me.LineL2.Size = New System.Drawing.Size(995, 321)
        ' TabIndex is compared only among siblings. LineL2 is 18 among the form's controls, so Tab
        ' reaches the grid and bottom buttons after the header fields. Inside LineL2 the order
        ' starts again from 0.
        Me.LineL2.TabIndex = 18
        '
        'RegionTotal
        '
        Me.RegionTotal.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegionTotal.ForeColor = System.Drawing.Color.DarkSlateGray
        ' The totals row starts at y 225, just below TabControl1, which ends at 7 + 216 = 223.
        ' RegionTotal ends at 814 + 91 = 905, leaving 3 pixels before AmountTotal at 908.
        ' AmountTotal ends at 908 + 81 = 989, inside LineL2's 995 width.
        Me.RegionTotal.Location = New System.Drawing.Point(814, 225)
        Me.RegionTotal.Name = "RegionTotal"
        Me.RegionTotal.Size = New System.Drawing.Size(91, 18)
        Me.RegionTotal.TabIndex = 66
        ' These total labels start at the text "0". They only display values; nothing is
        ' calculated in them.
        Me.RegionTotal.Text = "0"
        Me.RegionTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmountTotal
        '
        Me.AmountTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AmountTotal.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountTotal.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.AmountTotal.Location = New System.Drawing.Point(908, 225)
        Me.AmountTotal.Name = "AmountTotal"
        Me.AmountTotal.Size = New System.Drawing.Size(81, 18)
        Me.AmountTotal.TabIndex = 65
        Me.AmountTotal.Text = "0"
        Me.AmountTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(732, 243)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(82, 24)
        Me.cmdAdd.TabIndex = 12
        Me.cmdAdd.Text = "Thêm"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lbl_Cod
        '
        Me.lbl_Cod.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Cod.ForeColor = System.Drawing.Color.Chocolate
        Me.lbl_Cod.Location = New System.Drawing.Point(611, 266)
        Me.lbl_Cod.Name = "lbl_Cod"
        Me.lbl_Cod.Size = New System.Drawing.Size(120, 15)
        Me.lbl_Cod.TabIndex = 25
        Me.lbl_Cod.Text = "0"
        Me.lbl_Cod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Brown
        Me.Label5.Location = New System.Drawing.Point(523, 266)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 14)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "tồn hóa"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.Label4.Location = New System.Drawing.Point(612, 226)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 15)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "0"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(523, 226)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 14)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "hạn nộp hồ sơ"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        ' Label2 is added to LineL2 before TabControl1, so it sits in front of it and covers the
        ' tab strip row from x 222 to 990. Its Transparent back color shows LineL2's background,
        ' not the tab control beneath it.
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(222, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(768, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Bảng chi tiết đơn hàng"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(686, 291)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 24)
        Me.Label1.TabIndex = 9
        ' Tag holds a String here, as do the Tags "0", "2" and "3" on the other buttons. Code
        ' reading them gets strings, not numbers.
        Me.Label1.Tag = "1"
        Me.Label1.Text = "In"
        Me.Label1.UseVisualStyleBackColor = True
        '
        'lblhis
        '
        Me.lblhis.Location = New System.Drawing.Point(685, 291)
        Me.lblhis.Name = "lblhis"
        Me.lblhis.Size = New System.Drawing.Size(75, 24)
        Me.lblhis.TabIndex = 8
        Me.lblhis.Text = "Lịch sử nhập"
        Me.lblhis.UseVisualStyleBackColor = True
        ' Starts hidden, placed on the print button's slot in the bottom row.
        Me.lblhis.Visible = False
        '
        'NumBerTextBox1
        '
        Me.NumBerTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumBerTextBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumBerTextBox1.ForeColor = System.Drawing.Color.IndianRed
        Me.NumBerTextBox1.Location = New System.Drawing.Point(609, 244)
        Me.NumBerTextBox1.Name = "NumBerTextBox1"
        Me.NumBerTextBox1.Size = New System.Drawing.Size(122, 23)
        Me.NumBerTextBox1.TabIndex = 13
        Me.NumBerTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(610, 291)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 24)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(523, 247)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 16)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Label12"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(761, 291)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(82, 24)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = "Đóng"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdCode
        '
        Me.cmdCode.Location = New System.Drawing.Point(385, 291)
        Me.cmdCode.Name = "cmdCode"
        Me.cmdCode.Size = New System.Drawing.Size(75, 24)
        Me.cmdCode.TabIndex = 4
        Me.cmdCode.Tag = "3"
        Me.cmdCode.Text = "Mã"
        Me.cmdCode.UseVisualStyleBackColor = True
        '
        'cmdOrder
        '
        Me.cmdOrder.Location = New System.Drawing.Point(310, 291)
        Me.cmdOrder.Name = "cmdOrder"
        Me.cmdOrder.Size = New System.Drawing.Size(75, 24)
        Me.cmdOrder.TabIndex = 3
        Me.cmdOrder.Tag = "2"
        Me.cmdOrder.Text = "Đơn"
        Me.cmdOrder.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(535, 291)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 24)
        Me.Button2.TabIndex = 6
        Me.Button2.Tag = "0"
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(460, 291)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 24)
        Me.Button3.TabIndex = 5
        Me.Button3.Tag = "0"
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(214, 291)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(96, 24)
        Me.Button4.TabIndex = 2
        Me.Button4.Tag = "0"
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(139, 291)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 24)
        Me.cmdNew.TabIndex = 1
        Me.cmdNew.Tag = "0"
        Me.cmdNew.Text = "Mới"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(988, 216)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(980, 189)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Bảng đơn hàng"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        ' Alternating rows use AliceBlue, the same color as the form's BackColor.
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        ' AutoSize header height together with WrapMode True in the header style lets long header
        ' texts wrap onto extra lines instead of being cut off.
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        ' Columns appear in this array order. Each DataPropertyName is matched by name against the
        ' bound data, and a name with no matching field leaves that column's cells empty.
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.NumberCol_Quantity2, Me.DataGridViewButtonColumn1, Me.NumberCol_Price2, Me.NumberCol_Amount2, Me.NumberCol_Quantity1, Me.Columnkey, Me.Columnqty, Me.Columnbonus})
        ' Command keys are offered to the focused control's menu and then up the parent chain.
        ' This menu belongs only to the grid, so its F1, F3 and F6 shortcuts fire only while focus
        ' is inside the grid.
        Me.DataGridView2.ContextMenuStrip = Me.ContextMenuStrip1
        ' The header BackColor in DataGridViewCellStyle2 is only drawn when visual styles are off
        ' for headers. Setting this to True would replace it with the system theme's header look.
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView2.MergeHeader = True
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.OrderOfEnterKeys = ""
        Me.DataGridView2.RowHeadersWidth = 31
        Me.DataGridView2.Size = New System.Drawing.Size(979, 187)
        Me.DataGridView2.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "product_name"
        Me.Column1.HeaderText = "Tên hàng"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 110
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "code"
        Me.Column2.HeaderText = "Mã hàng"
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.Width = 190
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "ref_produce_number"
        Me.Column3.HeaderText = "Số phát hành"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "unit"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column4.HeaderText = "ĐVT"
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.Width = 50
        '
        'NumberCol_Quantity2
        '
        Me.NumberCol_Quantity2.DataPropertyName = "quantity"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Quantity2.DefaultCellStyle = DataGridViewCellStyle4
        Me.NumberCol_Quantity2.Digital = 2
        Me.NumberCol_Quantity2.HeaderText = "Số lượng"
        Me.NumberCol_Quantity2.Name = "NumberCol_Quantity2"
        Me.NumberCol_Quantity2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Quantity2.Width = 90
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.DataPropertyName = "no"
        Me.DataGridViewButtonColumn1.HeaderText = ""
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Width = 30
        '
        'NumberCol_Price2
        '
        Me.NumberCol_Price2.DataPropertyName = "price"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Price2.DefaultCellStyle = DataGridViewCellStyle5
        Me.NumberCol_Price2.Digital = 2
        Me.NumberCol_Price2.HeaderText = "Đơn giá"
        Me.NumberCol_Price2.Name = "NumberCol_Price2"
        Me.NumberCol_Price2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Price2.Width = 80
        '
        'NumberCol_Amount2
        '
        Me.NumberCol_Amount2.DataPropertyName = "amount"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Amount2.DefaultCellStyle = DataGridViewCellStyle6
        Me.NumberCol_Amount2.Digital = 2
        Me.NumberCol_Amount2.HeaderText = "Thành tiền"
        Me.NumberCol_Amount2.Name = "NumberCol_Amount2"
        Me.NumberCol_Amount2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'NumberCol_Quantity1
        '
        Me.NumberCol_Quantity1.DataPropertyName = "bonus"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumberCol_Quantity1.DefaultCellStyle = DataGridViewCellStyle7
        Me.NumberCol_Quantity1.Digital = 2
        Me.NumberCol_Quantity1.HeaderText = "Số lượng"
        Me.NumberCol_Quantity1.Name = "NumberCol_Quantity1"
        ' Bound to bonus and read-only, so its values come from the data, not from typing. Its
        ' header text matches NumberCol_Quantity2's, so the two columns are told apart on screen
        ' only by position.
        Me.NumberCol_Quantity1.ReadOnly = True
        Me.NumberCol_Quantity1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NumberCol_Quantity1.Width = 90
        '
        'Columnkey
        '
        Me.Columnkey.DataPropertyName = "send_advice"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Columnkey.DefaultCellStyle = DataGridViewCellStyle8
        Me.Columnkey.HeaderText = "ĐVT"
        Me.Columnkey.Name = "Columnkey"
        Me.Columnkey.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Columnkey.Width = 50
        '
        'Columnqty
        '
        Me.Columnqty.DataPropertyName = "send_advice"
        Me.Columnqty.HeaderText = "QTY"
        Me.Columnqty.Name = "Columnqty"
        '
        'Columnbonus
        '
        Me.Columnbonus.DataPropertyName = "code_genuine"
        Me.Columnbonus.HeaderText = "code_genuine"
        Me.Columnbonus.Name = "Columnbonus"
        Me.Columnbonus.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChiTãiToolStripMenuItem, Me.XemGiáBánLẽToolStripMenuItem, Me.XemGiáVổnToolStripMenuItem, Me.ImportToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(157, 114)
        '
        'ChiTãiToolStripMenuItem
        '
        Me.ChiTãiToolStripMenuItem.Name = "ChiTãiToolStripMenuItem"
        Me.ChiTãiToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.ChiTãiToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ChiTãiToolStripMenuItem.Text = "Chi tiết trả lại"
        Me.ChiTãiToolStripMenuItem.Visible = False
        '
        'XemGiáBánLẽToolStripMenuItem
        '
        Me.XemGiáBánLẽToolStripMenuItem.Name = "XemGiáBánLẽToolStripMenuItem"
        Me.XemGiáBánLẽToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.XemGiáBánLẽToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.XemGiáBánLẽToolStripMenuItem.Text = "Xem giá bán lẽ"
        '
        'XemGiáVổnToolStripMenuItem
        '
        Me.XemGiáVổnToolStripMenuItem.Name = "XemGiáVổnToolStripMenuItem"
        Me.XemGiáVổnToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.XemGiáVổnToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.XemGiáVổnToolStripMenuItem.Text = "Xem giá vốn"
        '
        'LineL1
        '
        Me.LineL1.BackColor = System.Drawing.Color.Transparent
        Me.LineL1.Location = New System.Drawing.Point(7, 44)
        Me.LineL1.Name = "LineL1"
        Me.LineL1.Size = New System.Drawing.Size(10, 131)
        Me.LineL1.TabIndex = 17
        '
        'txtinvoice_number
        '
        Me.txtinvoice_number.Location = New System.Drawing.Point(372, 108)
        Me.txtinvoice_number.Name = "txtinvoice_number"
        Me.txtinvoice_number.Size = New System.Drawing.Size(457, 22)
        Me.txtinvoice_number.TabIndex = 5
        '
        'cbosorting_group_number
        '
        Me.cbosorting_group_number.DisplayMember = "group_name"
        Me.cbosorting_group_number.HeightOfList = 150
        Me.cbosorting_group_number.Location = New System.Drawing.Point(251, 108)
        Me.cbosorting_group_number.Name = "cbosorting_group_number"
        Me.cbosorting_group_number.Size = New System.Drawing.Size(122, 22)
        Me.cbosorting_group_number.TabIndex = 4
        Me.cbosorting_group_number.ValueMember = "id"
        Me.cbosorting_group_number.WidthOfList = 200
        '
        'lblcustomer_2
        '
        Me.lblcustomer_2.AutoSize = True
        Me.lblcustomer_2.BackColor = System.Drawing.Color.Transparent
        Me.lblcustomer_2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcustomer_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblcustomer_2.Location = New System.Drawing.Point(160, 112)
        Me.lblcustomer_2.Name = "lblcustomer_2"
        Me.lblcustomer_2.Size = New System.Drawing.Size(85, 14)
        Me.lblcustomer_2.TabIndex = 60
        Me.lblcustomer_2.Text = "số hiệu kho :"
        '
        'txtcustomer_dead_line
        '
        Me.txtcustomer_dead_line.Location = New System.Drawing.Point(632, 64)
        Me.txtcustomer_dead_line.Name = "txtcustomer_dead_line"
        Me.txtcustomer_dead_line.Size = New System.Drawing.Size(82, 22)
        Me.txtcustomer_dead_line.TabIndex = 2
        '
        'lblcode_3
        '
        Me.lblcode_3.AutoSize = True
        Me.lblcode_3.BackColor = System.Drawing.Color.Transparent
        Me.lblcode_3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcode_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblcode_3.Location = New System.Drawing.Point(555, 68)
        Me.lblcode_3.Name = "lblcode_3"
        Me.lblcode_3.Size = New System.Drawing.Size(67, 14)
        Me.lblcode_3.TabIndex = 57
        Me.lblcode_3.Text = "Mã khách :"
        '
        'txtorder_number1
        '
        Me.txtorder_number1.Location = New System.Drawing.Point(798, 44)
        Me.txtorder_number1.Name = "txtorder_number1"
        Me.txtorder_number1.Size = New System.Drawing.Size(37, 22)
        Me.txtorder_number1.TabIndex = 10
        Me.txtorder_number1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' Hidden controls still exist and keep their Text, so code can read and write them. Tab
        ' skips them while they are invisible.
        Me.txtorder_number1.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(737, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 14)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Lần nhập"
        Me.Label10.Visible = False
        '
        'ckcreate_inventory
        '
        Me.ckcreate_inventory.AutoSize = True
        Me.ckcreate_inventory.BackColor = System.Drawing.Color.Transparent
        Me.ckcreate_inventory.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckcreate_inventory.ForeColor = System.Drawing.Color.Black
        Me.ckcreate_inventory.Location = New System.Drawing.Point(746, 66)
        Me.ckcreate_inventory.Name = "ckcreate_inventory"
        Me.ckcreate_inventory.Size = New System.Drawing.Size(89, 20)
        ' This control shares TabIndex 10 with txtorder_number1. When TabIndex values are equal,
        ' the tab order between them follows the z-order set by Controls.Add. Invisible controls
        ' are skipped by Tab either way.
        Me.ckcreate_inventory.TabIndex = 10
        Me.ckcreate_inventory.Text = "Đơn hàng mới'"
        Me.ckcreate_inventory.UseVisualStyleBackColor = False
        '
        'cmd_Assignment_Code
        '
        Me.cmd_Assignment_Code.BackColor = System.Drawing.Color.Transparent
        Me.cmd_Assignment_Code.FlatAppearance.BorderSize = 0
        Me.cmd_Assignment_Code.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Assignment_Code.Location = New System.Drawing.Point(832, 129)
        Me.cmd_Assignment_Code.Name = "cmd_Assignment_Code"
        Me.cmd_Assignment_Code.Size = New System.Drawing.Size(70, 21)
        Me.cmd_Assignment_Code.TabIndex = 53
        Me.cmd_Assignment_Code.Text = "Giao Mã"
        Me.cmd_Assignment_Code.UseVisualStyleBackColor = False
        '
        'txtcode
        '
        Me.txtcode.Location = New System.Drawing.Point(28, 74)
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(48, 22)
        Me.txtcode.TabIndex = 4
        Me.txtcode.Visible = False
        '
        'lblOrder_number5
        '
        Me.lblOrder_number5.AutoSize = True
        Me.lblOrder_number5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder_number5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblOrder_number5.Location = New System.Drawing.Point(25, 54)
        Me.lblOrder_number5.Name = "lblOrder_number5"
        Me.lblOrder_number5.Size = New System.Drawing.Size(82, 14)
        Me.lblOrder_number5.TabIndex = 21
        Me.lblOrder_number5.Text = "So hieu don :"
        Me.lblOrder_number5.Visible = False
        '
        'txtcustomer_contact
        '
        Me.txtcustomer_contact.Location = New System.Drawing.Point(953, 98)
        Me.txtcustomer_contact.Name = "txtcustomer_contact"
        Me.txtcustomer_contact.Size = New System.Drawing.Size(41, 22)
        Me.txtcustomer_contact.TabIndex = 9
        Me.txtcustomer_contact.Visible = False
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAddress.Location = New System.Drawing.Point(918, 102)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(33, 14)
        Me.lblAddress.TabIndex = 19
        Me.lblAddress.Text = "SĐT:"
        Me.lblAddress.Visible = False
        '
        'txttel
        '
        Me.txttel.Location = New System.Drawing.Point(372, 129)
        Me.txttel.Name = "txttel"
        Me.txttel.Size = New System.Drawing.Size(457, 22)
        Me.txttel.TabIndex = 7
        '
        'txtcode_customer
        '
        Me.txtcode_customer.Location = New System.Drawing.Point(446, 64)
        Me.txtcode_customer.Name = "txtcode_customer"
        Me.txtcode_customer.Size = New System.Drawing.Size(82, 22)
        Me.txtcode_customer.TabIndex = 1
        '
        'cbosorting_group
        '
        Me.cbosorting_group.DisplayMember = "group_name"
        Me.cbosorting_group.HeightOfList = 150
        Me.cbosorting_group.Location = New System.Drawing.Point(251, 129)
        Me.cbosorting_group.Name = "cbosorting_group"
        Me.cbosorting_group.Size = New System.Drawing.Size(122, 22)
        Me.cbosorting_group.TabIndex = 6
        Me.cbosorting_group.ValueMember = "id"
        Me.cbosorting_group.WidthOfList = 200
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(914, 154)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(61, 22)
        Me.txtAddress.TabIndex = 11
        Me.txtAddress.Visible = False
        '
        'txttax_number
        '
        Me.txttax_number.Location = New System.Drawing.Point(251, 171)
        Me.txttax_number.Name = "txttax_number"
        Me.txttax_number.Size = New System.Drawing.Size(578, 22)
        Me.txttax_number.TabIndex = 9
        '
        'txtcustomer_ordering
        '
        Me.txtcustomer_ordering.AutoSize = True
        Me.txtcustomer_ordering.BackColor = System.Drawing.Color.Transparent
        Me.txtcustomer_ordering.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcustomer_ordering.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.txtcustomer_ordering.Location = New System.Drawing.Point(844, 158)
        Me.txtcustomer_ordering.Name = "txtcustomer_ordering"
        Me.txtcustomer_ordering.Size = New System.Drawing.Size(66, 14)
        Me.txtcustomer_ordering.TabIndex = 0
        Me.txtcustomer_ordering.Text = "Đơn đầu nhập"
        Me.txtcustomer_ordering.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(251, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(578, 22)
        Me.Label11.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(160, 175)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 14)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Mã đơn hàng"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(160, 154)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 14)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Địa chỉ :"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(251, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 22)
        Me.Label6.TabIndex = 0
        ' Label6 is a TextBox with TabStop off. Tab passes over it, but ReadOnly is not set here,
        ' so it can still be clicked into and edited.
        Me.Label6.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(160, 133)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 14)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Label18"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(399, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 14)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Label19"
        '
        'lblcustomer
        '
        Me.lblcustomer.AutoSize = True
        Me.lblcustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblcustomer.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblcustomer.Location = New System.Drawing.Point(160, 68)
        Me.lblcustomer.Name = "lblcustomer"
        Me.lblcustomer.Size = New System.Drawing.Size(52, 14)
        Me.lblcustomer.TabIndex = 0
        Me.lblcustomer.Text = "lblcustomer"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.dtTransaction_date1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.lbl2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(996, 40)
        Me.Panel1.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(702, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 14)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = ":"
        '
        'dtTransaction_date1
        '
        Me.dtTransaction_date1.CustomFormat = "dd/MM/yyyy"
        Me.dtTransaction_date1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTransaction_date1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTransaction_date1.Location = New System.Drawing.Point(520, 5)
        Me.dtTransaction_date1.Name = "dtTransaction_date1"
        ' ShowUpDown replaces the calendar drop-down with a spin control that changes one date
        ' part at a time.
        Me.dtTransaction_date1.ShowUpDown = True
        Me.dtTransaction_date1.Size = New System.Drawing.Size(90, 26)
        Me.dtTransaction_date1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(624, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 14)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "Ngày nhập :"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1, 34)
        Me.PictureBox1.Name = "PictureBox1"
        ' One pixel tall and 995 wide, this draws a rule under the title inside Panel1, which is
        ' 40 pixels tall.
        Me.PictureBox1.Size = New System.Drawing.Size(995, 1)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lbl2.Location = New System.Drawing.Point(2, 1)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(510, 32)
        Me.lbl2.TabIndex = 0
        Me.lbl2.Text = "Nhập hóa đơn"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.MToolStripMenuItem, Me.DToolStripMenuItem, Me.YToolStripMenuItem, Me.KhãXóaToolStripMenuItem, Me.TấtCảToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem1, Me.InToolStripMenuItem, Me.LưuToolStripMenuItem, Me.GởiToolStripMenuItem, Me.HủyĐơnHàngToolStripMenuItem, Me.TìmKiếmToolStripMenuItem, Me.ImportToolStripMenuItem, Me.SườnStatusToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(175, 334)
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.NewToolStripMenuItem.Text = "Mới"
        '
        'MToolStripMenuItem
        '
        Me.MToolStripMenuItem.Name = "MToolStripMenuItem"
        Me.MToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.MToolStripMenuItem.Text = "Mã"
        '
        'DToolStripMenuItem
        '
        Me.DToolStripMenuItem.Name = "DToolStripMenuItem"
        Me.DToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DToolStripMenuItem.Text = "Đơn"
        '
        'YToolStripMenuItem
        '
        Me.YToolStripMenuItem.Name = "YToolStripMenuItem"
        Me.YToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.YToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.YToolStripMenuItem.Text = "Dãy"
        '
        'KhãXóaToolStripMenuItem
        '
        Me.KhãXóaToolStripMenuItem.Name = "KhãXóaToolStripMenuItem"
        Me.KhãXóaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.KhãXóaToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.KhãXóaToolStripMenuItem.Text = "Khã xóa"
        '
        'TấtCảToolStripMenuItem
        '
        Me.TấtCảToolStripMenuItem.Name = "TấtCảToolStripMenuItem"
        Me.TấtCảToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.TấtCảToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.TấtCảToolStripMenuItem.Text = "Tất cả"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem3.Text = "Di chuyển"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'InToolStripMenuItem
        '
        Me.InToolStripMenuItem.Name = "InToolStripMenuItem"
        Me.InToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.InToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.InToolStripMenuItem.Text = "In"
        '
        'LưuToolStripMenuItem
        '
        Me.LưuToolStripMenuItem.Name = "LưuToolStripMenuItem"
        Me.LưuToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.LưuToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.LưuToolStripMenuItem.Text = "Lưu"
        '
        'GởiToolStripMenuItem
        '
        Me.GởiToolStripMenuItem.Name = "GởiToolStripMenuItem"
        Me.GởiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.GởiToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.GởiToolStripMenuItem.Text = "Gởi"
        '
        'HủyĐơnHàngToolStripMenuItem
        '
        Me.HủyĐơnHàngToolStripMenuItem.Name = "HủyĐơnHàngToolStripMenuItem"
        Me.HủyĐơnHàngToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.HủyĐơnHàngToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.HủyĐơnHàngToolStripMenuItem.Text = "Đóng"
        '
        'TìmKiếmToolStripMenuItem
        '
        Me.TìmKiếmToolStripMenuItem.Name = "TìmKiếmToolStripMenuItem"
        Me.TìmKiếmToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.TìmKiếmToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.TìmKiếmToolStripMenuItem.Text = "Tìm kiếm"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ImportToolStripMenuItem.Text = "Import Data"
        '
        'SườnStatusToolStripMenuItem
        '
        Me.SườnStatusToolStripMenuItem.Name = "SườnStatusToolStripMenuItem"
        Me.SườnStatusToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.SườnStatusToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SườnStatusToolStripMenuItem.Text = "Sườn Status"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(251, 86)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(578, 22)
        Me.ComboBox1.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(159, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 14)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "Đai lý cấp 2 :"
        '
        'ckoption
        '
        Me.ckoption.AutoSize = True
        Me.ckoption.BackColor = System.Drawing.Color.Transparent
        Me.ckoption.ForeColor = System.Drawing.Color.DarkRed
        Me.ckoption.Location = New System.Drawing.Point(847, 68)
        Me.ckoption.Name = "ckoption"
        Me.ckoption.Size = New System.Drawing.Size(65, 18)
        Me.ckoption.TabIndex = 79
        Me.ckoption.Text = "Có VAT"
        Me.ckoption.UseVisualStyleBackColor = False
        '
        'ImportToolStripMenuItem1
        '
        Me.ImportToolStripMenuItem1.Name = "ImportToolStripMenuItem1"
        Me.ImportToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ImportToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ImportToolStripMenuItem1.Text = "Hình ảnh"
        '
        'frmOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        ' With AutoScaleMode Font and AutoScaleDimensions 7 by 14, every Location and Size here
        ' assumes the form font below. If that font measures differently on a machine, WinForms
        ' scales all positions by the ratio. Offsets worked out by hand then stay proportional
        ' rather than exact.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 519)
        ' This is the form-wide menu. Right-clicking the grid shows ContextMenuStrip1 instead,
        ' because the grid has its own menu. Shortcut keys are checked during command-key
        ' processing, which walks up from the focused control before that control's own key
        ' handling. So these combinations work from any control on the form, and keys such as
        ' Ctrl+A, Ctrl+Z, Ctrl+Left and Ctrl+Right go to this menu rather than to a focused text
        ' box.
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        ' Controls.Add order sets the z-order, and docking is applied from the last added control
        ' back to the first. So LineT1 docks first and spans the full 1008 width at the top, and
        ' LineF1 spans the full width at the bottom. LineF2 and LineF3 then fill the 507 pixels
        ' between them (519 - 6 - 6). Panel1 docks last, below LineT1, at x 6 with width 996 (1008
        ' - 6 - 6). Reordering these Add calls changes which border strip owns the corners and
        ' shifts Panel1.
        Me.Controls.Add(Me.ckoption)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtinvoice_number)
        Me.Controls.Add(Me.LineL2)
        Me.Controls.Add(Me.cbosorting_group_number)
        Me.Controls.Add(Me.LineL1)
        Me.Controls.Add(Me.lblcustomer_2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtcustomer_dead_line)
        Me.Controls.Add(Me.LineF3)
        Me.Controls.Add(Me.lblcode_3)
        Me.Controls.Add(Me.LineF2)
        Me.Controls.Add(Me.LineF1)
        Me.Controls.Add(Me.txtorder_number1)
        Me.Controls.Add(Me.LineT1)
        Me.Controls.Add(Me.ckcreate_inventory)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtcode_customer)
        Me.Controls.Add(Me.cmd_Assignment_Code)
        Me.Controls.Add(Me.lblcustomer)
        Me.Controls.Add(Me.txtcode)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblOrder_number5)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtcustomer_contact)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txttel)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cbosorting_group)
        Me.Controls.Add(Me.txttax_number)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtcustomer_ordering)
        ' Controls that set no Font of their own inherit this one: the buttons, plain text boxes,
        ' ComboBox1, ckoption and the grid cells. Labels that set Font explicitly do not follow a
        ' change here.
        Me.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' FixedDialog with MaximizeBox off keeps the client area at 1008 by 519. The absolute
        ' positions and the docked edge strips are laid out against that size.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmOrder"
        ' ResumeLayout(False) lifts the suspension without laying out. PerformLayout then lays out
        ' once the containers holding AutoSize labels: LineL2, Panel1 and the form.
        Me.LineL2.ResumeLayout(False)
        Me.LineL2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
