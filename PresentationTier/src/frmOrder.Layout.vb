Partial Class frmOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this method instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.lblSumQty2 = New System.Windows.Forms.Label
        Me.lblSumQty2_value = New System.Windows.Forms.Label
        Me.btnPayAll = New System.Windows.Forms.Button
        Me.lblRemain_value = New System.Windows.Forms.Label
        Me.lblRemain = New System.Windows.Forms.Label
        Me.lblSumAmount_value = New System.Windows.Forms.Label
        Me.lblSumAmount = New System.Windows.Forms.Label
        Me.lblInformation = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnApportion = New System.Windows.Forms.Button
        Me.txtDeposit = New UserCtr.NumBerTextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPre = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.tabDetail = New System.Windows.Forms.TabControl
        Me.tabExportDetail = New System.Windows.Forms.TabPage
        Me.dgDetail = New UserCtr.DataGridView
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSpec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New UserCtr.NumberCol_Quantity
        Me.colSpecDetail = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colUnitPrice = New UserCtr.NumberCol_Price
        Me.colAmount = New UserCtr.NumberCol_Amount
        Me.colQuantity2 = New UserCtr.NumberCol_Quantity
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuItem_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_CopyRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem_formula = New System.Windows.Forms.ToolStripMenuItem
        Me.panMaster = New System.Windows.Forms.Panel
        Me.txtObjectName = New System.Windows.Forms.TextBox
        Me.txtObjectID = New UserCtr.ListTextBox
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.txtDeliveryDate = New UserCtr.DateTextBox
        Me.lblDeliveryDate = New System.Windows.Forms.Label
        Me.txtExtras = New UserCtr.NumBerTextBox
        Me.lblExtras = New System.Windows.Forms.Label
        Me.chkIsDelivery = New System.Windows.Forms.CheckBox
        Me.btnAddDetail1 = New System.Windows.Forms.Button
        Me.txtDocument = New System.Windows.Forms.TextBox
        Me.lblDocument = New System.Windows.Forms.Label
        Me.txtTaxCode = New System.Windows.Forms.TextBox
        Me.lblReceiver = New System.Windows.Forms.Label
        Me.txtEmployeeName = New System.Windows.Forms.TextBox
        Me.txtDat = New UserCtr.DateTextBox
        Me.txtEmployeeID = New UserCtr.ListTextBox
        Me.txtReceiver = New System.Windows.Forms.TextBox
        Me.txtContent = New System.Windows.Forms.TextBox
        Me.lblTaxCode = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblContent = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblNumber = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.lblStoreName_value = New System.Windows.Forms.Label
        Me.dtpMonth = New System.Windows.Forms.DateTimePicker
        Me.lblStore = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblOrder = New System.Windows.Forms.Label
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
        Me.cboQuotation = New System.Windows.Forms.ComboBox
        Me.lblQuotation = New System.Windows.Forms.Label
        Me.chkIsCancel = New System.Windows.Forms.CheckBox
        Me.mnuItem_InsertRow = New System.Windows.Forms.ToolStripMenuItem
        ' Each SuspendLayout or BeginInit here is matched by a ResumeLayout or EndInit at the end
        ' of the method, and they must stay paired. An unmatched SuspendLayout leaves that
        ' container's layout deferred. The grid and picture box finish initialization only at
        ' EndInit.
        Me.panDetail.SuspendLayout()
        Me.tabDetail.SuspendLayout()
        Me.tabExportDetail.SuspendLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenu.SuspendLayout()
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        ' For a docked control, Dock decides the bounds. On these four edge strips only the 6
        ' pixel thickness is used; the other Location and Size values are recomputed and merely
        ' restate the docked result.
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1002, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 507)
        Me.Label4.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 507)
        Me.Label3.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 513)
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
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panDetail.Controls.Add(Me.lblSumQty2)
        Me.panDetail.Controls.Add(Me.lblSumQty2_value)
        Me.panDetail.Controls.Add(Me.btnPayAll)
        Me.panDetail.Controls.Add(Me.lblRemain_value)
        Me.panDetail.Controls.Add(Me.lblRemain)
        Me.panDetail.Controls.Add(Me.lblSumAmount_value)
        Me.panDetail.Controls.Add(Me.lblSumAmount)
        Me.panDetail.Controls.Add(Me.lblInformation)
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.btnApportion)
        Me.panDetail.Controls.Add(Me.txtDeposit)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.lblDeposit)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnEdit)
        Me.panDetail.Controls.Add(Me.btnDelete)
        Me.panDetail.Controls.Add(Me.btnNext)
        Me.panDetail.Controls.Add(Me.btnPre)
        Me.panDetail.Controls.Add(Me.btnCopy)
        Me.panDetail.Controls.Add(Me.btnAdd)
        Me.panDetail.Controls.Add(Me.tabDetail)
        ' panDetail is not docked. It runs from y 192 to 192 + 321 = 513, the top of Label2, and from
        ' x 6 to 1001, between Label3 and Label4.
        Me.panDetail.Location = New System.Drawing.Point(6, 192)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(995, 321)
        ' TabIndex is compared only among siblings. panDetail is 18 among the form's controls, so Tab
        ' reaches the grid and bottom buttons after the header fields. Inside panDetail the order
        ' starts again from 0.
        Me.panDetail.TabIndex = 18
        '
        'lblSumQty2
        '
        Me.lblSumQty2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQty2.ForeColor = System.Drawing.Color.DarkSlateGray
        ' The totals row starts at y 225, just below tabDetail, which ends at 7 + 216 = 223.
        ' lblSumQty2 ends at 814 + 91 = 905, leaving 3 pixels before lblSumQty2_value at 908.
        ' lblSumQty2_value ends at 908 + 81 = 989, inside panDetail's 995 width.
        Me.lblSumQty2.Location = New System.Drawing.Point(814, 225)
        Me.lblSumQty2.Name = "lblSumQty2"
        Me.lblSumQty2.Size = New System.Drawing.Size(91, 18)
        Me.lblSumQty2.TabIndex = 66
        ' These total labels start at the text "0". They only display values; nothing is
        ' calculated in them.
        Me.lblSumQty2.Text = "0"
        Me.lblSumQty2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSumQty2_value
        '
        Me.lblSumQty2_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumQty2_value.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQty2_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumQty2_value.Location = New System.Drawing.Point(908, 225)
        Me.lblSumQty2_value.Name = "lblSumQty2_value"
        Me.lblSumQty2_value.Size = New System.Drawing.Size(81, 18)
        Me.lblSumQty2_value.TabIndex = 65
        Me.lblSumQty2_value.Text = "0"
        Me.lblSumQty2_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPayAll
        '
        Me.btnPayAll.Location = New System.Drawing.Point(732, 243)
        Me.btnPayAll.Name = "btnPayAll"
        Me.btnPayAll.Size = New System.Drawing.Size(82, 24)
        Me.btnPayAll.TabIndex = 12
        Me.btnPayAll.Text = "Thêm"
        Me.btnPayAll.UseVisualStyleBackColor = True
        '
        'lblRemain_value
        '
        Me.lblRemain_value.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemain_value.ForeColor = System.Drawing.Color.Chocolate
        Me.lblRemain_value.Location = New System.Drawing.Point(611, 266)
        Me.lblRemain_value.Name = "lblRemain_value"
        Me.lblRemain_value.Size = New System.Drawing.Size(120, 15)
        Me.lblRemain_value.TabIndex = 25
        Me.lblRemain_value.Text = "0"
        Me.lblRemain_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemain
        '
        Me.lblRemain.AutoSize = True
        Me.lblRemain.Font = New System.Drawing.Font("Times New Roman", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemain.ForeColor = System.Drawing.Color.Brown
        Me.lblRemain.Location = New System.Drawing.Point(523, 266)
        Me.lblRemain.Name = "lblRemain"
        Me.lblRemain.Size = New System.Drawing.Size(53, 14)
        Me.lblRemain.TabIndex = 24
        Me.lblRemain.Text = "tồn hóa"
        '
        'lblSumAmount_value
        '
        Me.lblSumAmount_value.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount_value.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.lblSumAmount_value.Location = New System.Drawing.Point(612, 226)
        Me.lblSumAmount_value.Name = "lblSumAmount_value"
        Me.lblSumAmount_value.Size = New System.Drawing.Size(120, 15)
        Me.lblSumAmount_value.TabIndex = 21
        Me.lblSumAmount_value.Text = "0"
        Me.lblSumAmount_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumAmount
        '
        Me.lblSumAmount.AutoSize = True
        Me.lblSumAmount.Font = New System.Drawing.Font("Times New Roman", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumAmount.Location = New System.Drawing.Point(523, 226)
        Me.lblSumAmount.Name = "lblSumAmount"
        Me.lblSumAmount.Size = New System.Drawing.Size(76, 14)
        Me.lblSumAmount.TabIndex = 20
        Me.lblSumAmount.Text = "hạn nộp hồ sơ"
        '
        'lblInformation
        '
        Me.lblInformation.BackColor = System.Drawing.Color.Transparent
        ' lblInformation is added to panDetail before tabDetail, so it sits in front of it and covers the
        ' tab strip row from x 222 to 990. Its Transparent back color shows panDetail's background,
        ' not the tab control beneath it.
        Me.lblInformation.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblInformation.Location = New System.Drawing.Point(222, 7)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(768, 13)
        Me.lblInformation.TabIndex = 11
        Me.lblInformation.Text = "Bảng chi tiết đơn hàng"
        Me.lblInformation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(686, 291)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 9
        ' Tag holds a String here, as do the Tags "0", "2" and "3" on the other buttons. Code
        ' reading them gets strings, not numbers.
        Me.btnPrint.Tag = "1"
        Me.btnPrint.Text = "In"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnApportion
        '
        Me.btnApportion.Location = New System.Drawing.Point(685, 291)
        Me.btnApportion.Name = "btnApportion"
        Me.btnApportion.Size = New System.Drawing.Size(75, 24)
        Me.btnApportion.TabIndex = 8
        Me.btnApportion.Text = "Lịch sử nhập"
        Me.btnApportion.UseVisualStyleBackColor = True
        ' Starts hidden, placed on the print button's slot in the bottom row.
        Me.btnApportion.Visible = False
        '
        'txtDeposit
        '
        Me.txtDeposit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeposit.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeposit.ForeColor = System.Drawing.Color.IndianRed
        Me.txtDeposit.Location = New System.Drawing.Point(609, 244)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.Size = New System.Drawing.Size(122, 23)
        Me.txtDeposit.TabIndex = 13
        Me.txtDeposit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(610, 291)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 24)
        Me.btnSearch.TabIndex = 7
        Me.btnSearch.Text = "Button1"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblDeposit
        '
        Me.lblDeposit.AutoSize = True
        Me.lblDeposit.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDeposit.Location = New System.Drawing.Point(523, 247)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(86, 16)
        Me.lblDeposit.TabIndex = 54
        Me.lblDeposit.Text = "Label12"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(761, 291)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Đóng"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(385, 291)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Tag = "3"
        Me.btnEdit.Text = "Mã"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(310, 291)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Tag = "2"
        Me.btnDelete.Text = "Đơn"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(535, 291)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 24)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Tag = "0"
        Me.btnNext.Text = "Button2"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPre
        '
        Me.btnPre.Location = New System.Drawing.Point(460, 291)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(75, 24)
        Me.btnPre.TabIndex = 5
        Me.btnPre.Tag = "0"
        Me.btnPre.Text = "Button3"
        Me.btnPre.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(214, 291)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(96, 24)
        Me.btnCopy.TabIndex = 2
        Me.btnCopy.Tag = "0"
        Me.btnCopy.Text = "Button4"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(139, 291)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Tag = "0"
        Me.btnAdd.Text = "Mới"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.tabExportDetail)
        Me.tabDetail.Location = New System.Drawing.Point(6, 7)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SelectedIndex = 0
        Me.tabDetail.Size = New System.Drawing.Size(988, 216)
        Me.tabDetail.TabIndex = 0
        '
        'tabExportDetail
        '
        Me.tabExportDetail.Controls.Add(Me.dgDetail)
        Me.tabExportDetail.Location = New System.Drawing.Point(4, 23)
        Me.tabExportDetail.Name = "tabExportDetail"
        Me.tabExportDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tabExportDetail.Size = New System.Drawing.Size(980, 189)
        Me.tabExportDetail.TabIndex = 0
        Me.tabExportDetail.Text = "Bảng đơn hàng"
        Me.tabExportDetail.UseVisualStyleBackColor = True
        '
        'dgDetail
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        ' Alternating rows use AliceBlue, the same color as the form's BackColor.
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        ' AutoSize header height together with WrapMode True in the header style lets long header
        ' texts wrap onto extra lines instead of being cut off.
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        ' Columns appear in this array order. Each DataPropertyName is matched by name against the
        ' bound data, and a name with no matching field leaves that column's cells empty.
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colProductName, Me.colSpec, Me.colUnit, Me.colQuantity, Me.colSpecDetail, Me.colUnitPrice, Me.colAmount, Me.colQuantity2, Me.colUnit2, Me.colNote, Me.colID})
        ' Command keys are offered to the focused control's menu and then up the parent chain.
        ' This menu belongs only to the grid, so its F1, F3 and F6 shortcuts fire only while focus
        ' is inside the grid.
        Me.dgDetail.ContextMenuStrip = Me.cMenu
        ' The header BackColor in DataGridViewCellStyle2 is only drawn when visual styles are off
        ' for headers. Setting this to True would replace it with the system theme's header look.
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(979, 187)
        Me.dgDetail.TabIndex = 0
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        Me.colProductID.HeaderText = "Tên hàng"
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Width = 110
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "Description"
        Me.colProductName.HeaderText = "Mã hàng"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 190
        '
        'colSpec
        '
        Me.colSpec.DataPropertyName = "Spec"
        Me.colSpec.HeaderText = "Số phát hành"
        Me.colSpec.Name = "colSpec"
        Me.colSpec.Visible = False
        Me.colSpec.Width = 80
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUnit.DefaultCellStyle = DataGridViewCellStyle3
        Me.colUnit.HeaderText = "ĐVT"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit.Width = 50
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle4
        Me.colQuantity.Digital = 2
        Me.colQuantity.HeaderText = "Số lượng"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity.Width = 90
        '
        'colSpecDetail
        '
        Me.colSpecDetail.DataPropertyName = ""
        Me.colSpecDetail.HeaderText = ""
        Me.colSpecDetail.Name = "colSpecDetail"
        Me.colSpecDetail.Width = 30
        '
        'colUnitPrice
        '
        Me.colUnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPrice.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUnitPrice.Digital = 2
        Me.colUnitPrice.HeaderText = "Đơn giá"
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnitPrice.Width = 80
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle6
        Me.colAmount.Digital = 2
        Me.colAmount.HeaderText = "Thành tiền"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colQuantity2
        '
        Me.colQuantity2.DataPropertyName = "Quantity2"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2.DefaultCellStyle = DataGridViewCellStyle7
        Me.colQuantity2.Digital = 2
        Me.colQuantity2.HeaderText = "Số lượng"
        Me.colQuantity2.Name = "colQuantity2"
        ' Bound to bonus and read-only, so its values come from the data, not from typing. Its
        ' header text matches colQuantity's, so the two columns are told apart on screen
        ' only by position.
        Me.colQuantity2.ReadOnly = True
        Me.colQuantity2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity2.Width = 90
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "UnitID2"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUnit2.DefaultCellStyle = DataGridViewCellStyle8
        Me.colUnit2.HeaderText = "ĐVT"
        Me.colUnit2.Name = "colUnit2"
        Me.colUnit2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit2.Width = 50
        '
        'colNote
        '
        Me.colNote.DataPropertyName = "Note"
        Me.colNote.HeaderText = "QTY"
        Me.colNote.Name = "colNote"
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "code_genuine"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItem_Delete, Me.mnuItem_CopyRow, Me.mnuItem_formula, Me.mnuItem_InsertRow})
        Me.cMenu.Name = "cMenu"
        Me.cMenu.Size = New System.Drawing.Size(157, 114)
        '
        'mnuItem_Delete
        '
        Me.mnuItem_Delete.Name = "mnuItem_Delete"
        Me.mnuItem_Delete.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuItem_Delete.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_Delete.Text = "Chi tiết trả lại"
        Me.mnuItem_Delete.Visible = False
        '
        'mnuItem_CopyRow
        '
        Me.mnuItem_CopyRow.Name = "mnuItem_CopyRow"
        Me.mnuItem_CopyRow.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuItem_CopyRow.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_CopyRow.Text = "Xem giá bán lẽ"
        '
        'mnuItem_formula
        '
        Me.mnuItem_formula.Name = "mnuItem_formula"
        Me.mnuItem_formula.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuItem_formula.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_formula.Text = "Xem giá vốn"
        '
        'panMaster
        '
        Me.panMaster.BackColor = System.Drawing.Color.Transparent
        Me.panMaster.Location = New System.Drawing.Point(7, 44)
        Me.panMaster.Name = "panMaster"
        Me.panMaster.Size = New System.Drawing.Size(10, 131)
        Me.panMaster.TabIndex = 17
        '
        'txtObjectName
        '
        Me.txtObjectName.Location = New System.Drawing.Point(372, 108)
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(457, 22)
        Me.txtObjectName.TabIndex = 5
        '
        'txtObjectID
        '
        Me.txtObjectID.DisplayMember = "group_name"
        Me.txtObjectID.HeightOfList = 150
        Me.txtObjectID.Location = New System.Drawing.Point(251, 108)
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.Size = New System.Drawing.Size(122, 22)
        Me.txtObjectID.TabIndex = 4
        Me.txtObjectID.ValueMember = "id"
        Me.txtObjectID.WidthOfList = 200
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCustomer.Location = New System.Drawing.Point(160, 112)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(85, 14)
        Me.lblCustomer.TabIndex = 60
        Me.lblCustomer.Text = "số hiệu kho :"
        '
        'txtDeliveryDate
        '
        Me.txtDeliveryDate.Location = New System.Drawing.Point(632, 64)
        Me.txtDeliveryDate.Name = "txtDeliveryDate"
        Me.txtDeliveryDate.Size = New System.Drawing.Size(82, 22)
        Me.txtDeliveryDate.TabIndex = 2
        '
        'lblDeliveryDate
        '
        Me.lblDeliveryDate.AutoSize = True
        Me.lblDeliveryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryDate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeliveryDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDeliveryDate.Location = New System.Drawing.Point(555, 68)
        Me.lblDeliveryDate.Name = "lblDeliveryDate"
        Me.lblDeliveryDate.Size = New System.Drawing.Size(67, 14)
        Me.lblDeliveryDate.TabIndex = 57
        Me.lblDeliveryDate.Text = "Mã khách :"
        '
        'txtExtras
        '
        Me.txtExtras.Location = New System.Drawing.Point(798, 44)
        Me.txtExtras.Name = "txtExtras"
        Me.txtExtras.Size = New System.Drawing.Size(37, 22)
        Me.txtExtras.TabIndex = 10
        Me.txtExtras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' Hidden controls still exist and keep their Text, so code can read and write them. Tab
        ' skips them while they are invisible.
        Me.txtExtras.Visible = False
        '
        'lblExtras
        '
        Me.lblExtras.AutoSize = True
        Me.lblExtras.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblExtras.Location = New System.Drawing.Point(737, 48)
        Me.lblExtras.Name = "lblExtras"
        Me.lblExtras.Size = New System.Drawing.Size(57, 14)
        Me.lblExtras.TabIndex = 56
        Me.lblExtras.Text = "Lần nhập"
        Me.lblExtras.Visible = False
        '
        'chkIsDelivery
        '
        Me.chkIsDelivery.AutoSize = True
        Me.chkIsDelivery.BackColor = System.Drawing.Color.Transparent
        Me.chkIsDelivery.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsDelivery.ForeColor = System.Drawing.Color.Black
        Me.chkIsDelivery.Location = New System.Drawing.Point(746, 66)
        Me.chkIsDelivery.Name = "chkIsDelivery"
        Me.chkIsDelivery.Size = New System.Drawing.Size(89, 20)
        ' This control shares TabIndex 10 with txtExtras. When TabIndex values are equal,
        ' the tab order between them follows the z-order set by Controls.Add. Invisible controls
        ' are skipped by Tab either way.
        Me.chkIsDelivery.TabIndex = 10
        Me.chkIsDelivery.Text = "Đơn hàng mới'"
        Me.chkIsDelivery.UseVisualStyleBackColor = False
        '
        'btnAddDetail1
        '
        Me.btnAddDetail1.BackColor = System.Drawing.Color.Transparent
        Me.btnAddDetail1.FlatAppearance.BorderSize = 0
        Me.btnAddDetail1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddDetail1.Location = New System.Drawing.Point(832, 129)
        Me.btnAddDetail1.Name = "btnAddDetail1"
        Me.btnAddDetail1.Size = New System.Drawing.Size(70, 21)
        Me.btnAddDetail1.TabIndex = 53
        Me.btnAddDetail1.Text = "Giao Mã"
        Me.btnAddDetail1.UseVisualStyleBackColor = False
        '
        'txtDocument
        '
        Me.txtDocument.Location = New System.Drawing.Point(28, 74)
        Me.txtDocument.Name = "txtDocument"
        Me.txtDocument.Size = New System.Drawing.Size(48, 22)
        Me.txtDocument.TabIndex = 4
        Me.txtDocument.Visible = False
        '
        'lblDocument
        '
        Me.lblDocument.AutoSize = True
        Me.lblDocument.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocument.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDocument.Location = New System.Drawing.Point(25, 54)
        Me.lblDocument.Name = "lblDocument"
        Me.lblDocument.Size = New System.Drawing.Size(82, 14)
        Me.lblDocument.TabIndex = 21
        Me.lblDocument.Text = "So hieu don :"
        Me.lblDocument.Visible = False
        '
        'txtTaxCode
        '
        Me.txtTaxCode.Location = New System.Drawing.Point(953, 98)
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(41, 22)
        Me.txtTaxCode.TabIndex = 9
        Me.txtTaxCode.Visible = False
        '
        'lblReceiver
        '
        Me.lblReceiver.AutoSize = True
        Me.lblReceiver.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblReceiver.Location = New System.Drawing.Point(918, 102)
        Me.lblReceiver.Name = "lblReceiver"
        Me.lblReceiver.Size = New System.Drawing.Size(33, 14)
        Me.lblReceiver.TabIndex = 19
        Me.lblReceiver.Text = "SĐT:"
        Me.lblReceiver.Visible = False
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.Location = New System.Drawing.Point(372, 129)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Size = New System.Drawing.Size(457, 22)
        Me.txtEmployeeName.TabIndex = 7
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(446, 64)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.Size = New System.Drawing.Size(82, 22)
        Me.txtDat.TabIndex = 1
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.DisplayMember = "group_name"
        Me.txtEmployeeID.HeightOfList = 150
        Me.txtEmployeeID.Location = New System.Drawing.Point(251, 129)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Size = New System.Drawing.Size(122, 22)
        Me.txtEmployeeID.TabIndex = 6
        Me.txtEmployeeID.ValueMember = "id"
        Me.txtEmployeeID.WidthOfList = 200
        '
        'txtReceiver
        '
        Me.txtReceiver.Location = New System.Drawing.Point(914, 154)
        Me.txtReceiver.Name = "txtReceiver"
        Me.txtReceiver.Size = New System.Drawing.Size(61, 22)
        Me.txtReceiver.TabIndex = 11
        Me.txtReceiver.Visible = False
        '
        'txtContent
        '
        Me.txtContent.Location = New System.Drawing.Point(251, 171)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(578, 22)
        Me.txtContent.TabIndex = 9
        '
        'lblTaxCode
        '
        Me.lblTaxCode.AutoSize = True
        Me.lblTaxCode.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxCode.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTaxCode.Location = New System.Drawing.Point(844, 158)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(66, 14)
        Me.lblTaxCode.TabIndex = 0
        Me.lblTaxCode.Text = "Đơn đầu nhập"
        Me.lblTaxCode.Visible = False
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(251, 150)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(578, 22)
        Me.txtAddress.TabIndex = 8
        '
        'lblContent
        '
        Me.lblContent.AutoSize = True
        Me.lblContent.BackColor = System.Drawing.Color.Transparent
        Me.lblContent.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblContent.Location = New System.Drawing.Point(160, 175)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.Size = New System.Drawing.Size(62, 14)
        Me.lblContent.TabIndex = 0
        Me.lblContent.Text = "Mã đơn hàng"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAddress.Location = New System.Drawing.Point(160, 154)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(47, 14)
        Me.lblAddress.TabIndex = 0
        Me.lblAddress.Text = "Địa chỉ :"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(251, 64)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(122, 22)
        Me.txtNumber.TabIndex = 0
        ' txtNumber is a TextBox with TabStop off. Tab passes over it, but ReadOnly is not set here,
        ' so it can still be clicked into and edited.
        Me.txtNumber.TabStop = False
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployee.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEmployee.Location = New System.Drawing.Point(160, 133)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(46, 14)
        Me.lblEmployee.TabIndex = 0
        Me.lblEmployee.Text = "Label18"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(399, 68)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(37, 14)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Label19"
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblNumber.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNumber.Location = New System.Drawing.Point(160, 68)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(52, 14)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "lblcustomer"
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.lblStoreName_value)
        Me.panTop.Controls.Add(Me.dtpMonth)
        Me.panTop.Controls.Add(Me.lblStore)
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblOrder)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(996, 40)
        Me.panTop.TabIndex = 16
        '
        'lblStoreName_value
        '
        Me.lblStoreName_value.AutoSize = True
        Me.lblStoreName_value.BackColor = System.Drawing.Color.Transparent
        Me.lblStoreName_value.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStoreName_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStoreName_value.Location = New System.Drawing.Point(702, 12)
        Me.lblStoreName_value.Name = "lblStoreName_value"
        Me.lblStoreName_value.Size = New System.Drawing.Size(11, 14)
        Me.lblStoreName_value.TabIndex = 62
        Me.lblStoreName_value.Text = ":"
        '
        'dtpMonth
        '
        Me.dtpMonth.CustomFormat = "dd/MM/yyyy"
        Me.dtpMonth.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonth.Location = New System.Drawing.Point(520, 5)
        Me.dtpMonth.Name = "dtpMonth"
        ' ShowUpDown replaces the calendar drop-down with a spin control that changes one date
        ' part at a time.
        Me.dtpMonth.ShowUpDown = True
        Me.dtpMonth.Size = New System.Drawing.Size(90, 26)
        Me.dtpMonth.TabIndex = 0
        '
        'lblStore
        '
        Me.lblStore.AutoSize = True
        Me.lblStore.BackColor = System.Drawing.Color.Transparent
        Me.lblStore.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblStore.Location = New System.Drawing.Point(624, 12)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(71, 14)
        Me.lblStore.TabIndex = 61
        Me.lblStore.Text = "Ngày nhập :"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1, 34)
        Me.PictureBox1.Name = "PictureBox1"
        ' One pixel tall and 995 wide, this draws a rule under the title inside panTop, which is
        ' 40 pixels tall.
        Me.PictureBox1.Size = New System.Drawing.Size(995, 1)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblOrder
        '
        Me.lblOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblOrder.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblOrder.Location = New System.Drawing.Point(2, 1)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(510, 32)
        Me.lblOrder.TabIndex = 0
        Me.lblOrder.Text = "Nhập hóa đơn"
        Me.lblOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.mnuShortKey_Add.Text = "Mới"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "Mã"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "Đơn"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "Dãy"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "Khã xóa"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "Tất cả"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Search.Text = "Di chuyển"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_App.Text = "ToolStripMenuItem1"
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
        Me.mnuShortKey_Cancel.Text = "Gởi"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Exit.Text = "Đóng"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_OK.Text = "Tìm kiếm"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = "Import Data"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Sườn Status"
        '
        'cboQuotation
        '
        Me.cboQuotation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboQuotation.FormattingEnabled = True
        Me.cboQuotation.Location = New System.Drawing.Point(251, 86)
        Me.cboQuotation.Name = "cboQuotation"
        Me.cboQuotation.Size = New System.Drawing.Size(578, 22)
        Me.cboQuotation.TabIndex = 3
        '
        'lblQuotation
        '
        Me.lblQuotation.AutoSize = True
        Me.lblQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotation.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblQuotation.Location = New System.Drawing.Point(159, 91)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(87, 14)
        Me.lblQuotation.TabIndex = 64
        Me.lblQuotation.Text = "Đai lý cấp 2 :"
        '
        'chkIsCancel
        '
        Me.chkIsCancel.AutoSize = True
        Me.chkIsCancel.BackColor = System.Drawing.Color.Transparent
        Me.chkIsCancel.ForeColor = System.Drawing.Color.DarkRed
        Me.chkIsCancel.Location = New System.Drawing.Point(847, 68)
        Me.chkIsCancel.Name = "chkIsCancel"
        Me.chkIsCancel.Size = New System.Drawing.Size(65, 18)
        Me.chkIsCancel.TabIndex = 79
        Me.chkIsCancel.Text = "Có VAT"
        Me.chkIsCancel.UseVisualStyleBackColor = False
        '
        'mnuItem_InsertRow
        '
        Me.mnuItem_InsertRow.Name = "mnuItem_InsertRow"
        Me.mnuItem_InsertRow.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuItem_InsertRow.Size = New System.Drawing.Size(156, 22)
        Me.mnuItem_InsertRow.Text = "Hình ảnh"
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
        ' This is the form-wide menu. Right-clicking the grid shows cMenu instead,
        ' because the grid has its own menu. Shortcut keys are checked during command-key
        ' processing, which walks up from the focused control before that control's own key
        ' handling. So these combinations work from any control on the form, and keys such as
        ' Ctrl+A, Ctrl+Z, Ctrl+Left and Ctrl+Right go to this menu rather than to a focused text
        ' box.
        Me.ContextMenuStrip = Me.cMenuShortKey
        ' Controls.Add order sets the z-order, and docking is applied from the last added control
        ' back to the first. So Label1 docks first and spans the full 1008 width at the top, and
        ' Label2 spans the full width at the bottom. Label3 and Label4 then fill the 507 pixels
        ' between them (519 - 6 - 6). panTop docks last, below Label1, at x 6 with width 996 (1008
        ' - 6 - 6). Reordering these Add calls changes which border strip owns the corners and
        ' shifts panTop.
        Me.Controls.Add(Me.chkIsCancel)
        Me.Controls.Add(Me.cboQuotation)
        Me.Controls.Add(Me.lblQuotation)
        Me.Controls.Add(Me.txtObjectName)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.txtObjectID)
        Me.Controls.Add(Me.panMaster)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.txtDeliveryDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblDeliveryDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtExtras)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkIsDelivery)
        Me.Controls.Add(Me.lblExtras)
        Me.Controls.Add(Me.txtDat)
        Me.Controls.Add(Me.btnAddDetail1)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.txtDocument)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblDocument)
        Me.Controls.Add(Me.lblEmployee)
        Me.Controls.Add(Me.txtTaxCode)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.lblReceiver)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtEmployeeName)
        Me.Controls.Add(Me.lblContent)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtEmployeeID)
        Me.Controls.Add(Me.txtContent)
        Me.Controls.Add(Me.txtReceiver)
        Me.Controls.Add(Me.lblTaxCode)
        ' Controls that set no Font of their own inherit this one: the buttons, plain text boxes,
        ' cboQuotation, chkIsCancel and the grid cells. Labels that set Font explicitly do not follow a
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
        ' once the containers holding AutoSize labels: panDetail, panTop and the form.
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        Me.tabDetail.ResumeLayout(False)
        Me.tabExportDetail.ResumeLayout(False)
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenu.ResumeLayout(False)
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

        InitializeAddedControls()
    End Sub

End Class
