Partial Class frmExport2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panDetail = New System.Windows.Forms.Panel()
        Me.lblSumQty2 = New System.Windows.Forms.Label()
        Me.lblSumQty2_value = New System.Windows.Forms.Label()
        Me.btnAddDetail1 = New System.Windows.Forms.Button()
        Me.btnPayAll = New System.Windows.Forms.Button()
        Me.txtReceivedAmount = New UserCtr.NumBerTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblRemain_value = New System.Windows.Forms.Label()
        Me.lblRemain = New System.Windows.Forms.Label()
        Me.lblSumAmount_value = New System.Windows.Forms.Label()
        Me.lblSumAmount = New System.Windows.Forms.Label()
        Me.lblInformation = New System.Windows.Forms.Label()
        Me.lblDeposit = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.txtDeposit = New System.Windows.Forms.TextBox()
        Me.btnApportion = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPre = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.tabDetail = New System.Windows.Forms.TabControl()
        Me.tabExportDetail = New System.Windows.Forms.TabPage()
        Me.dgDetail = New UserCtr.DataGridView()
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuItem_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItem_CopyRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItem_Formula = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItem_SplittingCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItem_InsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDebitOld_value = New System.Windows.Forms.Label()
        Me.lblDebitOld = New System.Windows.Forms.Label()
        Me.panMaster = New System.Windows.Forms.Panel()
        Me.txtDueDayQuantity = New UserCtr.NumBerTextBox()
        Me.txtExtras = New UserCtr.NumBerTextBox()
        Me.lblDueDayQuantity = New System.Windows.Forms.Label()
        Me.lblExtras = New System.Windows.Forms.Label()
        Me.chkIsDelivery = New System.Windows.Forms.CheckBox()
        Me.cboOrder = New System.Windows.Forms.ComboBox()
        Me.lblOrder = New System.Windows.Forms.Label()
        Me.chkReceipt = New System.Windows.Forms.CheckBox()
        Me.txtEmployeeName = New System.Windows.Forms.TextBox()
        Me.txtEmployeeID = New UserCtr.ListTextBox()
        Me.lblEmployee = New System.Windows.Forms.Label()
        Me.btnEditCode = New System.Windows.Forms.Button()
        Me.txtContent = New System.Windows.Forms.TextBox()
        Me.lblContent = New System.Windows.Forms.Label()
        Me.txtReceiver = New System.Windows.Forms.TextBox()
        Me.lblTaxCode = New System.Windows.Forms.Label()
        Me.txtObjectName = New System.Windows.Forms.TextBox()
        Me.txtDat = New UserCtr.DateTextBox()
        Me.txtObjectID = New UserCtr.ListTextBox()
        Me.txtTaxCode = New System.Windows.Forms.TextBox()
        Me.txtDocument = New System.Windows.Forms.TextBox()
        Me.lblDocument = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblReceiver = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.lblStoreName_value = New System.Windows.Forms.Label()
        Me.dtpMonth = New System.Windows.Forms.DateTimePicker()
        Me.lblStore = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblExport2 = New System.Windows.Forms.Label()
        Me.cMenuShortKey = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShortKey_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Pre = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Next = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_App = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Cancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_OK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_AddDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShortKey_DeleteDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDeliveryAddress = New System.Windows.Forms.Label()
        Me.txtDeliveryAddress = New System.Windows.Forms.TextBox()
        Me.txtCustomerTel = New System.Windows.Forms.TextBox()
        Me.lblCustomerTel = New System.Windows.Forms.Label()
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStoreID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpecDetail = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colProcessingTypeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProcessingRate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuantityForAmount = New UserCtr.NumberCol_Quantity()
        Me.colUnitPrice = New UserCtr.NumberCol_Price()
        Me.colAmount = New UserCtr.NumberCol_Amount()
        Me.colQuantity2 = New UserCtr.NumberCol_Quantity()
        Me.colUnit2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuantity = New UserCtr.NumberCol_Quantity()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnitCostPrice = New UserCtr.NumberCol_Price()
        Me.colCostAmount = New UserCtr.NumberCol_Amount()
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
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1002, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 513)
        Me.Label4.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 513)
        Me.Label3.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 519)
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
        Me.panDetail.Controls.Add(Me.btnAddDetail1)
        Me.panDetail.Controls.Add(Me.btnPayAll)
        Me.panDetail.Controls.Add(Me.txtReceivedAmount)
        Me.panDetail.Controls.Add(Me.Label5)
        Me.panDetail.Controls.Add(Me.lblRemain_value)
        Me.panDetail.Controls.Add(Me.lblRemain)
        Me.panDetail.Controls.Add(Me.lblSumAmount_value)
        Me.panDetail.Controls.Add(Me.lblSumAmount)
        Me.panDetail.Controls.Add(Me.lblInformation)
        Me.panDetail.Controls.Add(Me.lblDeposit)
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.txtDeposit)
        Me.panDetail.Controls.Add(Me.btnApportion)
        Me.panDetail.Controls.Add(Me.btnSearch)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnEdit)
        Me.panDetail.Controls.Add(Me.btnDelete)
        Me.panDetail.Controls.Add(Me.btnNext)
        Me.panDetail.Controls.Add(Me.btnPre)
        Me.panDetail.Controls.Add(Me.btnCopy)
        Me.panDetail.Controls.Add(Me.btnAdd)
        Me.panDetail.Controls.Add(Me.tabDetail)
        Me.panDetail.Location = New System.Drawing.Point(6, 184)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(995, 332)
        Me.panDetail.TabIndex = 18
        '
        'lblSumQty2
        '
        Me.lblSumQty2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQty2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumQty2.Location = New System.Drawing.Point(815, 220)
        Me.lblSumQty2.Name = "lblSumQty2"
        Me.lblSumQty2.Size = New System.Drawing.Size(91, 18)
        Me.lblSumQty2.TabIndex = 64
        Me.lblSumQty2.Text = ""
        Me.lblSumQty2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSumQty2_value
        '
        Me.lblSumQty2_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumQty2_value.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQty2_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumQty2_value.Location = New System.Drawing.Point(909, 220)
        Me.lblSumQty2_value.Name = "lblSumQty2_value"
        Me.lblSumQty2_value.Size = New System.Drawing.Size(81, 18)
        Me.lblSumQty2_value.TabIndex = 63
        Me.lblSumQty2_value.Text = "0.00"
        Me.lblSumQty2_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAddDetail1
        '
        Me.btnAddDetail1.Location = New System.Drawing.Point(6, 220)
        Me.btnAddDetail1.Name = "btnAddDetail1"
        Me.btnAddDetail1.Size = New System.Drawing.Size(147, 24)
        Me.btnAddDetail1.TabIndex = 60
        Me.btnAddDetail1.Text = ""
        Me.btnAddDetail1.UseVisualStyleBackColor = True
        '
        'btnPayAll
        '
        Me.btnPayAll.Location = New System.Drawing.Point(762, 258)
        Me.btnPayAll.Name = "btnPayAll"
        Me.btnPayAll.Size = New System.Drawing.Size(82, 24)
        Me.btnPayAll.TabIndex = 11
        Me.btnPayAll.Text = "Tạo chi phí"
        Me.btnPayAll.UseVisualStyleBackColor = True
        '
        'txtReceivedAmount
        '
        Me.txtReceivedAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceivedAmount.ForeColor = System.Drawing.Color.IndianRed
        Me.txtReceivedAmount.Location = New System.Drawing.Point(638, 258)
        Me.txtReceivedAmount.Name = "txtReceivedAmount"
        Me.txtReceivedAmount.Size = New System.Drawing.Size(122, 23)
        Me.txtReceivedAmount.TabIndex = 12
        Me.txtReceivedAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label5.Location = New System.Drawing.Point(530, 262)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 16)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Tổng phân bổ"
        '
        'lblRemain_value
        '
        Me.lblRemain_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemain_value.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemain_value.ForeColor = System.Drawing.Color.Chocolate
        Me.lblRemain_value.Location = New System.Drawing.Point(638, 281)
        Me.lblRemain_value.Name = "lblRemain_value"
        Me.lblRemain_value.Size = New System.Drawing.Size(122, 16)
        Me.lblRemain_value.TabIndex = 23
        Me.lblRemain_value.Text = "0.00"
        Me.lblRemain_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemain
        '
        Me.lblRemain.AutoSize = True
        Me.lblRemain.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemain.ForeColor = System.Drawing.Color.Brown
        Me.lblRemain.Location = New System.Drawing.Point(530, 282)
        Me.lblRemain.Name = "lblRemain"
        Me.lblRemain.Size = New System.Drawing.Size(53, 14)
        Me.lblRemain.TabIndex = 22
        Me.lblRemain.Text = "Chênh lệch"
        '
        'lblSumAmount_value
        '
        Me.lblSumAmount_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumAmount_value.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount_value.ForeColor = System.Drawing.Color.PaleVioletRed
        Me.lblSumAmount_value.Location = New System.Drawing.Point(638, 220)
        Me.lblSumAmount_value.Name = "lblSumAmount_value"
        Me.lblSumAmount_value.Size = New System.Drawing.Size(123, 16)
        Me.lblSumAmount_value.TabIndex = 21
        Me.lblSumAmount_value.Text = "0.00"
        Me.lblSumAmount_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSumAmount
        '
        Me.lblSumAmount.AutoSize = True
        Me.lblSumAmount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumAmount.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSumAmount.Location = New System.Drawing.Point(530, 222)
        Me.lblSumAmount.Name = "lblSumAmount"
        Me.lblSumAmount.Size = New System.Drawing.Size(105, 14)
        Me.lblSumAmount.TabIndex = 20
        Me.lblSumAmount.Text = "Tổng chi phí nhập"
        '
        'lblInformation
        '
        Me.lblInformation.BackColor = System.Drawing.Color.Transparent
        Me.lblInformation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblInformation.Location = New System.Drawing.Point(118, 7)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(498, 13)
        Me.lblInformation.TabIndex = 11
        Me.lblInformation.Text = "Nhập thông tin dạng text"
        Me.lblInformation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeposit
        '
        Me.lblDeposit.AutoSize = True
        Me.lblDeposit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDeposit.Location = New System.Drawing.Point(530, 241)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(72, 14)
        Me.lblDeposit.TabIndex = 58
        Me.lblDeposit.Text = "Ghi chú chung"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(686, 303)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Tag = "1"
        Me.btnPrint.Text = "Lưu"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'txtDeposit
        '
        Me.txtDeposit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeposit.Location = New System.Drawing.Point(638, 237)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.Size = New System.Drawing.Size(122, 23)
        Me.txtDeposit.TabIndex = 57
        Me.txtDeposit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnApportion
        '
        Me.btnApportion.Location = New System.Drawing.Point(685, 303)
        Me.btnApportion.Name = "btnApportion"
        Me.btnApportion.Size = New System.Drawing.Size(75, 24)
        Me.btnApportion.TabIndex = 8
        Me.btnApportion.Text = "Save"
        Me.btnApportion.UseVisualStyleBackColor = True
        Me.btnApportion.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(610, 303)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 24)
        Me.btnSearch.TabIndex = 7
        Me.btnSearch.Text = "Mới"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(761, 303)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Đóng"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(385, 303)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 24)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Tag = "3"
        Me.btnEdit.Text = "Sửa"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(310, 303)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Tag = "4"
        Me.btnDelete.Text = "Tìm kiếm"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(535, 303)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 24)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Tag = "5"
        Me.btnNext.Text = "Duyệt"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPre
        '
        Me.btnPre.Location = New System.Drawing.Point(460, 303)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(75, 24)
        Me.btnPre.TabIndex = 5
        Me.btnPre.Tag = "5"
        Me.btnPre.Text = "Huỷ duyệt"
        Me.btnPre.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(214, 303)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(96, 24)
        Me.btnCopy.TabIndex = 2
        Me.btnCopy.Tag = "5"
        Me.btnCopy.Text = "Nhập phiếu mẫu"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(139, 303)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Tag = "5"
        Me.btnAdd.Text = "Lưu mẫu"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.tabExportDetail)
        Me.tabDetail.Location = New System.Drawing.Point(6, 3)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SelectedIndex = 0
        Me.tabDetail.Size = New System.Drawing.Size(988, 215)
        Me.tabDetail.TabIndex = 0
        '
        'tabExportDetail
        '
        Me.tabExportDetail.Controls.Add(Me.dgDetail)
        Me.tabExportDetail.Location = New System.Drawing.Point(4, 23)
        Me.tabExportDetail.Name = "tabExportDetail"
        Me.tabExportDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tabExportDetail.Size = New System.Drawing.Size(980, 188)
        Me.tabExportDetail.TabIndex = 0
        Me.tabExportDetail.Text = "Chi tiết"
        Me.tabExportDetail.UseVisualStyleBackColor = True
        '
        'dgDetail
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductID, Me.colCode, Me.colProductName, Me.colSpec, Me.colStoreID, Me.colUnit, Me.colSpecDetail, Me.colProcessingTypeID, Me.colProcessingRate, Me.colQuantityForAmount, Me.colUnitPrice, Me.colAmount, Me.colQuantity2, Me.colUnit2, Me.colNote, Me.colQuantity, Me.colID, Me.colUnitCostPrice, Me.colCostAmount})
        Me.dgDetail.ContextMenuStrip = Me.cMenu
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(-3, -2)
        Me.dgDetail.MergeHeader = True
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = ""
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(984, 190)
        Me.dgDetail.TabIndex = 0
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItem_Delete, Me.mnuItem_CopyRow, Me.mnuItem_Formula, Me.mnuItem_SplittingCode, Me.mnuItem_InsertRow})
        Me.cMenu.Name = "cMenu"
        Me.cMenu.Size = New System.Drawing.Size(181, 114)
        '
        'mnuItem_Delete
        '
        Me.mnuItem_Delete.Name = "mnuItem_Delete"
        Me.mnuItem_Delete.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuItem_Delete.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_Delete.Text = "Other"
        Me.mnuItem_Delete.Visible = False
        '
        'mnuItem_CopyRow
        '
        Me.mnuItem_CopyRow.Name = "mnuItem_CopyRow"
        Me.mnuItem_CopyRow.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuItem_CopyRow.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_CopyRow.Text = "Sao chép xuống"
        '
        'mnuItem_Formula
        '
        Me.mnuItem_Formula.Name = "mnuItem_Formula"
        Me.mnuItem_Formula.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuItem_Formula.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_Formula.Text = "Sao chép &&&&&&&&&&&& dán"
        '
        'mnuItem_SplittingCode
        '
        Me.mnuItem_SplittingCode.Name = "mnuItem_SplittingCode"
        Me.mnuItem_SplittingCode.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuItem_SplittingCode.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_SplittingCode.Text = "Xóa"
        '
        'mnuItem_InsertRow
        '
        Me.mnuItem_InsertRow.Name = "mnuItem_InsertRow"
        Me.mnuItem_InsertRow.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuItem_InsertRow.Size = New System.Drawing.Size(180, 22)
        Me.mnuItem_InsertRow.Text = "Thêm dòng"
        '
        'lblDebitOld_value
        '
        Me.lblDebitOld_value.BackColor = System.Drawing.Color.Transparent
        Me.lblDebitOld_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDebitOld_value.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitOld_value.ForeColor = System.Drawing.Color.Chocolate
        Me.lblDebitOld_value.Location = New System.Drawing.Point(861, 156)
        Me.lblDebitOld_value.Name = "lblDebitOld_value"
        Me.lblDebitOld_value.Size = New System.Drawing.Size(122, 18)
        Me.lblDebitOld_value.TabIndex = 25
        Me.lblDebitOld_value.Text = "0.00"
        Me.lblDebitOld_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDebitOld
        '
        Me.lblDebitOld.AutoSize = True
        Me.lblDebitOld.BackColor = System.Drawing.Color.Transparent
        Me.lblDebitOld.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitOld.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblDebitOld.Location = New System.Drawing.Point(801, 158)
        Me.lblDebitOld.Name = "lblDebitOld"
        Me.lblDebitOld.Size = New System.Drawing.Size(43, 16)
        Me.lblDebitOld.TabIndex = 24
        Me.lblDebitOld.Text = "Tỷ giá"
        '
        'panMaster
        '
        Me.panMaster.BackColor = System.Drawing.Color.Transparent
        Me.panMaster.Location = New System.Drawing.Point(7, 44)
        Me.panMaster.Name = "panMaster"
        Me.panMaster.Size = New System.Drawing.Size(10, 134)
        Me.panMaster.TabIndex = 17
        '
        'txtDueDayQuantity
        '
        Me.txtDueDayQuantity.Location = New System.Drawing.Point(716, 50)
        Me.txtDueDayQuantity.Name = "txtDueDayQuantity"
        Me.txtDueDayQuantity.Size = New System.Drawing.Size(68, 22)
        Me.txtDueDayQuantity.TabIndex = 2
        Me.txtDueDayQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtExtras
        '
        Me.txtExtras.Location = New System.Drawing.Point(924, 106)
        Me.txtExtras.Name = "txtExtras"
        Me.txtExtras.Size = New System.Drawing.Size(35, 22)
        Me.txtExtras.TabIndex = 5
        Me.txtExtras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExtras.Visible = False
        '
        'lblDueDayQuantity
        '
        Me.lblDueDayQuantity.AutoSize = True
        Me.lblDueDayQuantity.BackColor = System.Drawing.Color.Transparent
        Me.lblDueDayQuantity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueDayQuantity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDueDayQuantity.Location = New System.Drawing.Point(592, 53)
        Me.lblDueDayQuantity.Name = "lblDueDayQuantity"
        Me.lblDueDayQuantity.Size = New System.Drawing.Size(105, 14)
        Me.lblDueDayQuantity.TabIndex = 56
        Me.lblDueDayQuantity.Text = "Đơn vị tính vòng Al"
        '
        'lblExtras
        '
        Me.lblExtras.AutoSize = True
        Me.lblExtras.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblExtras.Location = New System.Drawing.Point(858, 110)
        Me.lblExtras.Name = "lblExtras"
        Me.lblExtras.Size = New System.Drawing.Size(57, 14)
        Me.lblExtras.TabIndex = 58
        Me.lblExtras.Text = "Tác quyền"
        Me.lblExtras.Visible = False
        '
        'chkIsDelivery
        '
        Me.chkIsDelivery.AutoSize = True
        Me.chkIsDelivery.BackColor = System.Drawing.Color.Transparent
        Me.chkIsDelivery.Location = New System.Drawing.Point(595, 73)
        Me.chkIsDelivery.Name = "chkIsDelivery"
        Me.chkIsDelivery.Size = New System.Drawing.Size(117, 18)
        Me.chkIsDelivery.TabIndex = 19
        Me.chkIsDelivery.Text = "Là vòng khuyên Al"
        Me.chkIsDelivery.UseVisualStyleBackColor = False
        '
        'cboOrder
        '
        Me.cboOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrder.FormattingEnabled = True
        Me.cboOrder.Location = New System.Drawing.Point(206, 71)
        Me.cboOrder.Name = "cboOrder"
        Me.cboOrder.Size = New System.Drawing.Size(373, 22)
        Me.cboOrder.TabIndex = 3
        '
        'lblOrder
        '
        Me.lblOrder.AutoSize = True
        Me.lblOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblOrder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblOrder.Location = New System.Drawing.Point(114, 76)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(92, 14)
        Me.lblOrder.TabIndex = 55
        Me.lblOrder.Text = "Mẫu lưu trên SOLRIFEN"
        '
        'chkReceipt
        '
        Me.chkReceipt.AutoSize = True
        Me.chkReceipt.BackColor = System.Drawing.Color.Transparent
        Me.chkReceipt.Location = New System.Drawing.Point(679, 94)
        Me.chkReceipt.Name = "chkReceipt"
        Me.chkReceipt.Size = New System.Drawing.Size(103, 18)
        Me.chkReceipt.TabIndex = 15
        Me.chkReceipt.Text = "Được sửa giá?"
        Me.chkReceipt.UseVisualStyleBackColor = False
        Me.chkReceipt.Visible = False
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.Location = New System.Drawing.Point(327, 92)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Size = New System.Drawing.Size(252, 22)
        Me.txtEmployeeName.TabIndex = 5
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.DisplayMember = "Name"
        Me.txtEmployeeID.HeightOfList = 150
        Me.txtEmployeeID.Location = New System.Drawing.Point(206, 92)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Size = New System.Drawing.Size(122, 22)
        Me.txtEmployeeID.TabIndex = 4
        Me.txtEmployeeID.ValueMember = "ID"
        Me.txtEmployeeID.WidthOfList = 200
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployee.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblEmployee.Location = New System.Drawing.Point(115, 96)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(85, 14)
        Me.lblEmployee.TabIndex = 54
        Me.lblEmployee.Text = "Bảng giá phiếu"
        '
        'btnEditCode
        '
        Me.btnEditCode.BackColor = System.Drawing.Color.Transparent
        Me.btnEditCode.FlatAppearance.BorderSize = 0
        Me.btnEditCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditCode.Location = New System.Drawing.Point(789, 113)
        Me.btnEditCode.Name = "btnEditCode"
        Me.btnEditCode.Size = New System.Drawing.Size(70, 21)
        Me.btnEditCode.TabIndex = 53
        Me.btnEditCode.Text = "Thêm vòng"
        Me.btnEditCode.UseVisualStyleBackColor = False
        '
        'txtContent
        '
        Me.txtContent.Location = New System.Drawing.Point(577, 155)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(207, 22)
        Me.txtContent.TabIndex = 11
        '
        'lblContent
        '
        Me.lblContent.AutoSize = True
        Me.lblContent.BackColor = System.Drawing.Color.Transparent
        Me.lblContent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblContent.Location = New System.Drawing.Point(494, 159)
        Me.lblContent.Name = "lblContent"
        Me.lblContent.Size = New System.Drawing.Size(82, 14)
        Me.lblContent.TabIndex = 21
        Me.lblContent.Text = "Ghi chú dài hơn"
        '
        'txtReceiver
        '
        Me.txtReceiver.Location = New System.Drawing.Point(924, 53)
        Me.txtReceiver.Name = "txtReceiver"
        Me.txtReceiver.Size = New System.Drawing.Size(40, 22)
        Me.txtReceiver.TabIndex = 9
        Me.txtReceiver.Visible = False
        '
        'lblTaxCode
        '
        Me.lblTaxCode.AutoSize = True
        Me.lblTaxCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblTaxCode.Location = New System.Drawing.Point(889, 57)
        Me.lblTaxCode.Name = "lblTaxCode"
        Me.lblTaxCode.Size = New System.Drawing.Size(33, 14)
        Me.lblTaxCode.TabIndex = 19
        Me.lblTaxCode.Text = "KH"
        Me.lblTaxCode.Visible = False
        '
        'txtObjectName
        '
        Me.txtObjectName.Location = New System.Drawing.Point(327, 113)
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(457, 22)
        Me.txtObjectName.TabIndex = 7
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(413, 50)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.Size = New System.Drawing.Size(90, 22)
        Me.txtDat.TabIndex = 1
        '
        'txtObjectID
        '
        Me.txtObjectID.DisplayMember = "Name"
        Me.txtObjectID.HeightOfList = 150
        Me.txtObjectID.Location = New System.Drawing.Point(206, 113)
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.Size = New System.Drawing.Size(122, 22)
        Me.txtObjectID.TabIndex = 6
        Me.txtObjectID.ValueMember = "ID"
        Me.txtObjectID.WidthOfList = 200
        '
        'txtTaxCode
        '
        Me.txtTaxCode.Location = New System.Drawing.Point(924, 81)
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(46, 22)
        Me.txtTaxCode.TabIndex = 11
        Me.txtTaxCode.Visible = False
        '
        'txtDocument
        '
        Me.txtDocument.Location = New System.Drawing.Point(786, 83)
        Me.txtDocument.Name = "txtDocument"
        Me.txtDocument.Size = New System.Drawing.Size(61, 22)
        Me.txtDocument.TabIndex = 11
        Me.txtDocument.Visible = False
        '
        'lblDocument
        '
        Me.lblDocument.AutoSize = True
        Me.lblDocument.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocument.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDocument.Location = New System.Drawing.Point(838, 85)
        Me.lblDocument.Name = "lblDocument"
        Me.lblDocument.Size = New System.Drawing.Size(66, 14)
        Me.lblDocument.TabIndex = 0
        Me.lblDocument.Text = "Số PO tham chiếu"
        Me.lblDocument.Visible = False
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(206, 134)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(281, 22)
        Me.txtAddress.TabIndex = 8
        '
        'lblReceiver
        '
        Me.lblReceiver.AutoSize = True
        Me.lblReceiver.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblReceiver.Location = New System.Drawing.Point(797, 53)
        Me.lblReceiver.Name = "lblReceiver"
        Me.lblReceiver.Size = New System.Drawing.Size(62, 14)
        Me.lblReceiver.TabIndex = 0
        Me.lblReceiver.Text = "Đơn vị KH"
        Me.lblReceiver.Visible = False
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblAddress.Location = New System.Drawing.Point(115, 138)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(47, 14)
        Me.lblAddress.TabIndex = 0
        Me.lblAddress.Text = "Ghi chú"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(206, 50)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(122, 22)
        Me.txtNumber.TabIndex = 0
        Me.txtNumber.TabStop = False
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCustomer.Location = New System.Drawing.Point(115, 117)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(79, 14)
        Me.lblCustomer.TabIndex = 0
        Me.lblCustomer.Text = "Số PO nội bộ"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(368, 54)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(37, 14)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = ""
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblNumber.Location = New System.Drawing.Point(115, 54)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(52, 14)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "Số phiếu"
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.lblStoreName_value)
        Me.panTop.Controls.Add(Me.dtpMonth)
        Me.panTop.Controls.Add(Me.lblStore)
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblExport2)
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
        Me.lblStoreName_value.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStoreName_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStoreName_value.Location = New System.Drawing.Point(678, 13)
        Me.lblStoreName_value.Name = "lblStoreName_value"
        Me.lblStoreName_value.Size = New System.Drawing.Size(11, 14)
        Me.lblStoreName_value.TabIndex = 60
        Me.lblStoreName_value.Text = "+"
        '
        'dtpMonth
        '
        Me.dtpMonth.CustomFormat = "dd/MM/yyyy"
        Me.dtpMonth.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonth.Location = New System.Drawing.Point(495, 5)
        Me.dtpMonth.Name = "dtpMonth"
        Me.dtpMonth.ShowUpDown = True
        Me.dtpMonth.Size = New System.Drawing.Size(90, 26)
        Me.dtpMonth.TabIndex = 0
        '
        'lblStore
        '
        Me.lblStore.AutoSize = True
        Me.lblStore.BackColor = System.Drawing.Color.Transparent
        Me.lblStore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblStore.Location = New System.Drawing.Point(600, 13)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(71, 14)
        Me.lblStore.TabIndex = 59
        Me.lblStore.Text = "Ngày giao dịch"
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
        'lblExport2
        '
        Me.lblExport2.BackColor = System.Drawing.Color.Transparent
        Me.lblExport2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExport2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblExport2.Location = New System.Drawing.Point(2, 1)
        Me.lblExport2.Name = "lblExport2"
        Me.lblExport2.Size = New System.Drawing.Size(488, 32)
        Me.lblExport2.TabIndex = 0
        Me.lblExport2.Text = "Chi phí (nhập trực tiếp vào CP)"
        Me.lblExport2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(175, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Add.Text = "Lưu mẫu"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "Sửa"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "Tìm kiếm"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "Phải trả NCC"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "Đặt cọc"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "Xem tồn trong kho"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Search.Text = "Tính chiết khấu"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_App.Text = "Chọn tất cả"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Print.Text = "Lưu"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Save.Text = "In"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Cancel.Text = "Undo"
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
        Me.mnuShortKey_OK.Text = "Xóa dòng"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = "Thiết lập giá"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = "Phóng to"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(633, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(362, 13)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "Hệ thống thực hiện phân bổ chi phí khi áp dụng các mặt hàng cùng nhóm chi phí"
        '
        'lblDeliveryAddress
        '
        Me.lblDeliveryAddress.AutoSize = True
        Me.lblDeliveryAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeliveryAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblDeliveryAddress.Location = New System.Drawing.Point(116, 159)
        Me.lblDeliveryAddress.Name = "lblDeliveryAddress"
        Me.lblDeliveryAddress.Size = New System.Drawing.Size(77, 14)
        Me.lblDeliveryAddress.TabIndex = 72
        Me.lblDeliveryAddress.Text = "Tờ khai hải quan"
        '
        'txtDeliveryAddress
        '
        Me.txtDeliveryAddress.Location = New System.Drawing.Point(206, 155)
        Me.txtDeliveryAddress.Name = "txtDeliveryAddress"
        Me.txtDeliveryAddress.Size = New System.Drawing.Size(281, 22)
        Me.txtDeliveryAddress.TabIndex = 10
        '
        'txtCustomerTel
        '
        Me.txtCustomerTel.Location = New System.Drawing.Point(577, 134)
        Me.txtCustomerTel.Name = "txtCustomerTel"
        Me.txtCustomerTel.Size = New System.Drawing.Size(207, 22)
        Me.txtCustomerTel.TabIndex = 9
        '
        'lblCustomerTel
        '
        Me.lblCustomerTel.AutoSize = True
        Me.lblCustomerTel.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerTel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerTel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCustomerTel.Location = New System.Drawing.Point(495, 138)
        Me.lblCustomerTel.Name = "lblCustomerTel"
        Me.lblCustomerTel.Size = New System.Drawing.Size(70, 14)
        Me.lblCustomerTel.TabIndex = 75
        Me.lblCustomerTel.Text = "Ngày giao hàng"
        '
        'colProductID
        '
        Me.colProductID.DataPropertyName = "ProductID"
        Me.colProductID.HeaderText = "ID colProductID"
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Width = 110
        '
        'colCode
        '
        Me.colCode.DataPropertyName = "Code"
        Me.colCode.HeaderText = "Nhóm chi phí"
        Me.colCode.Name = "colCode"
        Me.colCode.Width = 120
        '
        'colProductName
        '
        Me.colProductName.DataPropertyName = "Description"
        Me.colProductName.HeaderText = "Ký hiệu"
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProductName.Width = 200
        '
        'colSpec
        '
        Me.colSpec.DataPropertyName = "Spec"
        Me.colSpec.FillWeight = 90.0!
        Me.colSpec.HeaderText = "PO Nội bộ"
        Me.colSpec.Name = "colSpec"
        Me.colSpec.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpec.Visible = False
        Me.colSpec.Width = 80
        '
        'colStoreID
        '
        Me.colStoreID.DataPropertyName = "StoreID"
        Me.colStoreID.HeaderText = "PO tham chiếu"
        Me.colStoreID.Name = "colStoreID"
        Me.colStoreID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colStoreID.Width = 60
        '
        'colUnit
        '
        Me.colUnit.DataPropertyName = "UnitID"
        Me.colUnit.HeaderText = "Phân bổ %"
        Me.colUnit.Name = "colUnit"
        Me.colUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit.Width = 50
        '
        'colSpecDetail
        '
        Me.colSpecDetail.DataPropertyName = "Opera"
        Me.colSpecDetail.HeaderText = ""
        Me.colSpecDetail.Name = "colSpecDetail"
        Me.colSpecDetail.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSpecDetail.Width = 30
        '
        'colProcessingTypeID
        '
        Me.colProcessingTypeID.DataPropertyName = "ProcessingTypeID"
        Me.colProcessingTypeID.HeaderText = "Barcode"
        Me.colProcessingTypeID.Name = "colProcessingTypeID"
        Me.colProcessingTypeID.Visible = False
        Me.colProcessingTypeID.Width = 70
        '
        'colProcessingRate
        '
        Me.colProcessingRate.DataPropertyName = "ProcessingRate"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colProcessingRate.DefaultCellStyle = DataGridViewCellStyle3
        Me.colProcessingRate.HeaderText = "colProcessingRate"
        Me.colProcessingRate.Name = "colProcessingRate"
        Me.colProcessingRate.Visible = False
        Me.colProcessingRate.Width = 60
        '
        'colQuantityForAmount
        '
        Me.colQuantityForAmount.DataPropertyName = "QuantityForAmount"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantityForAmount.DefaultCellStyle = DataGridViewCellStyle4
        Me.colQuantityForAmount.Digital = 2
        Me.colQuantityForAmount.HeaderText = "Tổng số lượng"
        Me.colQuantityForAmount.Name = "colQuantityForAmount"
        Me.colQuantityForAmount.Width = 70
        '
        'colUnitPrice
        '
        Me.colUnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnitPrice.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUnitPrice.Digital = 2
        Me.colUnitPrice.HeaderText = "Thuế"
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
        Me.colAmount.Width = 90
        '
        'colQuantity2
        '
        Me.colQuantity2.DataPropertyName = "Quantity2"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity2.DefaultCellStyle = DataGridViewCellStyle7
        Me.colQuantity2.Digital = 2
        Me.colQuantity2.HeaderText = "Tổng số lượng"
        Me.colQuantity2.Name = "colQuantity2"
        Me.colQuantity2.ReadOnly = True
        Me.colQuantity2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity2.Width = 70
        '
        'colUnit2
        '
        Me.colUnit2.DataPropertyName = "UnitID2"
        Me.colUnit2.HeaderText = "Phân bổ %"
        Me.colUnit2.Name = "colUnit2"
        Me.colUnit2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUnit2.Width = 50
        '
        'colNote
        '
        Me.colNote.DataPropertyName = "Note"
        Me.colNote.HeaderText = "Đơn giá trong PO"
        Me.colNote.Name = "colNote"
        Me.colNote.Width = 80
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle8
        Me.colQuantity.Digital = 2
        Me.colQuantity.HeaderText = "%"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colQuantity.Width = 70
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "Formula"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'colUnitCostPrice
        '
        Me.colUnitCostPrice.DataPropertyName = "UnitCostPrice"
        Me.colUnitCostPrice.Digital = 2
        Me.colUnitCostPrice.HeaderText = "Gía"
        Me.colUnitCostPrice.Name = "colUnitCostPrice"
        Me.colUnitCostPrice.Visible = False
        '
        'colCostAmount
        '
        Me.colCostAmount.DataPropertyName = "CostAmount"
        Me.colCostAmount.Digital = 2
        Me.colCostAmount.HeaderText = "Tỷ giá"
        Me.colCostAmount.Name = "colCostAmount"
        Me.colCostAmount.Visible = False
        '
        'frmExport2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 525)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.txtCustomerTel)
        Me.Controls.Add(Me.lblCustomerTel)
        Me.Controls.Add(Me.lblDeliveryAddress)
        Me.Controls.Add(Me.txtDeliveryAddress)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDueDayQuantity)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.txtExtras)
        Me.Controls.Add(Me.panMaster)
        Me.Controls.Add(Me.lblDebitOld_value)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.lblDebitOld)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblDueDayQuantity)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblExtras)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkIsDelivery)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboOrder)
        Me.Controls.Add(Me.txtDat)
        Me.Controls.Add(Me.lblOrder)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.chkReceipt)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtEmployeeName)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.txtEmployeeID)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.lblEmployee)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.btnEditCode)
        Me.Controls.Add(Me.lblReceiver)
        Me.Controls.Add(Me.txtContent)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblContent)
        Me.Controls.Add(Me.lblDocument)
        Me.Controls.Add(Me.txtReceiver)
        Me.Controls.Add(Me.txtDocument)
        Me.Controls.Add(Me.lblTaxCode)
        Me.Controls.Add(Me.txtTaxCode)
        Me.Controls.Add(Me.txtObjectName)
        Me.Controls.Add(Me.txtObjectID)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmExport2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chi phí khác"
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
