Partial Class frmReceipt
    Inherits System.Windows.Forms.Form

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblStoreName = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtpMonthYear = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCloseAmount = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.rdInputType5 = New System.Windows.Forms.RadioButton
        Me.rdInputType4 = New System.Windows.Forms.RadioButton
        Me.rdInputType3 = New System.Windows.Forms.RadioButton
        Me.rdInputType2 = New System.Windows.Forms.RadioButton
        Me.rdInputType1 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbxExport = New System.Windows.Forms.ComboBox
        Me.txtCustomerID = New SMControl.MaskTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtAmount = New SMControl.NumberTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDoccument = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtObjectAddress = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtObjectName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lstInformation = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.lblHistoryAmount = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveCIQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HistoryOfMobileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HistoryOfFEeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReourmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintQRCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnDoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMobiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.F4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.F8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtProject = New System.Windows.Forms.Label
        Me.cboStore = New System.Windows.Forms.ComboBox
        Me.cbxObjectName = New System.Windows.Forms.ComboBox
        Me.lblObjectName2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lblStoreName)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.dtpMonthYear)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(0, 6)
        Me.Panel1.Name = StringTable.Lookup(736422223)
        Me.Panel1.Size = New System.Drawing.Size(779, 42)
        Me.Panel1.TabIndex = 0
        '
        'Label12
        '
        Me.lblStoreName.AutoSize = True
        Me.lblStoreName.BackColor = System.Drawing.Color.Transparent
        Me.lblStoreName.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStoreName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStoreName.Location = New System.Drawing.Point(546, 17)
        Me.lblStoreName.Name = StringTable.Lookup(736422206)
        Me.lblStoreName.Size = New System.Drawing.Size(11, 14)
        Me.lblStoreName.TabIndex = 66
        Me.lblStoreName.Text = StringTable.Lookup(736422183)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(468, 17)
        Me.Label8.Name = StringTable.Lookup(736422175)
        Me.Label8.Size = New System.Drawing.Size(71, 14)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = StringTable.Lookup(736422158)
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 37)
        Me.GroupBox1.Name = StringTable.Lookup(736422389)
        Me.GroupBox1.Size = New System.Drawing.Size(784, 2)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'DateTimePicker2
        '
        Me.dtpMonthYear.CustomFormat = StringTable.Lookup(736422373)
        Me.dtpMonthYear.Font = New System.Drawing.Font(StringTable.Lookup(736422355), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMonthYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonthYear.Location = New System.Drawing.Point(358, 10)
        Me.dtpMonthYear.Name = StringTable.Lookup(736422337)
        Me.dtpMonthYear.ShowUpDown = True
        Me.dtpMonthYear.Size = New System.Drawing.Size(93, 26)
        Me.dtpMonthYear.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(4, 11)
        Me.Label5.Name = StringTable.Lookup(736385992)
        Me.Label5.Size = New System.Drawing.Size(348, 24)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = StringTable.Lookup(736377863)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.cbxObjectName)
        Me.Panel2.Controls.Add(Me.lblCloseAmount)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.rdInputType5)
        Me.Panel2.Controls.Add(Me.rdInputType4)
        Me.Panel2.Controls.Add(Me.rdInputType3)
        Me.Panel2.Controls.Add(Me.rdInputType2)
        Me.Panel2.Controls.Add(Me.rdInputType1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cbxExport)
        Me.Panel2.Controls.Add(Me.txtCustomerID)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.txtAmount)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtDoccument)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtDescription)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtObjectAddress)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txtObjectName)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.dtpDate)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txtNumber)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.lblObjectName2)
        Me.lblObjectName2.Location = New System.Drawing.Point(97, 141) : Me.lblObjectName2.Size = New System.Drawing.Size(110, 14) : Me.lblObjectName2.Name = "lblObjectName2"
        Me.Panel2.Location = New System.Drawing.Point(3, 48)
        Me.Panel2.Name = StringTable.Lookup(736422006)
        Me.Panel2.Size = New System.Drawing.Size(779, 182)
        Me.Panel2.TabIndex = 1
        '
        'Label3
        '
        Me.lblCloseAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblCloseAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCloseAmount.Font = New System.Drawing.Font(StringTable.Lookup(736422355), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseAmount.ForeColor = System.Drawing.Color.Chocolate
        Me.lblCloseAmount.Location = New System.Drawing.Point(312, 116)
        Me.lblCloseAmount.Name = StringTable.Lookup(736409298)
        Me.lblCloseAmount.Size = New System.Drawing.Size(135, 22)
        Me.lblCloseAmount.TabIndex = 35
        Me.lblCloseAmount.Text = StringTable.Lookup(736420043)
        Me.lblCloseAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(237, 121)
        Me.Label1.Name = StringTable.Lookup(736409274)
        Me.Label1.Size = New System.Drawing.Size(39, 14)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = StringTable.Lookup(736409260)
        '
        'radCardR
        '
        Me.rdInputType5.AutoSize = True
        Me.rdInputType5.BackColor = System.Drawing.Color.Transparent
        Me.rdInputType5.Location = New System.Drawing.Point(557, 127)
        Me.rdInputType5.Name = StringTable.Lookup(736384405)
        Me.rdInputType5.Size = New System.Drawing.Size(210, 18)
        Me.rdInputType5.TabIndex = 33
        Me.rdInputType5.Text = StringTable.Lookup(736378080)
        Me.rdInputType5.UseVisualStyleBackColor = False
        Me.rdInputType5.Visible = False
        '
        'radCashR
        '
        Me.rdInputType4.AutoSize = True
        Me.rdInputType4.BackColor = System.Drawing.Color.Transparent
        Me.rdInputType4.Location = New System.Drawing.Point(640, 26)
        Me.rdInputType4.Name = StringTable.Lookup(736378054)
        Me.rdInputType4.Size = New System.Drawing.Size(126, 18)
        Me.rdInputType4.TabIndex = 32
        Me.rdInputType4.Text = StringTable.Lookup(736378038)
        Me.rdInputType4.UseVisualStyleBackColor = False
        '
        'radTransferR
        '
        Me.rdInputType3.AutoSize = True
        Me.rdInputType3.BackColor = System.Drawing.Color.Transparent
        Me.rdInputType3.Location = New System.Drawing.Point(476, 26)
        Me.rdInputType3.Name = StringTable.Lookup(736385597)
        Me.rdInputType3.Size = New System.Drawing.Size(125, 18)
        Me.rdInputType3.TabIndex = 31
        Me.rdInputType3.Text = StringTable.Lookup(736377999)
        Me.rdInputType3.UseVisualStyleBackColor = False
        '
        'radLimitR
        '
        Me.rdInputType2.AutoSize = True
        Me.rdInputType2.BackColor = System.Drawing.Color.Transparent
        Me.rdInputType2.Location = New System.Drawing.Point(640, 3)
        Me.rdInputType2.Name = StringTable.Lookup(736394548)
        Me.rdInputType2.Size = New System.Drawing.Size(104, 18)
        Me.rdInputType2.TabIndex = 30
        Me.rdInputType2.Text = StringTable.Lookup(736378726)
        Me.rdInputType2.UseVisualStyleBackColor = False
        '
        'radNormalR
        '
        Me.rdInputType1.AutoSize = True
        Me.rdInputType1.BackColor = System.Drawing.Color.Transparent
        Me.rdInputType1.Checked = True
        Me.rdInputType1.Location = New System.Drawing.Point(476, 3)
        Me.rdInputType1.Name = StringTable.Lookup(736394562)
        Me.rdInputType1.Size = New System.Drawing.Size(114, 18)
        Me.rdInputType1.TabIndex = 29
        Me.rdInputType1.TabStop = True
        Me.rdInputType1.Text = StringTable.Lookup(736378698)
        Me.rdInputType1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(25, 35)
        Me.Label4.Name = StringTable.Lookup(736423251)
        Me.Label4.Size = New System.Drawing.Size(65, 14)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = StringTable.Lookup(736384856)
        '
        'cboCus
        '
        Me.cbxExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxExport.DropDownWidth = 580
        Me.cbxExport.FormattingEnabled = True
        Me.cbxExport.Location = New System.Drawing.Point(97, 31)
        Me.cbxExport.Name = StringTable.Lookup(736378687)
        Me.cbxExport.Size = New System.Drawing.Size(350, 22)
        Me.cbxExport.TabIndex = 3
        '
        'txtCus
        '
        Me.txtCustomerID.DisplayMember = Nothing
        Me.txtCustomerID.HeightOfList = 100
        Me.txtCustomerID.Location = New System.Drawing.Point(97, 53)
        Me.txtCustomerID.MaxLength = 20
        Me.txtCustomerID.Name = StringTable.Lookup(736421990)
        Me.txtCustomerID.Size = New System.Drawing.Size(113, 22)
        Me.txtCustomerID.TabIndex = 4
        Me.txtCustomerID.ValueMember = String.Empty
        Me.txtCustomerID.WidthOfList = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnCancel)
        Me.GroupBox2.Controls.Add(Me.btnSave)
        Me.GroupBox2.Controls.Add(Me.btnPrint)
        Me.GroupBox2.Controls.Add(Me.btnDelete)
        Me.GroupBox2.Controls.Add(Me.btnAdd)
        Me.GroupBox2.Location = New System.Drawing.Point(213, 141)
        Me.GroupBox2.Name = StringTable.Lookup(736421960)
        Me.GroupBox2.Size = New System.Drawing.Size(382, 38)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        '
        'btnDefault
        '
        Me.btnCancel.Location = New System.Drawing.Point(303, 10)
        Me.btnCancel.Name = StringTable.Lookup(736423908)
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = StringTable.Lookup(736421944)
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(228, 10)
        Me.btnSave.Name = StringTable.Lookup(736421940)
        Me.btnSave.Size = New System.Drawing.Size(75, 24)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Tag = StringTable.Lookup(736421923)
        Me.btnSave.Text = StringTable.Lookup(736421915)
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(153, 10)
        Me.btnPrint.Name = StringTable.Lookup(736421908)
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Tag = StringTable.Lookup(736421892)
        Me.btnPrint.Text = StringTable.Lookup(736422140)
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(78, 10)
        Me.btnDelete.Name = StringTable.Lookup(736422134)
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Tag = StringTable.Lookup(736422116)
        Me.btnDelete.Text = StringTable.Lookup(736422108)
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnCreate
        '
        Me.btnAdd.Location = New System.Drawing.Point(3, 10)
        Me.btnAdd.Name = StringTable.Lookup(736422089)
        Me.btnAdd.Size = New System.Drawing.Size(75, 24)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Tag = StringTable.Lookup(736422086)
        Me.btnAdd.Text = StringTable.Lookup(736422078)
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtRemained
        '
        Me.txtAmount.Location = New System.Drawing.Point(97, 116)
        Me.txtAmount.Name = StringTable.Lookup(736422057)
        Me.txtAmount.Size = New System.Drawing.Size(113, 22)
        Me.txtAmount.TabIndex = 9
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(25, 120)
        Me.Label7.Name = StringTable.Lookup(736422041)
        Me.Label7.Size = New System.Drawing.Size(46, 14)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = StringTable.Lookup(736422025)
        '
        'txtCardNoR
        '
        Me.txtDoccument.Location = New System.Drawing.Point(533, 96)
        Me.txtDoccument.Name = StringTable.Lookup(736422782)
        Me.txtDoccument.Size = New System.Drawing.Size(234, 22)
        Me.txtDoccument.TabIndex = 8
        Me.txtDoccument.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(472, 100)
        Me.Label14.Name = StringTable.Lookup(736422753)
        Me.Label14.Size = New System.Drawing.Size(61, 14)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = StringTable.Lookup(736422740)
        Me.Label14.Visible = False
        '
        'txtContent
        '
        Me.txtDescription.Location = New System.Drawing.Point(97, 95)
        Me.txtDescription.Name = StringTable.Lookup(736422723)
        Me.txtDescription.Size = New System.Drawing.Size(350, 22)
        Me.txtDescription.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(25, 99)
        Me.Label13.Name = StringTable.Lookup(736422696)
        Me.Label13.Size = New System.Drawing.Size(62, 14)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = StringTable.Lookup(736378671)
        '
        'txtAddress
        '
        Me.txtObjectAddress.Location = New System.Drawing.Point(97, 74)
        Me.txtObjectAddress.Name = StringTable.Lookup(736422665)
        Me.txtObjectAddress.Size = New System.Drawing.Size(350, 22)
        Me.txtObjectAddress.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(25, 76)
        Me.Label6.Name = StringTable.Lookup(736422896)
        Me.Label6.Size = New System.Drawing.Size(42, 14)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = StringTable.Lookup(736422881)
        '
        'txtReceiptNO
        '
        Me.txtObjectName.Location = New System.Drawing.Point(209, 53)
        Me.txtObjectName.Name = StringTable.Lookup(736422870)
        Me.txtObjectName.Size = New System.Drawing.Size(238, 22)
        Me.txtObjectName.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(25, 57)
        Me.Label2.Name = StringTable.Lookup(736422842)
        Me.Label2.Size = New System.Drawing.Size(45, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = StringTable.Lookup(736422828)
        '
        'cmbEnterU
        '
        Me.dtpDate.CustomFormat = StringTable.Lookup(736422815)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(346, 9)
        Me.dtpDate.Name = StringTable.Lookup(736422784)
        Me.dtpDate.Size = New System.Drawing.Size(101, 22)
        Me.dtpDate.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(295, 14)
        Me.Label15.Name = StringTable.Lookup(736422526)
        Me.Label15.Size = New System.Drawing.Size(34, 14)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = StringTable.Lookup(736422508)
        '
        'txt_code
        '
        Me.txtNumber.Location = New System.Drawing.Point(97, 9)
        Me.txtNumber.Name = StringTable.Lookup(736422503)
        Me.txtNumber.Size = New System.Drawing.Size(113, 22)
        Me.txtNumber.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(25, 13)
        Me.Label11.Name = StringTable.Lookup(736422487)
        Me.Label11.Size = New System.Drawing.Size(55, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = StringTable.Lookup(736422471)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(12, 241)
        Me.Label9.Name = StringTable.Lookup(736422446)
        Me.Label9.Size = New System.Drawing.Size(134, 14)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = StringTable.Lookup(736378632)
        '
        'ListView1
        '
        Me.lstInformation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader7, Me.ColumnHeader4})
        Me.lstInformation.FullRowSelect = True
        Me.lstInformation.GridLines = True
        Me.lstInformation.Location = New System.Drawing.Point(12, 258)
        Me.lstInformation.MultiSelect = False
        Me.lstInformation.Name = StringTable.Lookup(736422641)
        Me.lstInformation.Size = New System.Drawing.Size(758, 304)
        Me.lstInformation.TabIndex = 0
        Me.lstInformation.UseCompatibleStateImageBehavior = False
        Me.lstInformation.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = StringTable.Lookup(736422635)
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = StringTable.Lookup(736422471)
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = StringTable.Lookup(736422508)
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = StringTable.Lookup(736422828)
        Me.ColumnHeader3.Width = 200
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = StringTable.Lookup(736378671)
        Me.ColumnHeader7.Width = 180
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = StringTable.Lookup(736422025)
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 120
        '
        'Label10
        '
        Me.lblHistoryAmount.AutoSize = True
        Me.lblHistoryAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblHistoryAmount.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistoryAmount.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblHistoryAmount.Location = New System.Drawing.Point(151, 241)
        Me.lblHistoryAmount.Name = StringTable.Lookup(736422628)
        Me.lblHistoryAmount.Size = New System.Drawing.Size(11, 14)
        Me.lblHistoryAmount.TabIndex = 16
        Me.lblHistoryAmount.Text = StringTable.Lookup(736422183)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = StringTable.Lookup(736422611)
        Me.Panel3.Size = New System.Drawing.Size(782, 6)
        Me.Panel3.TabIndex = 17
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 570)
        Me.Panel4.Name = StringTable.Lookup(736422592)
        Me.Panel4.Size = New System.Drawing.Size(782, 4)
        Me.Panel4.TabIndex = 18
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 6)
        Me.Panel5.Name = StringTable.Lookup(736422590)
        Me.Panel5.Size = New System.Drawing.Size(4, 564)
        Me.Panel5.TabIndex = 19
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(778, 6)
        Me.Panel6.Name = StringTable.Lookup(736422572)
        Me.Panel6.Size = New System.Drawing.Size(4, 564)
        Me.Panel6.TabIndex = 20
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.DropShadowEnabled = False
        Me.ContextMenuStrip1.Font = New System.Drawing.Font(StringTable.Lookup(736412369), 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.SaveCIQToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.PrintToolStripMenuItem, Me.HistoryOfMobileToolStripMenuItem, Me.HistoryOfFEeToolStripMenuItem, Me.FindToolStripMenuItem, Me.ReourmeToolStripMenuItem, Me.PrintQRCodeToolStripMenuItem, Me.SaveToolStripMenuItem, Me.UnDoToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.DeleteMobiToolStripMenuItem, Me.F4ToolStripMenuItem, Me.F8ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = StringTable.Lookup(736422537)
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(191, 334)
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = StringTable.Lookup(736421245)
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.NewToolStripMenuItem.Text = StringTable.Lookup(736421219)
        '
        'SaveCIQToolStripMenuItem
        '
        Me.SaveCIQToolStripMenuItem.Name = StringTable.Lookup(736421214)
        Me.SaveCIQToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.SaveCIQToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SaveCIQToolStripMenuItem.Text = StringTable.Lookup(736421189)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = StringTable.Lookup(736421183)
        Me.DeleteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DeleteToolStripMenuItem.Text = StringTable.Lookup(736421144)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = StringTable.Lookup(736421138)
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PrintToolStripMenuItem.Text = StringTable.Lookup(736421369)
        '
        'HistoryOfMobileToolStripMenuItem
        '
        Me.HistoryOfMobileToolStripMenuItem.Name = StringTable.Lookup(736421367)
        Me.HistoryOfMobileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.HistoryOfMobileToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.HistoryOfMobileToolStripMenuItem.Text = StringTable.Lookup(736421341)
        '
        'HistoryOfFEeToolStripMenuItem
        '
        Me.HistoryOfFEeToolStripMenuItem.Name = StringTable.Lookup(736421335)
        Me.HistoryOfFEeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.HistoryOfFEeToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.HistoryOfFEeToolStripMenuItem.Text = StringTable.Lookup(736421310)
        '
        'FindToolStripMenuItem
        '
        Me.FindToolStripMenuItem.Name = StringTable.Lookup(736421289)
        Me.FindToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FindToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.FindToolStripMenuItem.Text = StringTable.Lookup(736421266)
        '
        'ReourmeToolStripMenuItem
        '
        Me.ReourmeToolStripMenuItem.Name = StringTable.Lookup(736421260)
        Me.ReourmeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ReourmeToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ReourmeToolStripMenuItem.Text = StringTable.Lookup(736420978)
        '
        'PrintQRCodeToolStripMenuItem
        '
        Me.PrintQRCodeToolStripMenuItem.Name = StringTable.Lookup(736420975)
        Me.PrintQRCodeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintQRCodeToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PrintQRCodeToolStripMenuItem.Text = StringTable.Lookup(736421915)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = StringTable.Lookup(736420951)
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SaveToolStripMenuItem.Text = StringTable.Lookup(736420926)
        '
        'UnDoToolStripMenuItem
        '
        Me.UnDoToolStripMenuItem.Name = StringTable.Lookup(736420904)
        Me.UnDoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UnDoToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.UnDoToolStripMenuItem.Text = StringTable.Lookup(736420881)
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = StringTable.Lookup(736420875)
        Me.PrintPreviewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PrintPreviewToolStripMenuItem.Text = StringTable.Lookup(736421106)
        '
        'DeleteMobiToolStripMenuItem
        '
        Me.DeleteMobiToolStripMenuItem.Name = StringTable.Lookup(736421102)
        Me.DeleteMobiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.DeleteMobiToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DeleteMobiToolStripMenuItem.Text = StringTable.Lookup(736421075)
        '
        'F4ToolStripMenuItem
        '
        Me.F4ToolStripMenuItem.Name = StringTable.Lookup(736421058)
        Me.F4ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.F4ToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.F4ToolStripMenuItem.Text = StringTable.Lookup(736421038)
        '
        'F8ToolStripMenuItem
        '
        Me.F8ToolStripMenuItem.Name = StringTable.Lookup(736421008)
        Me.F8ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.F8ToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.F8ToolStripMenuItem.Text = StringTable.Lookup(736421759)
        '
        'txtProject
        '
        Me.txtProject.AutoSize = True
        Me.txtProject.BackColor = System.Drawing.Color.Transparent
        Me.txtProject.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProject.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txtProject.Location = New System.Drawing.Point(539, 240)
        Me.txtProject.Name = StringTable.Lookup(736385751)
        Me.txtProject.Size = New System.Drawing.Size(66, 14)
        Me.txtProject.TabIndex = 45
        Me.txtProject.Text = StringTable.Lookup(736385735)
        '
        'cboPJ
        '
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(611, 236)
        Me.cboStore.Name = StringTable.Lookup(736426667)
        Me.cboStore.Size = New System.Drawing.Size(159, 22)
        Me.cboStore.TabIndex = 44
        '
        'cboCusC
        '
        Me.cbxObjectName.DropDownHeight = 150
        Me.cbxObjectName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxObjectName.DropDownWidth = 145
        Me.cbxObjectName.FormattingEnabled = True
        Me.cbxObjectName.IntegralHeight = False
        Me.cbxObjectName.Location = New System.Drawing.Point(476, 53)
        Me.cbxObjectName.Name = StringTable.Lookup(736378853)
        Me.cbxObjectName.Size = New System.Drawing.Size(291, 22)
        Me.cbxObjectName.TabIndex = 41
        '
        'frmReceipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(782, 574)
        Me.Controls.Add(Me.txtProject)
        Me.Controls.Add(Me.cboStore)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblHistoryAmount)
        Me.Controls.Add(Me.lstInformation)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = StringTable.Lookup(736401097)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.Lookup(736401097)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
