Partial Class frmProductList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        ' Builds the whole screen when the constructors call it.
        ' DebuggerStepThrough makes Step Into pass over this method. The components container has to
        ' exist before cMenuShortKey, which is constructed with it further down.
        Me.components = New System.ComponentModel.Container
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblProductList = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.panRight = New System.Windows.Forms.Panel
        Me.grpDetailInfo = New System.Windows.Forms.GroupBox
        Me.lblUnit2 = New System.Windows.Forms.Label
        Me.lblUnit1 = New System.Windows.Forms.Label
        Me.txtMinQuantity = New UserCtr.NumBerTextBox
        Me.lblMinQuantity = New System.Windows.Forms.Label
        Me.chk = New System.Windows.Forms.CheckBox
        Me.txtProfitRate = New UserCtr.NumBerTextBox
        Me.lblProfitRate = New System.Windows.Forms.Label
        Me.lblUnit2_value = New System.Windows.Forms.Label
        Me.txtMaxQuantity = New UserCtr.NumBerTextBox
        Me.lblRate = New System.Windows.Forms.Label
        Me.lblEquals = New System.Windows.Forms.Label
        Me.lblUnit1_value = New System.Windows.Forms.Label
        Me.lblMaxQuantity = New System.Windows.Forms.Label
        Me.txtUnit = New UserCtr.ListTextBox
        Me.lblUnit = New System.Windows.Forms.Label
        Me.cboCategories = New System.Windows.Forms.ComboBox
        Me.txtBuyPrice = New UserCtr.NumBerTextBox
        Me.txtSalePrice = New UserCtr.NumBerTextBox
        Me.txtSalePrice2 = New UserCtr.NumBerTextBox
        Me.txtTaxRate = New UserCtr.NumBerTextBox
        Me.lblTaxRate = New System.Windows.Forms.Label
        Me.lblSalePrice1 = New System.Windows.Forms.Label
        Me.txtSpec = New System.Windows.Forms.TextBox
        Me.lblSalePrice2 = New System.Windows.Forms.Label
        Me.lblBuyPrice = New System.Windows.Forms.Label
        Me.lblSpec = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.txtOtherName = New System.Windows.Forms.TextBox
        Me.lblOtherName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblProductName = New System.Windows.Forms.Label
        Me.txtQuantityRate = New UserCtr.NumBerTextBox
        Me.lbl1 = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.lblProductID = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnExportExcel = New System.Windows.Forms.Button
        Me.btnImportExcel = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.panLeft = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCategoriesFilter = New System.Windows.Forms.ComboBox
        Me.lblProductList__ = New System.Windows.Forms.Label
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.lsvProductList = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colCate = New System.Windows.Forms.ColumnHeader
        Me.colUnit = New System.Windows.Forms.ColumnHeader
        Me.colBuyPrice = New System.Windows.Forms.ColumnHeader
        Me.colSalePrice1 = New System.Windows.Forms.ColumnHeader
        Me.colSalePrice2 = New System.Windows.Forms.ColumnHeader
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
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
        ' Layout is suspended on every container before children are added and placed, so the many
        ' Location, Size and Dock assignments do not each start a layout pass. Each call is paired
        ' with a ResumeLayout at the end, and one left unpaired would keep that container's layout
        ' frozen.
        Me.panTop.SuspendLayout()
        Me.panRight.SuspendLayout()
        Me.grpDetailInfo.SuspendLayout()
        Me.panLeft.SuspendLayout()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnHeader
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        ' PnTop is a Label, not a panel, and shows the screen heading inside the header strip.
        Me.panTop.Controls.Add(Me.lblProductList)
        ' With Dock set, docking recomputes Location; only Height counts for Top and Bottom
        ' docking, only Width for Left and Right. The header lands at (6, 6), under the 6 px top
        ' strip and between the side strips, 918 - 6 - 6 = 906 wide.
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(906, 29)
        Me.panTop.TabIndex = 13
        '
        'PnTop
        '
        Me.lblProductList.BackColor = System.Drawing.Color.Transparent
        Me.lblProductList.Font = New System.Drawing.Font("Times New Roman", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblProductList.Location = New System.Drawing.Point(2, 2)
        Me.lblProductList.Name = "lblProductList"
        Me.lblProductList.Size = New System.Drawing.Size(902, 26)
        Me.lblProductList.TabIndex = 0
        Me.lblProductList.Text = "PRODUCT LIST"
        Me.lblProductList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnRight
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        ' PnRight, PnLeft, PnBottom and PnTop2 are 6 px Labels that form a coloured frame. The
        ' side strips are 572 - 6 - 6 = 560 tall because the top and bottom strips dock before
        ' them.
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(912, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(6, 560)
        Me.Label1.TabIndex = 12
        '
        'PnLeft
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(0, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(6, 560)
        Me.Label2.TabIndex = 11
        '
        'PnBottom
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(0, 566)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(918, 6)
        Me.Label3.TabIndex = 10
        '
        'PnTop2
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(918, 6)
        Me.Label4.TabIndex = 9
        '
        'PnLeft2
        '
        Me.panRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panRight.BackColor = System.Drawing.Color.Transparent
        Me.panRight.Controls.Add(Me.grpDetailInfo)
        ' y 310 puts the edit panel just below the navigation row, which spans y 284 to 308; the
        ' list above ends at 31 + 245 = 276.
        Me.panRight.Location = New System.Drawing.Point(194, 310)
        Me.panRight.Name = "panRight"
        Me.panRight.Size = New System.Drawing.Size(537, 215)
        Me.panRight.TabIndex = 1
        '
        'GBProduct
        '
        Me.grpDetailInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpDetailInfo.Controls.Add(Me.lblUnit2)
        Me.grpDetailInfo.Controls.Add(Me.lblUnit1)
        Me.grpDetailInfo.Controls.Add(Me.txtMinQuantity)
        Me.grpDetailInfo.Controls.Add(Me.lblMinQuantity)
        Me.grpDetailInfo.Controls.Add(Me.chk)
        Me.grpDetailInfo.Controls.Add(Me.txtProfitRate)
        Me.grpDetailInfo.Controls.Add(Me.lblProfitRate)
        Me.grpDetailInfo.Controls.Add(Me.lblUnit2_value)
        Me.grpDetailInfo.Controls.Add(Me.txtMaxQuantity)
        Me.grpDetailInfo.Controls.Add(Me.lblRate)
        Me.grpDetailInfo.Controls.Add(Me.lblEquals)
        Me.grpDetailInfo.Controls.Add(Me.lblUnit1_value)
        Me.grpDetailInfo.Controls.Add(Me.lblMaxQuantity)
        Me.grpDetailInfo.Controls.Add(Me.txtUnit)
        Me.grpDetailInfo.Controls.Add(Me.lblUnit)
        Me.grpDetailInfo.Controls.Add(Me.cboCategories)
        Me.grpDetailInfo.Controls.Add(Me.txtBuyPrice)
        Me.grpDetailInfo.Controls.Add(Me.txtSalePrice)
        Me.grpDetailInfo.Controls.Add(Me.txtSalePrice2)
        Me.grpDetailInfo.Controls.Add(Me.txtTaxRate)
        Me.grpDetailInfo.Controls.Add(Me.lblTaxRate)
        Me.grpDetailInfo.Controls.Add(Me.lblSalePrice1)
        Me.grpDetailInfo.Controls.Add(Me.txtSpec)
        Me.grpDetailInfo.Controls.Add(Me.lblSalePrice2)
        Me.grpDetailInfo.Controls.Add(Me.lblBuyPrice)
        Me.grpDetailInfo.Controls.Add(Me.lblSpec)
        Me.grpDetailInfo.Controls.Add(Me.txtNote)
        Me.grpDetailInfo.Controls.Add(Me.lblNote)
        Me.grpDetailInfo.Controls.Add(Me.txtOtherName)
        Me.grpDetailInfo.Controls.Add(Me.lblOtherName)
        Me.grpDetailInfo.Controls.Add(Me.txtName)
        Me.grpDetailInfo.Controls.Add(Me.lblProductName)
        Me.grpDetailInfo.Controls.Add(Me.txtQuantityRate)
        Me.grpDetailInfo.Controls.Add(Me.lbl1)
        Me.grpDetailInfo.Controls.Add(Me.txtID)
        Me.grpDetailInfo.Controls.Add(Me.lblCategory)
        Me.grpDetailInfo.Controls.Add(Me.lblProductID)
        ' Font and ForeColor pass down to children that do not set their own. That is why each
        ' child below sets its own font style and Black explicitly instead of inheriting bold
        ' DarkCyan. chkFix sets neither, so it shows bold and DarkCyan.
        Me.grpDetailInfo.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailInfo.ForeColor = System.Drawing.Color.DarkCyan
        Me.grpDetailInfo.Location = New System.Drawing.Point(17, 2)
        Me.grpDetailInfo.Name = "grpDetailInfo"
        Me.grpDetailInfo.Size = New System.Drawing.Size(506, 211)
        Me.grpDetailInfo.TabIndex = 0
        ' The frame itself is no tab stop, so Tab moves straight into its children.
        Me.grpDetailInfo.TabStop = False
        Me.grpDetailInfo.Text = "Product"
        '
        'Label19
        '
        Me.lblUnit2.AutoSize = True
        ' The ":" labels (Label19, Label18, Label5, Label16) carry nothing but their position;
        ' they set Bold explicitly to match the group box.
        Me.lblUnit2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit2.ForeColor = System.Drawing.Color.Black
        Me.lblUnit2.Location = New System.Drawing.Point(250, 164)
        Me.lblUnit2.Name = "lblUnit2"
        Me.lblUnit2.Size = New System.Drawing.Size(11, 14)
        Me.lblUnit2.TabIndex = 65
        Me.lblUnit2.Text = ":"
        '
        'Label18
        '
        Me.lblUnit1.AutoSize = True
        Me.lblUnit1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit1.ForeColor = System.Drawing.Color.Black
        Me.lblUnit1.Location = New System.Drawing.Point(250, 143)
        Me.lblUnit1.Name = "lblUnit1"
        Me.lblUnit1.Size = New System.Drawing.Size(11, 14)
        Me.lblUnit1.TabIndex = 64
        Me.lblUnit1.Text = ":"
        '
        'txtInventorySecurityLimit
        '
        Me.txtMinQuantity.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinQuantity.ForeColor = System.Drawing.Color.Black
        ' txtInventorySecurityLimit is the field on the row of Label6, "Warning of stocks" (y 158
        ' and 162).
        Me.txtMinQuantity.Location = New System.Drawing.Point(116, 158)
        Me.txtMinQuantity.Name = "txtMinQuantity"
        Me.txtMinQuantity.Size = New System.Drawing.Size(128, 22)
        Me.txtMinQuantity.TabIndex = 7
        Me.txtMinQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.lblMinQuantity.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinQuantity.ForeColor = System.Drawing.Color.Black
        Me.lblMinQuantity.Location = New System.Drawing.Point(7, 162)
        Me.lblMinQuantity.Name = "lblMinQuantity"
        ' Label6 is not AutoSize, so text longer than 104 px is cut off rather than widening the
        ' label. lblUnitPrice (104 px) and Label25 (99 px) behave the same.
        Me.lblMinQuantity.Size = New System.Drawing.Size(104, 14)
        Me.lblMinQuantity.TabIndex = 62
        Me.lblMinQuantity.Text = "Warning of stocks"
        Me.lblMinQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFix
        '
        Me.chk.AutoSize = True
        Me.chk.Location = New System.Drawing.Point(371, 161)
        Me.chk.Name = "chk"
        ' AutoSize is on, so this 416 px width is replaced by one measured from the text when
        ' layout runs.
        Me.chk.Size = New System.Drawing.Size(416, 18)
        Me.chk.TabIndex = 61
        Me.chk.Text = "Constrain Price"
        Me.chk.UseVisualStyleBackColor = True
        Me.chk.Visible = False
        '
        'txtFixPrice
        '
        Me.txtProfitRate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfitRate.ForeColor = System.Drawing.Color.Black
        ' txtFixPrice shares the y 116 row with txtPrice1, to the right of Label10.
        Me.txtProfitRate.Location = New System.Drawing.Point(335, 116)
        Me.txtProfitRate.MaxLength = 20
        Me.txtProfitRate.Name = "txtProfitRate"
        Me.txtProfitRate.Size = New System.Drawing.Size(73, 22)
        Me.txtProfitRate.TabIndex = 8
        Me.txtProfitRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.lblProfitRate.AutoSize = True
        Me.lblProfitRate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfitRate.ForeColor = System.Drawing.Color.Black
        Me.lblProfitRate.Location = New System.Drawing.Point(258, 119)
        Me.lblProfitRate.Name = "lblProfitRate"
        Me.lblProfitRate.Size = New System.Drawing.Size(72, 14)
        Me.lblProfitRate.TabIndex = 60
        Me.lblProfitRate.Text = "Vàn dh phi"
        Me.lblProfitRate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.lblUnit2_value.AutoSize = True
        Me.lblUnit2_value.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit2_value.ForeColor = System.Drawing.Color.Black
        Me.lblUnit2_value.Location = New System.Drawing.Point(305, 94)
        Me.lblUnit2_value.Name = "lblUnit2_value"
        Me.lblUnit2_value.Size = New System.Drawing.Size(11, 14)
        Me.lblUnit2_value.TabIndex = 59
        Me.lblUnit2_value.Text = ":"
        '
        'txtMaxPrice
        '
        Me.txtMaxQuantity.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxQuantity.ForeColor = System.Drawing.Color.Black
        ' txtMaxPrice is the upper end of a range row at y 90 to 93. Label15 shows a fixed "0" as
        ' the lower end and Label17 "To" sits between them, so the row has no lower-bound input.
        Me.txtMaxQuantity.Location = New System.Drawing.Point(206, 90)
        Me.txtMaxQuantity.Name = "txtMaxQuantity"
        Me.txtMaxQuantity.Size = New System.Drawing.Size(93, 22)
        Me.txtMaxQuantity.TabIndex = 11
        Me.txtMaxQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRate.ForeColor = System.Drawing.Color.Black
        Me.lblRate.Location = New System.Drawing.Point(188, 93)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(16, 14)
        Me.lblRate.TabIndex = 57
        Me.lblRate.Text = "To"
        '
        'Label16
        '
        Me.lblEquals.AutoSize = True
        Me.lblEquals.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquals.ForeColor = System.Drawing.Color.Black
        Me.lblEquals.Location = New System.Drawing.Point(127, 93)
        Me.lblEquals.Name = "lblEquals"
        Me.lblEquals.Size = New System.Drawing.Size(11, 14)
        Me.lblEquals.TabIndex = 56
        Me.lblEquals.Text = ":"
        '
        'Label15
        '
        Me.lblUnit1_value.AutoSize = True
        Me.lblUnit1_value.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit1_value.ForeColor = System.Drawing.Color.Black
        Me.lblUnit1_value.Location = New System.Drawing.Point(113, 93)
        Me.lblUnit1_value.Name = "lblUnit1_value"
        Me.lblUnit1_value.Size = New System.Drawing.Size(14, 14)
        Me.lblUnit1_value.TabIndex = 55
        Me.lblUnit1_value.Text = "0"
        '
        'Label14
        '
        Me.lblMaxQuantity.AutoSize = True
        Me.lblMaxQuantity.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxQuantity.ForeColor = System.Drawing.Color.Black
        Me.lblMaxQuantity.Location = New System.Drawing.Point(8, 93)
        Me.lblMaxQuantity.Name = "lblMaxQuantity"
        Me.lblMaxQuantity.Size = New System.Drawing.Size(78, 14)
        Me.lblMaxQuantity.TabIndex = 54
        Me.lblMaxQuantity.Text = "Tr giá  bnh"
        '
        'txtPinyin
        '
        Me.txtUnit.DisplayMember = Nothing
        Me.txtUnit.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnit.ForeColor = System.Drawing.Color.Black
        Me.txtUnit.HeightOfList = 100
        Me.txtUnit.Location = New System.Drawing.Point(116, 64)
        Me.txtUnit.MaxLength = 20
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(128, 22)
        Me.txtUnit.TabIndex = 3
        Me.txtUnit.ValueMember = String.Empty
        Me.txtUnit.WidthOfList = 0
        '
        'Label4
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.ForeColor = System.Drawing.Color.Black
        Me.lblUnit.Location = New System.Drawing.Point(7, 68)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(70, 14)
        Me.lblUnit.TabIndex = 48
        Me.lblUnit.Text = "PRODUCT:"
        '
        'cbCurrency
        '
        Me.cboCategories.DropDownHeight = 150
        ' DropDownList allows only entries already in Items and accepts no typed text.
        ' SelectedIndex is -1 until something is chosen, and stays -1 while Items is empty.
        Me.cboCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' 145 is less than the box's 154 px width, and the drop-down list is never narrower than
        ' its combo box, so it opens 154 px wide.
        Me.cboCategories.DropDownWidth = 145
        Me.cboCategories.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategories.ForeColor = System.Drawing.Color.Black
        Me.cboCategories.FormattingEnabled = True
        ' IntegralHeight False lets the list be exactly 150 px tall instead of snapping to a whole
        ' number of rows.
        Me.cboCategories.IntegralHeight = False
        ' cbCurrency sits beside Label28 "GRUP/TYPE:" (y 20 and 26), whatever its name suggests.
        Me.cboCategories.Location = New System.Drawing.Point(335, 20)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(154, 22)
        Me.cboCategories.TabIndex = 1
        '
        'txtPrice1
        '
        Me.txtBuyPrice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuyPrice.ForeColor = System.Drawing.Color.Black
        ' txtPrice1 is the field beside Label30 "PRICE 3" (y 116 and 121).
        Me.txtBuyPrice.Location = New System.Drawing.Point(116, 116)
        Me.txtBuyPrice.Name = "txtBuyPrice"
        Me.txtBuyPrice.Size = New System.Drawing.Size(128, 22)
        Me.txtBuyPrice.TabIndex = 5
        Me.txtBuyPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrice2
        '
        Me.txtSalePrice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalePrice.ForeColor = System.Drawing.Color.Black
        ' txtPrice2 is the field beside Label25 "Qty for volume price" (y 179 and 183).
        Me.txtSalePrice.Location = New System.Drawing.Point(116, 179)
        Me.txtSalePrice.Name = "txtSalePrice"
        Me.txtSalePrice.Size = New System.Drawing.Size(128, 22)
        Me.txtSalePrice.TabIndex = 9
        Me.txtSalePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrice3
        '
        Me.txtSalePrice2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalePrice2.ForeColor = System.Drawing.Color.Black
        ' txtPrice3 is hidden and starts at x 592, past the group box's 506 px width, so setting
        ' Visible alone would still leave it clipped. txtSkuCode, Label7 and Label26 lie out there
        ' too, and txtCode and Label27 run over the right edge (452 to 515). Hidden controls stay
        ' in the control tree, so their Text can still be read and written.
        Me.txtSalePrice2.Location = New System.Drawing.Point(592, 170)
        Me.txtSalePrice2.Name = "txtSalePrice2"
        Me.txtSalePrice2.Size = New System.Drawing.Size(31, 22)
        Me.txtSalePrice2.TabIndex = 12
        Me.txtSalePrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSalePrice2.Visible = False
        '
        'txtMinPrice
        '
        Me.txtTaxRate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRate.ForeColor = System.Drawing.Color.Black
        ' txtMinPrice is the field beside lblUnitPrice "Units Price" (y 137 and 141).
        Me.txtTaxRate.Location = New System.Drawing.Point(116, 137)
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Size = New System.Drawing.Size(128, 22)
        Me.txtTaxRate.TabIndex = 6
        Me.txtTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnitPrice
        '
        Me.lblTaxRate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxRate.ForeColor = System.Drawing.Color.Black
        Me.lblTaxRate.Location = New System.Drawing.Point(7, 141)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(104, 14)
        Me.lblTaxRate.TabIndex = 4
        Me.lblTaxRate.Text = "Units Price"
        Me.lblTaxRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.lblSalePrice1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalePrice1.ForeColor = System.Drawing.Color.Black
        Me.lblSalePrice1.Location = New System.Drawing.Point(7, 183)
        Me.lblSalePrice1.Name = "lblSalePrice1"
        Me.lblSalePrice1.Size = New System.Drawing.Size(99, 14)
        Me.lblSalePrice1.TabIndex = 4
        Me.lblSalePrice1.Text = "Qty for volume price"
        Me.lblSalePrice1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStatus
        '
        Me.txtSpec.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpec.ForeColor = System.Drawing.Color.Black
        Me.txtSpec.Location = New System.Drawing.Point(335, 64)
        Me.txtSpec.Name = "txtSpec"
        Me.txtSpec.Size = New System.Drawing.Size(154, 22)
        Me.txtSpec.TabIndex = 4
        '
        'Label26
        '
        Me.lblSalePrice2.AutoSize = True
        Me.lblSalePrice2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalePrice2.ForeColor = System.Drawing.Color.Black
        Me.lblSalePrice2.Location = New System.Drawing.Point(517, 175)
        Me.lblSalePrice2.Name = "lblSalePrice2"
        Me.lblSalePrice2.Size = New System.Drawing.Size(69, 14)
        Me.lblSalePrice2.TabIndex = 4
        Me.lblSalePrice2.Text = "Volume quo"
        Me.lblSalePrice2.Visible = False
        '
        'Label30
        '
        Me.lblBuyPrice.AutoSize = True
        Me.lblBuyPrice.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyPrice.ForeColor = System.Drawing.Color.Black
        Me.lblBuyPrice.Location = New System.Drawing.Point(8, 121)
        Me.lblBuyPrice.Name = "lblBuyPrice"
        Me.lblBuyPrice.Size = New System.Drawing.Size(50, 14)
        Me.lblBuyPrice.TabIndex = 4
        Me.lblBuyPrice.Text = "PRICE 3"
        '
        'lblStatus
        '
        Me.lblSpec.AutoSize = True
        Me.lblSpec.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpec.ForeColor = System.Drawing.Color.Black
        Me.lblSpec.Location = New System.Drawing.Point(258, 67)
        Me.lblSpec.Name = "lblSpec"
        Me.lblSpec.Size = New System.Drawing.Size(58, 14)
        Me.lblSpec.TabIndex = 4
        Me.lblSpec.Text = "Tnh trng"
        '
        'txtDescription
        '
        Me.txtNote.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        ' txtDescription is the field beside lblDimension "Dimation" (y 179 and 183).
        Me.txtNote.Location = New System.Drawing.Point(335, 179)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(154, 22)
        Me.txtNote.TabIndex = 10
        '
        'lblDimension
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Black
        Me.lblNote.Location = New System.Drawing.Point(263, 183)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(48, 14)
        Me.lblNote.TabIndex = 4
        Me.lblNote.Text = "Dimation"
        '
        'txtSkuCode
        '
        Me.txtOtherName.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherName.ForeColor = System.Drawing.Color.Black
        Me.txtOtherName.Location = New System.Drawing.Point(592, 193)
        Me.txtOtherName.Name = "txtOtherName"
        Me.txtOtherName.Size = New System.Drawing.Size(31, 22)
        Me.txtOtherName.TabIndex = 14
        Me.txtOtherName.Visible = False
        '
        'Label7
        '
        Me.lblOtherName.AutoSize = True
        Me.lblOtherName.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherName.ForeColor = System.Drawing.Color.Black
        Me.lblOtherName.Location = New System.Drawing.Point(517, 196)
        Me.lblOtherName.Name = "lblOtherName"
        Me.lblOtherName.Size = New System.Drawing.Size(58, 14)
        Me.lblOtherName.TabIndex = 4
        Me.lblOtherName.Text = "SKU Code"
        Me.lblOtherName.Visible = False
        '
        'txtKeyword
        '
        Me.txtName.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(116, 43)
        Me.txtName.Name = "txtName"
        ' 373 px makes txtKeyword end at x 489, the same right edge as cbCurrency (335 + 154).
        Me.txtName.Size = New System.Drawing.Size(373, 22)
        Me.txtName.TabIndex = 2
        '
        'lblKeyword
        '
        Me.lblProductName.AutoSize = True
        Me.lblProductName.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.ForeColor = System.Drawing.Color.Black
        Me.lblProductName.Location = New System.Drawing.Point(8, 46)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(60, 14)
        Me.lblProductName.TabIndex = 2
        Me.lblProductName.Text = "Keyword:"
        '
        'txtCode
        '
        Me.txtQuantityRate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantityRate.ForeColor = System.Drawing.Color.Black
        Me.txtQuantityRate.Location = New System.Drawing.Point(488, 175)
        Me.txtQuantityRate.MaxLength = 20
        Me.txtQuantityRate.Name = "txtQuantityRate"
        Me.txtQuantityRate.Size = New System.Drawing.Size(23, 22)
        Me.txtQuantityRate.TabIndex = 13
        Me.txtQuantityRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQuantityRate.Visible = False
        '
        'Label27
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.Black
        Me.lbl1.Location = New System.Drawing.Point(452, 178)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(63, 14)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "Product ID"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl1.Visible = False
        '
        'txtProductName
        '
        Me.txtID.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        ' txtProductName is the field beside Label29 "Code:" (y 22 and 23). Its 50-character
        ' MaxLength limits only typing and pasting; Text assigned from code is not cut.
        Me.txtID.Location = New System.Drawing.Point(116, 22)
        Me.txtID.MaxLength = 50
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(128, 22)
        ' Tab runs through the group box by TabIndex 0 to 11: txtProductName, cbCurrency,
        ' txtKeyword, txtPinyin, txtStatus, txtPrice1, txtMinPrice, txtInventorySecurityLimit,
        ' txtFixPrice, txtPrice2, txtDescription, then txtMaxPrice last, although it sits
        ' mid-form. Labels and the hidden controls at 12 to 14 are skipped.
        Me.txtID.TabIndex = 0
        '
        'Label28
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.ForeColor = System.Drawing.Color.Black
        Me.lblCategory.Location = New System.Drawing.Point(257, 26)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(70, 14)
        Me.lblCategory.TabIndex = 0
        Me.lblCategory.Text = "GRUP/TYPE:"
        Me.lblCategory.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.lblProductID.AutoSize = True
        Me.lblProductID.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductID.ForeColor = System.Drawing.Color.Black
        Me.lblProductID.Location = New System.Drawing.Point(8, 23)
        Me.lblProductID.Name = "lblProductID"
        Me.lblProductID.Size = New System.Drawing.Size(53, 14)
        Me.lblProductID.TabIndex = 0
        Me.lblProductID.Text = "Code:"
        '
        'btnClose
        '
        Me.btnExit.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        ' btnClose and btnHelp sit at the top right, ending at 805 + 94 = 899, the list's right
        ' edge (6 + 893).
        Me.btnExit.Location = New System.Drawing.Point(805, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(94, 24)
        Me.btnExit.TabIndex = 69
        ' Tags are strings. btnClose, btnHelp, btnPrevious and Button4 all hold "0", btnHome "1",
        ' and btnNext and btnLast both "2"; btnFinish has none, so its Tag is Nothing. Code that
        ' branches on Tag alone cannot tell buttons with the same value apart.
        Me.btnExit.Tag = "0"
        Me.btnExit.Text = "Close(&C)"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnPrint.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Location = New System.Drawing.Point(711, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(91, 24)
        Me.btnPrint.TabIndex = 68
        Me.btnPrint.Tag = "0"
        Me.btnPrint.Text = "Help(&E)"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        Me.btnExportExcel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportExcel.ForeColor = System.Drawing.Color.Black
        ' The navigation row is packed with 1 px gaps: btnPrevious ends at 326 + 75 = 401, then
        ' btnHome starts at 402, btnNext at 474, btnLast at 546 and btnFinish at 618, running to
        ' 698. Widening one button means shifting every button to its right.
        Me.btnExportExcel.Location = New System.Drawing.Point(546, 284)
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(71, 24)
        Me.btnExportExcel.TabIndex = 21
        Me.btnExportExcel.Tag = "2"
        Me.btnExportExcel.Text = "Last>>"
        Me.btnExportExcel.UseVisualStyleBackColor = True
        '
        'btnFinish
        '
        Me.btnImportExcel.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportExcel.ForeColor = System.Drawing.Color.Black
        Me.btnImportExcel.Location = New System.Drawing.Point(618, 284)
        Me.btnImportExcel.Name = "btnImportExcel"
        Me.btnImportExcel.Size = New System.Drawing.Size(80, 24)
        Me.btnImportExcel.TabIndex = 22
        Me.btnImportExcel.Text = "Finish(&N)"
        Me.btnImportExcel.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnDelete.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(474, 284)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 24)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Tag = "2"
        Me.btnDelete.Text = "Next>>"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnHome
        '
        Me.btnEdit.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Location = New System.Drawing.Point(402, 284)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(71, 24)
        Me.btnEdit.TabIndex = 19
        Me.btnEdit.Tag = "1"
        Me.btnEdit.Text = "Home"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnAdd.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Location = New System.Drawing.Point(326, 284)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 18
        Me.btnAdd.Tag = "0"
        Me.btnAdd.Text = "<<Previous"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'PnRight2
        '
        Me.panLeft.BackColor = System.Drawing.Color.Transparent
        ' Controls added earlier sit higher in z-order, so PnLeft2, added fifth, draws over any
        ' later-added control its bounds overlap, such as Button4 at (288, 445). PnLeft2 and
        ' cbSearchOrdeBy share TabIndex 1, and that tie is settled by this order.
        Me.panLeft.Controls.Add(Me.Label5)
        Me.panLeft.Controls.Add(Me.btnExit)
        Me.panLeft.Controls.Add(Me.btnPrint)
        Me.panLeft.Controls.Add(Me.cboCategoriesFilter)
        Me.panLeft.Controls.Add(Me.panRight)
        Me.panLeft.Controls.Add(Me.lblProductList__)
        Me.panLeft.Controls.Add(Me.cboSearch)
        Me.panLeft.Controls.Add(Me.lsvProductList)
        Me.panLeft.Controls.Add(Me.btnSearch)
        Me.panLeft.Controls.Add(Me.txtSearch)
        Me.panLeft.Controls.Add(Me.btnExportExcel)
        Me.panLeft.Controls.Add(Me.btnAdd)
        Me.panLeft.Controls.Add(Me.btnEdit)
        Me.panLeft.Controls.Add(Me.btnDelete)
        Me.panLeft.Controls.Add(Me.btnImportExcel)
        ' Docked Left at width 906, PnRight2 fills exactly the space between the 6 px side strips.
        ' Its height, 572 - 6 - 29 - 6 = 531, is what remains under the header.
        Me.panLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.panLeft.Location = New System.Drawing.Point(6, 35)
        Me.panLeft.Name = "panLeft"
        Me.panLeft.Size = New System.Drawing.Size(906, 531)
        Me.panLeft.TabIndex = 0
        '
        'Button12
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(305, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 14)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Hide Info"
        '
        'cbGroupLV1
        '
        Me.cboCategoriesFilter.DropDownHeight = 150
        Me.cboCategoriesFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' 208 is wider than the box's 162 px, so this list opens wider than the box.
        Me.cboCategoriesFilter.DropDownWidth = 208
        Me.cboCategoriesFilter.FormattingEnabled = True
        Me.cboCategoriesFilter.IntegralHeight = False
        Me.cboCategoriesFilter.Location = New System.Drawing.Point(107, 6)
        Me.cboCategoriesFilter.Name = "cboCategoriesFilter"
        Me.cboCategoriesFilter.Size = New System.Drawing.Size(162, 22)
        Me.cboCategoriesFilter.TabIndex = 4
        '
        'lblGroupLV1
        '
        Me.lblProductList__.AutoSize = True
        Me.lblProductList__.BackColor = System.Drawing.Color.Transparent
        Me.lblProductList__.ForeColor = System.Drawing.Color.Black
        Me.lblProductList__.Location = New System.Drawing.Point(4, 9)
        Me.lblProductList__.Name = "lblProductList__"
        Me.lblProductList__.Size = New System.Drawing.Size(70, 14)
        Me.lblProductList__.TabIndex = 4
        Me.lblProductList__.Text = "GRUP/TYPE:"
        '
        'cbSearchOrdeBy
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(366, 6)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(117, 22)
        Me.cboSearch.TabIndex = 1
        '
        'LsvProduct
        '
        Me.lsvProductList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName, Me.colCate, Me.colUnit, Me.colBuyPrice, Me.colSalePrice1, Me.colSalePrice2})
        Me.lsvProductList.FullRowSelect = True
        Me.lsvProductList.GridLines = True
        Me.lsvProductList.Location = New System.Drawing.Point(6, 31)
        ' SelectedItems holds one item or none, so handlers must check Count before reading
        ' SelectedItems(0).
        Me.lsvProductList.MultiSelect = False
        Me.lsvProductList.Name = "lsvProductList"
        Me.lsvProductList.Size = New System.Drawing.Size(893, 245)
        Me.lsvProductList.TabIndex = 0
        Me.lsvProductList.UseCompatibleStateImageBehavior = False
        Me.lsvProductList.View = System.Windows.Forms.View.Details
        '
        'colCODE
        '
        Me.colID.Tag = "Code"
        Me.colID.Text = "PRODUCT CODE"
        Me.colID.Width = 100
        '
        'CLPRODUCTNAME
        '
        Me.colName.Tag = "FullName"
        Me.colName.Text = "PRODUCT NAME"
        Me.colName.Width = 200
        '
        'CLCurrency
        '
        Me.colCate.Text = "CURRENCY CODE"
        Me.colCate.Width = 150
        '
        'CLPRICE1
        '
        Me.colUnit.Text = "UNIT"
        Me.colUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colUnit.Width = 70
        '
        'CLPRICE3
        '
        Me.colBuyPrice.Text = "PRICE 3"
        Me.colBuyPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colBuyPrice.Width = 100
        '
        'CLPRICE2
        '
        Me.colSalePrice1.Text = "PRICE 02"
        Me.colSalePrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSalePrice1.Width = 100
        '
        'CLINVENTORY
        '
        Me.colSalePrice2.Text = "PRICE TAG"
        Me.colSalePrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSalePrice2.Width = 100
        '
        'Button4
        '
        Me.btnSearch.Location = New System.Drawing.Point(288, 445)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 24)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Tag = "0"
        Me.btnSearch.Text = "Search Product"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(485, 6)
        Me.txtSearch.MaxLength = 1000
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(144, 22)
        Me.txtSearch.TabIndex = 2
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.DropShadowEnabled = False
        Me.cMenuShortKey.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        ' The strip's Name, "ContextMenuStrip1", differs from the field name cMenuShortKey, so a
        ' lookup by Name has to use the former.
        Me.cMenuShortKey.Name = "ContextMenuStrip1"
        ' 334 px is 15 items of 22 px (330) plus 4 px of border; adding or removing an item
        ' changes this.
        Me.cMenuShortKey.Size = New System.Drawing.Size(191, 334)
        '
        'NewToolStripMenuItem
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        ' All fifteen shortcut combinations are distinct, so a new item needs an unused one. Keys
        ' and texts follow these assignments, not the field names. SaveProductToolStripMenuItem
        ' gets Ctrl+D and DeleteToolStripMenuItem gets Ctrl+Y. AddPhotoToProductToolStripMenuItem
        ' reads "Save and View Details" on Ctrl+S.
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Add.Text = "New"
        '
        'OpenProductToolStripMenuItem
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Edit.Text = "Open Product"
        '
        'SaveProductToolStripMenuItem
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Delete.Text = "Save Product"
        '
        'DeleteToolStripMenuItem
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Copy.Text = "Delete Product"
        '
        'PreviousProductToolStripMenuItem
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Pre.Text = "Previous Product"
        '
        'NextProductToolStripMenuItem
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Next.Text = "Next Product"
        '
        'SearchProductToolStripMenuItem
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Search.Text = "Search Product"
        '
        'ViewProductToolStripMenuItem
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_App.Text = "View Product Details"
        '
        'EditProductToolStripMenuItem
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Print.Text = "Edit Product"
        '
        'AddPhotoToProductToolStripMenuItem
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Save.Text = "Save and View Details"
        '
        'ToolStripMenuItem3
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Cancel.Text = "Cancel"
        '
        'ToolStripMenuItem5
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_Exit.Text = "Save and New"
        '
        'ToolStripMenuItem11
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_OK.Text = "View Price List"
        '
        'ToolStripMenuItem1
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_AddDetail.Text = "View Form Duplicate"
        '
        'NhanphimZToolStripMenuItem
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(190, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Product List Movement"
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
        Me.Controls.Add(Me.panLeft)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' A fixed border and no maximize box keep the client area at 918 x 572, which the frame
        ' strips and docked panel sizes above depend on.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmProductList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ' The title bar shows "frmProductList"; the visible heading is PnTop's "PRODUCT LIST".
        Me.Text = "frmProductList"
        Me.panTop.ResumeLayout(False)
        Me.panRight.ResumeLayout(False)
        Me.grpDetailInfo.ResumeLayout(False)
        ' Only GBProduct and PnRight2 get an explicit PerformLayout after resuming. They hold
        ' AutoSize labels and the check box, whose sizes are measured during layout. The other
        ' containers, and the form itself, resume with False and wait for the next layout pass.
        Me.grpDetailInfo.PerformLayout()
        Me.panLeft.ResumeLayout(False)
        Me.panLeft.PerformLayout()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
