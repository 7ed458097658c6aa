Partial Class frmReceipt
    Inherits System.Windows.Forms.Form

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.radCardR = New System.Windows.Forms.RadioButton
        Me.radCashR = New System.Windows.Forms.RadioButton
        Me.radTransferR = New System.Windows.Forms.RadioButton
        Me.radLimitR = New System.Windows.Forms.RadioButton
        Me.radNormalR = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboCus = New System.Windows.Forms.ComboBox
        Me.txtCus = New UserCtr.ListTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnDefault = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCreate = New System.Windows.Forms.Button
        Me.txtRemained = New UserCtr.NumBerTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCardNoR = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtContent = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtReceiptNO = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbEnterU = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt_code = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.Label10 = New System.Windows.Forms.Label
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
        Me.cboPJ = New System.Windows.Forms.ComboBox
        Me.cboCusC = New System.Windows.Forms.ComboBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.DateTimePicker2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(0, 6)
        Me.Panel1.Name = StringTable.Lookup(736422223)
        Me.Panel1.Size = New System.Drawing.Size(779, 42)
        Me.Panel1.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(546, 17)
        Me.Label12.Name = StringTable.Lookup(736422206)
        Me.Label12.Size = New System.Drawing.Size(11, 14)
        Me.Label12.TabIndex = 66
        Me.Label12.Text = StringTable.Lookup(736422183)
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
        Me.DateTimePicker2.CustomFormat = StringTable.Lookup(736422373)
        Me.DateTimePicker2.Font = New System.Drawing.Font(StringTable.Lookup(736422355), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(358, 10)
        Me.DateTimePicker2.Name = StringTable.Lookup(736422337)
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(93, 26)
        Me.DateTimePicker2.TabIndex = 0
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
        Me.Panel2.Controls.Add(Me.cboCusC)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.radCardR)
        Me.Panel2.Controls.Add(Me.radCashR)
        Me.Panel2.Controls.Add(Me.radTransferR)
        Me.Panel2.Controls.Add(Me.radLimitR)
        Me.Panel2.Controls.Add(Me.radNormalR)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cboCus)
        Me.Panel2.Controls.Add(Me.txtCus)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.txtRemained)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtCardNoR)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtContent)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtAddress)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txtReceiptNO)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cmbEnterU)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txt_code)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(3, 48)
        Me.Panel2.Name = StringTable.Lookup(736422006)
        Me.Panel2.Size = New System.Drawing.Size(779, 182)
        Me.Panel2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font(StringTable.Lookup(736422355), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Chocolate
        Me.Label3.Location = New System.Drawing.Point(312, 116)
        Me.Label3.Name = StringTable.Lookup(736409298)
        Me.Label3.Size = New System.Drawing.Size(135, 22)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = StringTable.Lookup(736420043)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.radCardR.AutoSize = True
        Me.radCardR.BackColor = System.Drawing.Color.Transparent
        Me.radCardR.Location = New System.Drawing.Point(557, 127)
        Me.radCardR.Name = StringTable.Lookup(736384405)
        Me.radCardR.Size = New System.Drawing.Size(210, 18)
        Me.radCardR.TabIndex = 33
        Me.radCardR.Text = StringTable.Lookup(736378080)
        Me.radCardR.UseVisualStyleBackColor = False
        Me.radCardR.Visible = False
        '
        'radCashR
        '
        Me.radCashR.AutoSize = True
        Me.radCashR.BackColor = System.Drawing.Color.Transparent
        Me.radCashR.Location = New System.Drawing.Point(640, 26)
        Me.radCashR.Name = StringTable.Lookup(736378054)
        Me.radCashR.Size = New System.Drawing.Size(126, 18)
        Me.radCashR.TabIndex = 32
        Me.radCashR.Text = StringTable.Lookup(736378038)
        Me.radCashR.UseVisualStyleBackColor = False
        '
        'radTransferR
        '
        Me.radTransferR.AutoSize = True
        Me.radTransferR.BackColor = System.Drawing.Color.Transparent
        Me.radTransferR.Location = New System.Drawing.Point(476, 26)
        Me.radTransferR.Name = StringTable.Lookup(736385597)
        Me.radTransferR.Size = New System.Drawing.Size(125, 18)
        Me.radTransferR.TabIndex = 31
        Me.radTransferR.Text = StringTable.Lookup(736377999)
        Me.radTransferR.UseVisualStyleBackColor = False
        '
        'radLimitR
        '
        Me.radLimitR.AutoSize = True
        Me.radLimitR.BackColor = System.Drawing.Color.Transparent
        Me.radLimitR.Location = New System.Drawing.Point(640, 3)
        Me.radLimitR.Name = StringTable.Lookup(736394548)
        Me.radLimitR.Size = New System.Drawing.Size(104, 18)
        Me.radLimitR.TabIndex = 30
        Me.radLimitR.Text = StringTable.Lookup(736378726)
        Me.radLimitR.UseVisualStyleBackColor = False
        '
        'radNormalR
        '
        Me.radNormalR.AutoSize = True
        Me.radNormalR.BackColor = System.Drawing.Color.Transparent
        Me.radNormalR.Checked = True
        Me.radNormalR.Location = New System.Drawing.Point(476, 3)
        Me.radNormalR.Name = StringTable.Lookup(736394562)
        Me.radNormalR.Size = New System.Drawing.Size(114, 18)
        Me.radNormalR.TabIndex = 29
        Me.radNormalR.TabStop = True
        Me.radNormalR.Text = StringTable.Lookup(736378698)
        Me.radNormalR.UseVisualStyleBackColor = False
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
        Me.cboCus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCus.DropDownWidth = 580
        Me.cboCus.FormattingEnabled = True
        Me.cboCus.Location = New System.Drawing.Point(97, 31)
        Me.cboCus.Name = StringTable.Lookup(736378687)
        Me.cboCus.Size = New System.Drawing.Size(350, 22)
        Me.cboCus.TabIndex = 3
        '
        'txtCus
        '
        Me.txtCus.DisplayMember = Nothing
        Me.txtCus.HeightOfList = 100
        Me.txtCus.Location = New System.Drawing.Point(97, 53)
        Me.txtCus.MaxLength = 20
        Me.txtCus.Name = StringTable.Lookup(736421990)
        Me.txtCus.Size = New System.Drawing.Size(113, 22)
        Me.txtCus.TabIndex = 4
        Me.txtCus.ValueMember = String.Empty
        Me.txtCus.WidthOfList = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnDefault)
        Me.GroupBox2.Controls.Add(Me.btnSave)
        Me.GroupBox2.Controls.Add(Me.btnPrint)
        Me.GroupBox2.Controls.Add(Me.btnDelete)
        Me.GroupBox2.Controls.Add(Me.btnCreate)
        Me.GroupBox2.Location = New System.Drawing.Point(213, 141)
        Me.GroupBox2.Name = StringTable.Lookup(736421960)
        Me.GroupBox2.Size = New System.Drawing.Size(382, 38)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        '
        'btnDefault
        '
        Me.btnDefault.Location = New System.Drawing.Point(303, 10)
        Me.btnDefault.Name = StringTable.Lookup(736423908)
        Me.btnDefault.Size = New System.Drawing.Size(75, 24)
        Me.btnDefault.TabIndex = 4
        Me.btnDefault.Text = StringTable.Lookup(736421944)
        Me.btnDefault.UseVisualStyleBackColor = True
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
        Me.btnCreate.Location = New System.Drawing.Point(3, 10)
        Me.btnCreate.Name = StringTable.Lookup(736422089)
        Me.btnCreate.Size = New System.Drawing.Size(75, 24)
        Me.btnCreate.TabIndex = 0
        Me.btnCreate.Tag = StringTable.Lookup(736422086)
        Me.btnCreate.Text = StringTable.Lookup(736422078)
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'txtRemained
        '
        Me.txtRemained.Location = New System.Drawing.Point(97, 116)
        Me.txtRemained.Name = StringTable.Lookup(736422057)
        Me.txtRemained.Size = New System.Drawing.Size(113, 22)
        Me.txtRemained.TabIndex = 9
        Me.txtRemained.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.txtCardNoR.Location = New System.Drawing.Point(533, 96)
        Me.txtCardNoR.Name = StringTable.Lookup(736422782)
        Me.txtCardNoR.Size = New System.Drawing.Size(234, 22)
        Me.txtCardNoR.TabIndex = 8
        Me.txtCardNoR.Visible = False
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
        Me.txtContent.Location = New System.Drawing.Point(97, 95)
        Me.txtContent.Name = StringTable.Lookup(736422723)
        Me.txtContent.Size = New System.Drawing.Size(350, 22)
        Me.txtContent.TabIndex = 7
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
        Me.txtAddress.Location = New System.Drawing.Point(97, 74)
        Me.txtAddress.Name = StringTable.Lookup(736422665)
        Me.txtAddress.Size = New System.Drawing.Size(350, 22)
        Me.txtAddress.TabIndex = 6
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
        Me.txtReceiptNO.Location = New System.Drawing.Point(209, 53)
        Me.txtReceiptNO.Name = StringTable.Lookup(736422870)
        Me.txtReceiptNO.Size = New System.Drawing.Size(238, 22)
        Me.txtReceiptNO.TabIndex = 5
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
        Me.cmbEnterU.CustomFormat = StringTable.Lookup(736422815)
        Me.cmbEnterU.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cmbEnterU.Location = New System.Drawing.Point(346, 9)
        Me.cmbEnterU.Name = StringTable.Lookup(736422784)
        Me.cmbEnterU.Size = New System.Drawing.Size(101, 22)
        Me.cmbEnterU.TabIndex = 2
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
        Me.txt_code.Location = New System.Drawing.Point(97, 9)
        Me.txt_code.Name = StringTable.Lookup(736422503)
        Me.txt_code.Size = New System.Drawing.Size(113, 22)
        Me.txt_code.TabIndex = 1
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
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader7, Me.ColumnHeader4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(12, 258)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = StringTable.Lookup(736422641)
        Me.ListView1.Size = New System.Drawing.Size(758, 304)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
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
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font(StringTable.Lookup(736423232), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label10.Location = New System.Drawing.Point(151, 241)
        Me.Label10.Name = StringTable.Lookup(736422628)
        Me.Label10.Size = New System.Drawing.Size(11, 14)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = StringTable.Lookup(736422183)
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
        Me.cboPJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPJ.FormattingEnabled = True
        Me.cboPJ.Location = New System.Drawing.Point(611, 236)
        Me.cboPJ.Name = StringTable.Lookup(736426667)
        Me.cboPJ.Size = New System.Drawing.Size(159, 22)
        Me.cboPJ.TabIndex = 44
        '
        'cboCusC
        '
        Me.cboCusC.DropDownHeight = 150
        Me.cboCusC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCusC.DropDownWidth = 145
        Me.cboCusC.FormattingEnabled = True
        Me.cboCusC.IntegralHeight = False
        Me.cboCusC.Location = New System.Drawing.Point(476, 53)
        Me.cboCusC.Name = StringTable.Lookup(736378853)
        Me.cboCusC.Size = New System.Drawing.Size(291, 22)
        Me.cboCusC.TabIndex = 41
        '
        'frmReceipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(782, 574)
        Me.Controls.Add(Me.txtProject)
        Me.Controls.Add(Me.cboPJ)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ListView1)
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
