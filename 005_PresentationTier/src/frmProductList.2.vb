Partial Class frmProductList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub htc() Handles MyBase.Load
        ' Builds the whole screen when the form's Load event fires, so the controls below exist
        ' only from Load on; code that reads these fields earlier sees whatever they held before.
        ' DebuggerStepThrough makes Step Into pass over this method. The hpc container has to
        ' exist before CMProductList, which is constructed with it further down.
        Me.hpc = New System.ComponentModel.Container
        Me.PnHeader = New System.Windows.Forms.Panel
        Me.PnTop = New System.Windows.Forms.Label
        Me.PnRight = New System.Windows.Forms.Label
        Me.PnLeft = New System.Windows.Forms.Label
        Me.PnBottom = New System.Windows.Forms.Label
        Me.PnTop2 = New System.Windows.Forms.Label
        Me.PnLeft2 = New System.Windows.Forms.Panel
        Me.GBProduct = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtInventorySecurityLimit = New UserCtr.NumBerTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkFix = New System.Windows.Forms.CheckBox
        Me.txtFixPrice = New UserCtr.NumBerTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMaxPrice = New UserCtr.NumBerTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPinyin = New UserCtr.ListTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbCurrency = New System.Windows.Forms.ComboBox
        Me.txtPrice1 = New UserCtr.NumBerTextBox
        Me.txtPrice2 = New UserCtr.NumBerTextBox
        Me.txtPrice3 = New UserCtr.NumBerTextBox
        Me.txtMinPrice = New UserCtr.NumBerTextBox
        Me.lblUnitPrice = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDimension = New System.Windows.Forms.Label
        Me.txtSkuCode = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtKeyword = New System.Windows.Forms.TextBox
        Me.lblKeyword = New System.Windows.Forms.Label
        Me.txtCode = New UserCtr.NumBerTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnLast = New System.Windows.Forms.Button
        Me.btnFinish = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnHome = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.PnRight2 = New System.Windows.Forms.Panel
        Me.Button12 = New System.Windows.Forms.Label
        Me.cbGroupLV1 = New System.Windows.Forms.ComboBox
        Me.lblGroupLV1 = New System.Windows.Forms.Label
        Me.cbSearchOrdeBy = New System.Windows.Forms.ComboBox
        Me.LsvProduct = New System.Windows.Forms.ListView
        Me.colCODE = New System.Windows.Forms.ColumnHeader
        Me.CLPRODUCTNAME = New System.Windows.Forms.ColumnHeader
        Me.CLCurrency = New System.Windows.Forms.ColumnHeader
        Me.CLPRICE1 = New System.Windows.Forms.ColumnHeader
        Me.CLPRICE3 = New System.Windows.Forms.ColumnHeader
        Me.CLPRICE2 = New System.Windows.Forms.ColumnHeader
        Me.CLINVENTORY = New System.Windows.Forms.ColumnHeader
        Me.Button4 = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.CMProductList = New System.Windows.Forms.ContextMenuStrip(Me.hpc)
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviousProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NextProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddPhotoToProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NhanphimZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        ' Layout is suspended on every container before children are added and placed, so the many
        ' Location, Size and Dock assignments do not each start a layout pass. Each call is paired
        ' with a ResumeLayout at the end, and one left unpaired would keep that container's layout
        ' frozen.
        Me.PnHeader.SuspendLayout()
        Me.PnLeft2.SuspendLayout()
        Me.GBProduct.SuspendLayout()
        Me.PnRight2.SuspendLayout()
        Me.CMProductList.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnHeader
        '
        Me.PnHeader.BackColor = System.Drawing.Color.Transparent
        ' PnTop is a Label, not a panel, and shows the screen heading inside the header strip.
        Me.PnHeader.Controls.Add(Me.PnTop)
        ' With Dock set, docking recomputes Location; only Height counts for Top and Bottom
        ' docking, only Width for Left and Right. The header lands at (6, 6), under the 6 px top
        ' strip and between the side strips, 918 - 6 - 6 = 906 wide.
        Me.PnHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnHeader.Location = New System.Drawing.Point(6, 6)
        Me.PnHeader.Name = "PnHeader"
        Me.PnHeader.Size = New System.Drawing.Size(906, 29)
        Me.PnHeader.TabIndex = 13
        '
        'PnTop
        '
        Me.PnTop.BackColor = System.Drawing.Color.Transparent
        Me.PnTop.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnTop.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.PnTop.Location = New System.Drawing.Point(2, 2)
        Me.PnTop.Name = "PnTop"
        Me.PnTop.Size = New System.Drawing.Size(902, 26)
        Me.PnTop.TabIndex = 0
        Me.PnTop.Text = "PRODUCT LIST"
        Me.PnTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnRight
        '
        Me.PnRight.BackColor = System.Drawing.Color.LightBlue
        ' PnRight, PnLeft, PnBottom and PnTop2 are 6 px Labels that form a coloured frame. The
        ' side strips are 572 - 6 - 6 = 560 tall because the top and bottom strips dock before
        ' them.
        Me.PnRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnRight.Location = New System.Drawing.Point(912, 6)
        Me.PnRight.Name = "PnRight"
        Me.PnRight.Size = New System.Drawing.Size(6, 560)
        Me.PnRight.TabIndex = 12
        '
        'PnLeft
        '
        Me.PnLeft.BackColor = System.Drawing.Color.LightBlue
        Me.PnLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnLeft.Location = New System.Drawing.Point(0, 6)
        Me.PnLeft.Name = "PnLeft"
        Me.PnLeft.Size = New System.Drawing.Size(6, 560)
        Me.PnLeft.TabIndex = 11
        '
        'PnBottom
        '
        Me.PnBottom.BackColor = System.Drawing.Color.LightBlue
        Me.PnBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnBottom.Location = New System.Drawing.Point(0, 566)
        Me.PnBottom.Name = "PnBottom"
        Me.PnBottom.Size = New System.Drawing.Size(918, 6)
        Me.PnBottom.TabIndex = 10
        '
        'PnTop2
        '
        Me.PnTop2.BackColor = System.Drawing.Color.LightBlue
        Me.PnTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnTop2.Location = New System.Drawing.Point(0, 0)
        Me.PnTop2.Name = "PnTop2"
        Me.PnTop2.Size = New System.Drawing.Size(918, 6)
        Me.PnTop2.TabIndex = 9
        '
        'PnLeft2
        '
        Me.PnLeft2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PnLeft2.BackColor = System.Drawing.Color.Transparent
        Me.PnLeft2.Controls.Add(Me.GBProduct)
        ' y 310 puts the edit panel just below the navigation row, which spans y 284 to 308; the
        ' list above ends at 31 + 245 = 276.
        Me.PnLeft2.Location = New System.Drawing.Point(194, 310)
        Me.PnLeft2.Name = "PnLeft2"
        Me.PnLeft2.Size = New System.Drawing.Size(537, 215)
        Me.PnLeft2.TabIndex = 1
        '
        'GBProduct
        '
        Me.GBProduct.BackColor = System.Drawing.Color.Transparent
        Me.GBProduct.Controls.Add(Me.Label19)
        Me.GBProduct.Controls.Add(Me.Label18)
        Me.GBProduct.Controls.Add(Me.txtInventorySecurityLimit)
        Me.GBProduct.Controls.Add(Me.Label6)
        Me.GBProduct.Controls.Add(Me.chkFix)
        Me.GBProduct.Controls.Add(Me.txtFixPrice)
        Me.GBProduct.Controls.Add(Me.Label10)
        Me.GBProduct.Controls.Add(Me.Label5)
        Me.GBProduct.Controls.Add(Me.txtMaxPrice)
        Me.GBProduct.Controls.Add(Me.Label17)
        Me.GBProduct.Controls.Add(Me.Label16)
        Me.GBProduct.Controls.Add(Me.Label15)
        Me.GBProduct.Controls.Add(Me.Label14)
        Me.GBProduct.Controls.Add(Me.txtPinyin)
        Me.GBProduct.Controls.Add(Me.Label4)
        Me.GBProduct.Controls.Add(Me.cbCurrency)
        Me.GBProduct.Controls.Add(Me.txtPrice1)
        Me.GBProduct.Controls.Add(Me.txtPrice2)
        Me.GBProduct.Controls.Add(Me.txtPrice3)
        Me.GBProduct.Controls.Add(Me.txtMinPrice)
        Me.GBProduct.Controls.Add(Me.lblUnitPrice)
        Me.GBProduct.Controls.Add(Me.Label25)
        Me.GBProduct.Controls.Add(Me.txtStatus)
        Me.GBProduct.Controls.Add(Me.Label26)
        Me.GBProduct.Controls.Add(Me.Label30)
        Me.GBProduct.Controls.Add(Me.lblStatus)
        Me.GBProduct.Controls.Add(Me.txtDescription)
        Me.GBProduct.Controls.Add(Me.lblDimension)
        Me.GBProduct.Controls.Add(Me.txtSkuCode)
        Me.GBProduct.Controls.Add(Me.Label7)
        Me.GBProduct.Controls.Add(Me.txtKeyword)
        Me.GBProduct.Controls.Add(Me.lblKeyword)
        Me.GBProduct.Controls.Add(Me.txtCode)
        Me.GBProduct.Controls.Add(Me.Label27)
        Me.GBProduct.Controls.Add(Me.txtProductName)
        Me.GBProduct.Controls.Add(Me.Label28)
        Me.GBProduct.Controls.Add(Me.Label29)
        ' Font and ForeColor pass down to children that do not set their own. That is why each
        ' child below sets its own font style and Black explicitly instead of inheriting bold
        ' DarkCyan. chkFix sets neither, so it shows bold and DarkCyan.
        Me.GBProduct.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBProduct.ForeColor = System.Drawing.Color.DarkCyan
        Me.GBProduct.Location = New System.Drawing.Point(17, 2)
        Me.GBProduct.Name = "GBProduct"
        Me.GBProduct.Size = New System.Drawing.Size(506, 211)
        Me.GBProduct.TabIndex = 0
        ' The frame itself is no tab stop, so Tab moves straight into its children.
        Me.GBProduct.TabStop = False
        Me.GBProduct.Text = "Product"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        ' The ":" labels (Label19, Label18, Label5, Label16) carry nothing but their position;
        ' they set Bold explicitly to match the group box.
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(250, 164)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 14)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = ":"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(250, 143)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(11, 14)
        Me.Label18.TabIndex = 64
        Me.Label18.Text = ":"
        '
        'txtInventorySecurityLimit
        '
        Me.txtInventorySecurityLimit.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInventorySecurityLimit.ForeColor = System.Drawing.Color.Black
        ' txtInventorySecurityLimit is the field on the row of Label6, "Warning of stocks" (y 158
        ' and 162).
        Me.txtInventorySecurityLimit.Location = New System.Drawing.Point(116, 158)
        Me.txtInventorySecurityLimit.Name = "txtInventorySecurityLimit"
        Me.txtInventorySecurityLimit.Size = New System.Drawing.Size(128, 22)
        Me.txtInventorySecurityLimit.TabIndex = 7
        Me.txtInventorySecurityLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(7, 162)
        Me.Label6.Name = "Label6"
        ' Label6 is not AutoSize, so text longer than 104 px is cut off rather than widening the
        ' label. lblUnitPrice (104 px) and Label25 (99 px) behave the same.
        Me.Label6.Size = New System.Drawing.Size(104, 14)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "Warning of stocks"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFix
        '
        Me.chkFix.AutoSize = True
        Me.chkFix.Location = New System.Drawing.Point(371, 161)
        Me.chkFix.Name = "chkFix"
        ' AutoSize is on, so this 416 px width is replaced by one measured from the text when
        ' layout runs.
        Me.chkFix.Size = New System.Drawing.Size(416, 18)
        Me.chkFix.TabIndex = 61
        Me.chkFix.Text = "Constrain Price"
        Me.chkFix.UseVisualStyleBackColor = True
        Me.chkFix.Visible = False
        '
        'txtFixPrice
        '
        Me.txtFixPrice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFixPrice.ForeColor = System.Drawing.Color.Black
        ' txtFixPrice shares the y 116 row with txtPrice1, to the right of Label10.
        Me.txtFixPrice.Location = New System.Drawing.Point(335, 116)
        Me.txtFixPrice.MaxLength = 20
        Me.txtFixPrice.Name = "txtFixPrice"
        Me.txtFixPrice.Size = New System.Drawing.Size(73, 22)
        Me.txtFixPrice.TabIndex = 8
        Me.txtFixPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(258, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 14)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Vàn dh phi"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(305, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 14)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = ":"
        '
        'txtMaxPrice
        '
        Me.txtMaxPrice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxPrice.ForeColor = System.Drawing.Color.Black
        ' txtMaxPrice is the upper end of a range row at y 90 to 93. Label15 shows a fixed "0" as
        ' the lower end and Label17 "To" sits between them, so the row has no lower-bound input.
        Me.txtMaxPrice.Location = New System.Drawing.Point(206, 90)
        Me.txtMaxPrice.Name = "txtMaxPrice"
        Me.txtMaxPrice.Size = New System.Drawing.Size(93, 22)
        Me.txtMaxPrice.TabIndex = 11
        Me.txtMaxPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(188, 93)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 14)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "To"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(127, 93)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(11, 14)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = ":"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(113, 93)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(14, 14)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 14)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Tr giá  bnh"
        '
        'txtPinyin
        '
        Me.txtPinyin.DisplayMember = Nothing
        Me.txtPinyin.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPinyin.ForeColor = System.Drawing.Color.Black
        Me.txtPinyin.HeightOfList = 100
        Me.txtPinyin.Location = New System.Drawing.Point(116, 64)
        Me.txtPinyin.MaxLength = 20
        Me.txtPinyin.Name = "txtPinyin"
        Me.txtPinyin.Size = New System.Drawing.Size(128, 22)
        Me.txtPinyin.TabIndex = 3
        Me.txtPinyin.ValueMember = String.Empty
        Me.txtPinyin.WidthOfList = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(7, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "PRODUCT:"
        '
        'cbCurrency
        '
        Me.cbCurrency.DropDownHeight = 150
        ' DropDownList allows only entries already in Items and accepts no typed text.
        ' SelectedIndex is -1 until something is chosen, and stays -1 while Items is empty.
        Me.cbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' 145 is less than the box's 154 px width, and the drop-down list is never narrower than
        ' its combo box, so it opens 154 px wide.
        Me.cbCurrency.DropDownWidth = 145
        Me.cbCurrency.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCurrency.ForeColor = System.Drawing.Color.Black
        Me.cbCurrency.FormattingEnabled = True
        ' IntegralHeight False lets the list be exactly 150 px tall instead of snapping to a whole
        ' number of rows.
        Me.cbCurrency.IntegralHeight = False
        ' cbCurrency sits beside Label28 "GRUP/TYPE:" (y 20 and 26), whatever its name suggests.
        Me.cbCurrency.Location = New System.Drawing.Point(335, 20)
        Me.cbCurrency.Name = "cbCurrency"
        Me.cbCurrency.Size = New System.Drawing.Size(154, 22)
        Me.cbCurrency.TabIndex = 1
        '
        'txtPrice1
        '
        Me.txtPrice1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice1.ForeColor = System.Drawing.Color.Black
        ' txtPrice1 is the field beside Label30 "PRICE 3" (y 116 and 121).
        Me.txtPrice1.Location = New System.Drawing.Point(116, 116)
        Me.txtPrice1.Name = "txtPrice1"
        Me.txtPrice1.Size = New System.Drawing.Size(128, 22)
        Me.txtPrice1.TabIndex = 5
        Me.txtPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrice2
        '
        Me.txtPrice2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice2.ForeColor = System.Drawing.Color.Black
        ' txtPrice2 is the field beside Label25 "Qty for volume price" (y 179 and 183).
        Me.txtPrice2.Location = New System.Drawing.Point(116, 179)
        Me.txtPrice2.Name = "txtPrice2"
        Me.txtPrice2.Size = New System.Drawing.Size(128, 22)
        Me.txtPrice2.TabIndex = 9
        Me.txtPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrice3
        '
        Me.txtPrice3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice3.ForeColor = System.Drawing.Color.Black
        ' txtPrice3 is hidden and starts at x 592, past the group box's 506 px width, so setting
        ' Visible alone would still leave it clipped. txtSkuCode, Label7 and Label26 lie out there
        ' too, and txtCode and Label27 run over the right edge (452 to 515). Hidden controls stay
        ' in the control tree, so their Text can still be read and written.
        Me.txtPrice3.Location = New System.Drawing.Point(592, 170)
        Me.txtPrice3.Name = "txtPrice3"
        Me.txtPrice3.Size = New System.Drawing.Size(31, 22)
        Me.txtPrice3.TabIndex = 12
        Me.txtPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrice3.Visible = False
        '
        'txtMinPrice
        '
        Me.txtMinPrice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinPrice.ForeColor = System.Drawing.Color.Black
        ' txtMinPrice is the field beside lblUnitPrice "Units Price" (y 137 and 141).
        Me.txtMinPrice.Location = New System.Drawing.Point(116, 137)
        Me.txtMinPrice.Name = "txtMinPrice"
        Me.txtMinPrice.Size = New System.Drawing.Size(128, 22)
        Me.txtMinPrice.TabIndex = 6
        Me.txtMinPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitPrice.ForeColor = System.Drawing.Color.Black
        Me.lblUnitPrice.Location = New System.Drawing.Point(7, 141)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Size = New System.Drawing.Size(104, 14)
        Me.lblUnitPrice.TabIndex = 4
        Me.lblUnitPrice.Text = "Units Price"
        Me.lblUnitPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(7, 183)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 14)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Qty for volume price"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStatus
        '
        Me.txtStatus.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.ForeColor = System.Drawing.Color.Black
        Me.txtStatus.Location = New System.Drawing.Point(335, 64)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(154, 22)
        Me.txtStatus.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(517, 175)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(69, 14)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Volume quo"
        Me.Label26.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(8, 121)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 14)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "PRICE 3"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Location = New System.Drawing.Point(258, 67)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(58, 14)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "Tnh trng"
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.Color.Black
        ' txtDescription is the field beside lblDimension "Dimation" (y 179 and 183).
        Me.txtDescription.Location = New System.Drawing.Point(335, 179)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(154, 22)
        Me.txtDescription.TabIndex = 10
        '
        'lblDimension
        '
        Me.lblDimension.AutoSize = True
        Me.lblDimension.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimension.ForeColor = System.Drawing.Color.Black
        Me.lblDimension.Location = New System.Drawing.Point(263, 183)
        Me.lblDimension.Name = "lblDimension"
        Me.lblDimension.Size = New System.Drawing.Size(48, 14)
        Me.lblDimension.TabIndex = 4
        Me.lblDimension.Text = "Dimation"
        '
        'txtSkuCode
        '
        Me.txtSkuCode.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkuCode.ForeColor = System.Drawing.Color.Black
        Me.txtSkuCode.Location = New System.Drawing.Point(592, 193)
        Me.txtSkuCode.Name = "txtSkuCode"
        Me.txtSkuCode.Size = New System.Drawing.Size(31, 22)
        Me.txtSkuCode.TabIndex = 14
        Me.txtSkuCode.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(517, 196)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 14)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "SKU Code"
        Me.Label7.Visible = False
        '
        'txtKeyword
        '
        Me.txtKeyword.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeyword.ForeColor = System.Drawing.Color.Black
        Me.txtKeyword.Location = New System.Drawing.Point(116, 43)
        Me.txtKeyword.Name = "txtKeyword"
        ' 373 px makes txtKeyword end at x 489, the same right edge as cbCurrency (335 + 154).
        Me.txtKeyword.Size = New System.Drawing.Size(373, 22)
        Me.txtKeyword.TabIndex = 2
        '
        'lblKeyword
        '
        Me.lblKeyword.AutoSize = True
        Me.lblKeyword.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeyword.ForeColor = System.Drawing.Color.Black
        Me.lblKeyword.Location = New System.Drawing.Point(8, 46)
        Me.lblKeyword.Name = "lblKeyword"
        Me.lblKeyword.Size = New System.Drawing.Size(60, 14)
        Me.lblKeyword.TabIndex = 2
        Me.lblKeyword.Text = "Keyword:"
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.ForeColor = System.Drawing.Color.Black
        Me.txtCode.Location = New System.Drawing.Point(488, 175)
        Me.txtCode.MaxLength = 20
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(23, 22)
        Me.txtCode.TabIndex = 13
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCode.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(452, 178)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 14)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Product ID"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label27.Visible = False
        '
        'txtProductName
        '
        Me.txtProductName.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProductName.ForeColor = System.Drawing.Color.Black
        ' txtProductName is the field beside Label29 "Code:" (y 22 and 23). Its 50-character
        ' MaxLength limits only typing and pasting; Text assigned from code is not cut.
        Me.txtProductName.Location = New System.Drawing.Point(116, 22)
        Me.txtProductName.MaxLength = 50
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(128, 22)
        ' Tab runs through the group box by TabIndex 0 to 11: txtProductName, cbCurrency,
        ' txtKeyword, txtPinyin, txtStatus, txtPrice1, txtMinPrice, txtInventorySecurityLimit,
        ' txtFixPrice, txtPrice2, txtDescription, then txtMaxPrice last, although it sits
        ' mid-form. Labels and the hidden controls at 12 to 14 are skipped.
        Me.txtProductName.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(257, 26)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 14)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "GRUP/TYPE:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(8, 23)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 14)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Code:"
        '
        'btnClose
        '
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        ' btnClose and btnHelp sit at the top right, ending at 805 + 94 = 899, the list's right
        ' edge (6 + 893).
        Me.btnClose.Location = New System.Drawing.Point(805, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 24)
        Me.btnClose.TabIndex = 69
        ' Tags are strings. btnClose, btnHelp, btnPrevious and Button4 all hold "0", btnHome "1",
        ' and btnNext and btnLast both "2"; btnFinish has none, so its Tag is Nothing. Code that
        ' branches on Tag alone cannot tell buttons with the same value apart.
        Me.btnClose.Tag = "0"
        Me.btnClose.Text = "Close(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Location = New System.Drawing.Point(711, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(91, 24)
        Me.btnHelp.TabIndex = 68
        Me.btnHelp.Tag = "0"
        Me.btnHelp.Text = "Help(&E)"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        Me.btnLast.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLast.ForeColor = System.Drawing.Color.Black
        ' The navigation row is packed with 1 px gaps: btnPrevious ends at 326 + 75 = 401, then
        ' btnHome starts at 402, btnNext at 474, btnLast at 546 and btnFinish at 618, running to
        ' 698. Widening one button means shifting every button to its right.
        Me.btnLast.Location = New System.Drawing.Point(546, 284)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(71, 24)
        Me.btnLast.TabIndex = 21
        Me.btnLast.Tag = "2"
        Me.btnLast.Text = "Last>>"
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'btnFinish
        '
        Me.btnFinish.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinish.ForeColor = System.Drawing.Color.Black
        Me.btnFinish.Location = New System.Drawing.Point(618, 284)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(80, 24)
        Me.btnFinish.TabIndex = 22
        Me.btnFinish.Text = "Finish(&N)"
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Location = New System.Drawing.Point(474, 284)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(71, 24)
        Me.btnNext.TabIndex = 20
        Me.btnNext.Tag = "2"
        Me.btnNext.Text = "Next>>"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnHome
        '
        Me.btnHome.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.ForeColor = System.Drawing.Color.Black
        Me.btnHome.Location = New System.Drawing.Point(402, 284)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(71, 24)
        Me.btnHome.TabIndex = 19
        Me.btnHome.Tag = "1"
        Me.btnHome.Text = "Home"
        Me.btnHome.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.ForeColor = System.Drawing.Color.Black
        Me.btnPrevious.Location = New System.Drawing.Point(326, 284)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(75, 24)
        Me.btnPrevious.TabIndex = 18
        Me.btnPrevious.Tag = "0"
        Me.btnPrevious.Text = "<<Previous"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'PnRight2
        '
        Me.PnRight2.BackColor = System.Drawing.Color.Transparent
        ' Controls added earlier sit higher in z-order, so PnLeft2, added fifth, draws over any
        ' later-added control its bounds overlap, such as Button4 at (288, 445). PnLeft2 and
        ' cbSearchOrdeBy share TabIndex 1, and that tie is settled by this order.
        Me.PnRight2.Controls.Add(Me.Button12)
        Me.PnRight2.Controls.Add(Me.btnClose)
        Me.PnRight2.Controls.Add(Me.btnHelp)
        Me.PnRight2.Controls.Add(Me.cbGroupLV1)
        Me.PnRight2.Controls.Add(Me.PnLeft2)
        Me.PnRight2.Controls.Add(Me.lblGroupLV1)
        Me.PnRight2.Controls.Add(Me.cbSearchOrdeBy)
        Me.PnRight2.Controls.Add(Me.LsvProduct)
        Me.PnRight2.Controls.Add(Me.Button4)
        Me.PnRight2.Controls.Add(Me.txtSearch)
        Me.PnRight2.Controls.Add(Me.btnLast)
        Me.PnRight2.Controls.Add(Me.btnPrevious)
        Me.PnRight2.Controls.Add(Me.btnHome)
        Me.PnRight2.Controls.Add(Me.btnNext)
        Me.PnRight2.Controls.Add(Me.btnFinish)
        ' Docked Left at width 906, PnRight2 fills exactly the space between the 6 px side strips.
        ' Its height, 572 - 6 - 29 - 6 = 531, is what remains under the header.
        Me.PnRight2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnRight2.Location = New System.Drawing.Point(6, 35)
        Me.PnRight2.Name = "PnRight2"
        Me.PnRight2.Size = New System.Drawing.Size(906, 531)
        Me.PnRight2.TabIndex = 0
        '
        'Button12
        '
        Me.Button12.AutoSize = True
        Me.Button12.BackColor = System.Drawing.Color.Transparent
        Me.Button12.ForeColor = System.Drawing.Color.Black
        Me.Button12.Location = New System.Drawing.Point(305, 10)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(56, 14)
        Me.Button12.TabIndex = 70
        Me.Button12.Text = "Hide Info"
        '
        'cbGroupLV1
        '
        Me.cbGroupLV1.DropDownHeight = 150
        Me.cbGroupLV1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' 208 is wider than the box's 162 px, so this list opens wider than the box.
        Me.cbGroupLV1.DropDownWidth = 208
        Me.cbGroupLV1.FormattingEnabled = True
        Me.cbGroupLV1.IntegralHeight = False
        Me.cbGroupLV1.Location = New System.Drawing.Point(107, 6)
        Me.cbGroupLV1.Name = "cbGroupLV1"
        Me.cbGroupLV1.Size = New System.Drawing.Size(162, 22)
        Me.cbGroupLV1.TabIndex = 4
        '
        'lblGroupLV1
        '
        Me.lblGroupLV1.AutoSize = True
        Me.lblGroupLV1.BackColor = System.Drawing.Color.Transparent
        Me.lblGroupLV1.ForeColor = System.Drawing.Color.Black
        Me.lblGroupLV1.Location = New System.Drawing.Point(4, 9)
        Me.lblGroupLV1.Name = "lblGroupLV1"
        Me.lblGroupLV1.Size = New System.Drawing.Size(70, 14)
        Me.lblGroupLV1.TabIndex = 4
        Me.lblGroupLV1.Text = "GRUP/TYPE:"
        '
        'cbSearchOrdeBy
        '
        Me.cbSearchOrdeBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSearchOrdeBy.FormattingEnabled = True
        Me.cbSearchOrdeBy.Location = New System.Drawing.Point(366, 6)
        Me.cbSearchOrdeBy.Name = "cbSearchOrdeBy"
        Me.cbSearchOrdeBy.Size = New System.Drawing.Size(117, 22)
        Me.cbSearchOrdeBy.TabIndex = 1
        '
        'LsvProduct
        '
        Me.LsvProduct.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCODE, Me.CLPRODUCTNAME, Me.CLCurrency, Me.CLPRICE1, Me.CLPRICE3, Me.CLPRICE2, Me.CLINVENTORY})
        Me.LsvProduct.FullRowSelect = True
        Me.LsvProduct.GridLines = True
        Me.LsvProduct.Location = New System.Drawing.Point(6, 31)
        ' SelectedItems holds one item or none, so handlers must check Count before reading
        ' SelectedItems(0).
        Me.LsvProduct.MultiSelect = False
        Me.LsvProduct.Name = "LsvProduct"
        Me.LsvProduct.Size = New System.Drawing.Size(893, 245)
        Me.LsvProduct.TabIndex = 0
        Me.LsvProduct.UseCompatibleStateImageBehavior = False
        Me.LsvProduct.View = System.Windows.Forms.View.Details
        '
        'colCODE
        '
        Me.colCODE.Tag = "Code"
        Me.colCODE.Text = "PRODUCT CODE"
        Me.colCODE.Width = 100
        '
        'CLPRODUCTNAME
        '
        Me.CLPRODUCTNAME.Tag = "FullName"
        Me.CLPRODUCTNAME.Text = "PRODUCT NAME"
        Me.CLPRODUCTNAME.Width = 200
        '
        'CLCurrency
        '
        Me.CLCurrency.Text = "CURRENCY CODE"
        Me.CLCurrency.Width = 150
        '
        'CLPRICE1
        '
        Me.CLPRICE1.Text = "UNIT"
        Me.CLPRICE1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CLPRICE1.Width = 70
        '
        'CLPRICE3
        '
        Me.CLPRICE3.Text = "PRICE 3"
        Me.CLPRICE3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CLPRICE3.Width = 100
        '
        'CLPRICE2
        '
        Me.CLPRICE2.Text = "PRICE 02"
        Me.CLPRICE2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CLPRICE2.Width = 100
        '
        'CLINVENTORY
        '
        Me.CLINVENTORY.Text = "PRICE TAG"
        Me.CLINVENTORY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CLINVENTORY.Width = 100
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(288, 445)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 24)
        Me.Button4.TabIndex = 3
        Me.Button4.Tag = "0"
        Me.Button4.Text = "Search Product"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(485, 6)
        Me.txtSearch.MaxLength = 1000
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(144, 22)
        Me.txtSearch.TabIndex = 2
        '
        'CMProductList
        '
        Me.CMProductList.DropShadowEnabled = False
        Me.CMProductList.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CMProductList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenProductToolStripMenuItem, Me.SaveProductToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.PreviousProductToolStripMenuItem, Me.NextProductToolStripMenuItem, Me.SearchProductToolStripMenuItem, Me.ViewProductToolStripMenuItem, Me.EditProductToolStripMenuItem, Me.AddPhotoToProductToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem5, Me.ToolStripMenuItem11, Me.ToolStripMenuItem1, Me.NhanphimZToolStripMenuItem})
        ' The strip's Name, "ContextMenuStrip1", differs from the field name CMProductList, so a
        ' lookup by Name has to use the former.
        Me.CMProductList.Name = "ContextMenuStrip1"
        ' 334 px is 15 items of 22 px (330) plus 4 px of border; adding or removing an item
        ' changes this.
        Me.CMProductList.Size = New System.Drawing.Size(191, 334)
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        ' All fifteen shortcut combinations are distinct, so a new item needs an unused one. Keys
        ' and texts follow these assignments, not the field names. SaveProductToolStripMenuItem
        ' gets Ctrl+D and DeleteToolStripMenuItem gets Ctrl+Y. AddPhotoToProductToolStripMenuItem
        ' reads "Save and View Details" on Ctrl+S.
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'OpenProductToolStripMenuItem
        '
        Me.OpenProductToolStripMenuItem.Name = "OpenProductToolStripMenuItem"
        Me.OpenProductToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.OpenProductToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.OpenProductToolStripMenuItem.Text = "Open Product"
        '
        'SaveProductToolStripMenuItem
        '
        Me.SaveProductToolStripMenuItem.Name = "SaveProductToolStripMenuItem"
        Me.SaveProductToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.SaveProductToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SaveProductToolStripMenuItem.Text = "Save Product"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete Product"
        '
        'PreviousProductToolStripMenuItem
        '
        Me.PreviousProductToolStripMenuItem.Name = "PreviousProductToolStripMenuItem"
        Me.PreviousProductToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.PreviousProductToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PreviousProductToolStripMenuItem.Text = "Previous Product"
        '
        'NextProductToolStripMenuItem
        '
        Me.NextProductToolStripMenuItem.Name = "NextProductToolStripMenuItem"
        Me.NextProductToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.NextProductToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.NextProductToolStripMenuItem.Text = "Next Product"
        '
        'SearchProductToolStripMenuItem
        '
        Me.SearchProductToolStripMenuItem.Name = "SearchProductToolStripMenuItem"
        Me.SearchProductToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.SearchProductToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SearchProductToolStripMenuItem.Text = "Search Product"
        '
        'ViewProductToolStripMenuItem
        '
        Me.ViewProductToolStripMenuItem.Name = "ViewProductToolStripMenuItem"
        Me.ViewProductToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ViewProductToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ViewProductToolStripMenuItem.Text = "View Product Details"
        '
        'EditProductToolStripMenuItem
        '
        Me.EditProductToolStripMenuItem.Name = "EditProductToolStripMenuItem"
        Me.EditProductToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.EditProductToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EditProductToolStripMenuItem.Text = "Edit Product"
        '
        'AddPhotoToProductToolStripMenuItem
        '
        Me.AddPhotoToProductToolStripMenuItem.Name = "AddPhotoToProductToolStripMenuItem"
        Me.AddPhotoToProductToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.AddPhotoToProductToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AddPhotoToProductToolStripMenuItem.Text = "Save and View Details"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem3.Text = "Cancel"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem5.Text = "Save and New"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem11.Text = "View Price List"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem1.Text = "View Form Duplicate"
        '
        'NhanphimZToolStripMenuItem
        '
        Me.NhanphimZToolStripMenuItem.Name = "NhanphimZToolStripMenuItem"
        Me.NhanphimZToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.NhanphimZToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.NhanphimZToolStripMenuItem.Text = "Product List Movement"
        '
        'frmProductList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(918, 572)
        ' Docking is applied from the last control in Controls to the first. PnTop2 takes the top
        ' 6 px and PnBottom the bottom 6 px. PnLeft and PnRight take the sides between them,
        ' PnHeader the next 29 px under the top strip, and PnRight2 the left of what remains.
        ' Reordering these Add calls changes which strip owns the corners.
        Me.Controls.Add(Me.PnRight2)
        Me.Controls.Add(Me.PnHeader)
        Me.Controls.Add(Me.PnRight)
        Me.Controls.Add(Me.PnLeft)
        Me.Controls.Add(Me.PnBottom)
        Me.Controls.Add(Me.PnTop2)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' A fixed border and no maximize box keep the client area at 918 x 572, which the frame
        ' strips and docked panel sizes above depend on.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmProductList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ' The title bar shows "frmProductList"; the visible heading is PnTop's "PRODUCT LIST".
        Me.Text = "frmProductList"
        Me.PnHeader.ResumeLayout(False)
        Me.PnLeft2.ResumeLayout(False)
        Me.GBProduct.ResumeLayout(False)
        ' Only GBProduct and PnRight2 get an explicit PerformLayout after resuming. They hold
        ' AutoSize labels and the check box, whose sizes are measured during layout. The other
        ' containers, and the form itself, resume with False and wait for the next layout pass.
        Me.GBProduct.PerformLayout()
        Me.PnRight2.ResumeLayout(False)
        Me.PnRight2.PerformLayout()
        Me.CMProductList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
