<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceivableSummaryBook_View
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.btnReload = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.lblCloseCredit_value = New System.Windows.Forms.Label
        Me.lblCloseDebit_value = New System.Windows.Forms.Label
        Me.lblArisingCredit_value = New System.Windows.Forms.Label
        Me.lblOpenCredit_value = New System.Windows.Forms.Label
        Me.lblArisingDebit_value = New System.Windows.Forms.Label
        Me.lblOpenDebit_value = New System.Windows.Forms.Label
        Me.lblSum = New System.Windows.Forms.Label
        Me.dgResult = New UserCtr.DataGridView
        Me.colOtherTransID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colObject = New System.Windows.Forms.DataGridViewLinkColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOpenDebit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOpenCredit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDebit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCredit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCloseDebit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCloseCredit = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblToDate_value = New System.Windows.Forms.Label
        Me.lblFromDate_value = New System.Windows.Forms.Label
        Me.lblSummaryData = New System.Windows.Forms.Label
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.txtObjectName = New UserCtr.ListTextBox2
        Me.cboStore = New System.Windows.Forms.ComboBox
        Me.panDetail.SuspendLayout()
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenuShortKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(1002, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 501)
        Me.Label4.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 501)
        Me.Label3.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 507)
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
        Me.panDetail.Controls.Add(Me.btnReload)
        Me.panDetail.Controls.Add(Me.btnPrint)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.lblCloseCredit_value)
        Me.panDetail.Controls.Add(Me.lblCloseDebit_value)
        Me.panDetail.Controls.Add(Me.lblArisingCredit_value)
        Me.panDetail.Controls.Add(Me.lblOpenCredit_value)
        Me.panDetail.Controls.Add(Me.lblArisingDebit_value)
        Me.panDetail.Controls.Add(Me.lblOpenDebit_value)
        Me.panDetail.Controls.Add(Me.lblSum)
        Me.panDetail.Controls.Add(Me.dgResult)
        Me.panDetail.Location = New System.Drawing.Point(6, 64)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(992, 441)
        Me.panDetail.TabIndex = 17
        '
        'btnReload
        '
        Me.btnReload.Location = New System.Drawing.Point(80, 414)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(91, 24)
        Me.btnReload.TabIndex = 39
        Me.btnReload.Tag = String.Empty
        Me.btnReload.Text = "Btn_Reload"
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(5, 414)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 24)
        Me.btnPrint.TabIndex = 38
        Me.btnPrint.Tag = "Btn_Exit"
        Me.btnPrint.Text = "Btn_Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(171, 414)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 37
        Me.btnExit.Text = "Btn_Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblCloseCredit_value
        '
        Me.lblCloseCredit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCloseCredit_value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseCredit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblCloseCredit_value.Location = New System.Drawing.Point(860, 415)
        Me.lblCloseCredit_value.Name = "lblCloseCredit_value"
        Me.lblCloseCredit_value.Size = New System.Drawing.Size(100, 20)
        Me.lblCloseCredit_value.TabIndex = 33
        Me.lblCloseCredit_value.Text = "xxxxx"
        Me.lblCloseCredit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCloseDebit_value
        '
        Me.lblCloseDebit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCloseDebit_value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseDebit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblCloseDebit_value.Location = New System.Drawing.Point(761, 415)
        Me.lblCloseDebit_value.Name = "lblCloseDebit_value"
        Me.lblCloseDebit_value.Size = New System.Drawing.Size(100, 20)
        Me.lblCloseDebit_value.TabIndex = 34
        Me.lblCloseDebit_value.Text = "xxxxx"
        Me.lblCloseDebit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblArisingCredit_value
        '
        Me.lblArisingCredit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArisingCredit_value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArisingCredit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblArisingCredit_value.Location = New System.Drawing.Point(662, 415)
        Me.lblArisingCredit_value.Name = "lblArisingCredit_value"
        Me.lblArisingCredit_value.Size = New System.Drawing.Size(100, 20)
        Me.lblArisingCredit_value.TabIndex = 26
        Me.lblArisingCredit_value.Text = "xxxxx"
        Me.lblArisingCredit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOpenCredit_value
        '
        Me.lblOpenCredit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOpenCredit_value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenCredit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblOpenCredit_value.Location = New System.Drawing.Point(464, 415)
        Me.lblOpenCredit_value.Name = "lblOpenCredit_value"
        Me.lblOpenCredit_value.Size = New System.Drawing.Size(100, 20)
        Me.lblOpenCredit_value.TabIndex = 31
        Me.lblOpenCredit_value.Text = "xxxxx"
        Me.lblOpenCredit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblArisingDebit_value
        '
        Me.lblArisingDebit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArisingDebit_value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArisingDebit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblArisingDebit_value.Location = New System.Drawing.Point(563, 415)
        Me.lblArisingDebit_value.Name = "lblArisingDebit_value"
        Me.lblArisingDebit_value.Size = New System.Drawing.Size(100, 20)
        Me.lblArisingDebit_value.TabIndex = 27
        Me.lblArisingDebit_value.Text = "xxxxx"
        Me.lblArisingDebit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOpenDebit_value
        '
        Me.lblOpenDebit_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOpenDebit_value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenDebit_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblOpenDebit_value.Location = New System.Drawing.Point(365, 415)
        Me.lblOpenDebit_value.Name = "lblOpenDebit_value"
        Me.lblOpenDebit_value.Size = New System.Drawing.Size(100, 20)
        Me.lblOpenDebit_value.TabIndex = 32
        Me.lblOpenDebit_value.Text = "xxxxx"
        Me.lblOpenDebit_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSum
        '
        Me.lblSum.AutoSize = True
        Me.lblSum.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblSum.Location = New System.Drawing.Point(283, 419)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(73, 13)
        Me.lblSum.TabIndex = 25
        Me.lblSum.Text = "xxxxxxxxxx"
        '
        'dgResult
        '
        Me.dgResult.AllowUserToAddRows = False
        Me.dgResult.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.AliceBlue
        Me.dgResult.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgResult.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgResult.ColumnHeadersHeight = 25
        Me.dgResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOtherTransID, Me.colObject, Me.colDescription, Me.colOpenDebit, Me.colOpenCredit, Me.colDebit, Me.colCredit, Me.colCloseDebit, Me.colCloseCredit})
        Me.dgResult.EnableHeadersVisualStyles = False
        Me.dgResult.Location = New System.Drawing.Point(6, 0)
        Me.dgResult.MergeHeader = True
        Me.dgResult.Name = "dgResult"
        Me.dgResult.OrderOfEnterKeys = ""
        Me.dgResult.RowHeadersWidth = 40
        Me.dgResult.Size = New System.Drawing.Size(984, 412)
        Me.dgResult.TabIndex = 7
        '
        'colOtherTransID
        '
        Me.colOtherTransID.DataPropertyName = "OtherTransID"
        Me.colOtherTransID.HeaderText = "OtherTransID"
        Me.colOtherTransID.Name = "colOtherTransID"
        Me.colOtherTransID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colOtherTransID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOtherTransID.Visible = False
        '
        'colObject
        '
        Me.colObject.DataPropertyName = "Object"
        Me.colObject.HeaderText = "HeaderText"
        Me.colObject.LinkColor = System.Drawing.Color.Blue
        Me.colObject.Name = "colObject"
        Me.colObject.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colObject.Width = 80
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.HeaderText = "Txt_Object"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescription.Width = 240
        '
        'colOpenDebit
        '
        Me.colOpenDebit.DataPropertyName = "OpenDebit"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colOpenDebit.DefaultCellStyle = DataGridViewCellStyle1
        Me.colOpenDebit.HeaderText = "Txt_Value"
        Me.colOpenDebit.Name = "colOpenDebit"
        '
        'colOpenCredit
        '
        Me.colOpenCredit.DataPropertyName = "OpenCredit"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colOpenCredit.DefaultCellStyle = DataGridViewCellStyle2
        Me.colOpenCredit.HeaderText = "Txt_Debit"
        Me.colOpenCredit.Name = "colOpenCredit"
        '
        'colDebit
        '
        Me.colDebit.DataPropertyName = "Debit"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDebit.DefaultCellStyle = DataGridViewCellStyle3
        Me.colDebit.HeaderText = "Txt_Value"
        Me.colDebit.Name = "colDebit"
        Me.colDebit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDebit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colCredit
        '
        Me.colCredit.DataPropertyName = "Credit"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCredit.DefaultCellStyle = DataGridViewCellStyle4
        Me.colCredit.HeaderText = "Txt_Debit"
        Me.colCredit.Name = "colCredit"
        Me.colCredit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colCloseDebit
        '
        Me.colCloseDebit.DataPropertyName = "CloseDebit"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCloseDebit.DefaultCellStyle = DataGridViewCellStyle5
        Me.colCloseDebit.HeaderText = "Txt_Value"
        Me.colCloseDebit.Name = "colCloseDebit"
        '
        'colCloseCredit
        '
        Me.colCloseCredit.DataPropertyName = "CloseCredit"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCloseCredit.DefaultCellStyle = DataGridViewCellStyle6
        Me.colCloseCredit.HeaderText = "Txt_Debit"
        Me.colCloseCredit.Name = "colCloseCredit"
        '
        'cMenuShortKey
        '
        Me.cMenuShortKey.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cMenuShortKey.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShortKey_Add, Me.mnuShortKey_Edit, Me.mnuShortKey_Delete, Me.mnuShortKey_Copy, Me.mnuShortKey_Pre, Me.mnuShortKey_Next, Me.mnuShortKey_Search, Me.mnuShortKey_App, Me.mnuShortKey_Print, Me.mnuShortKey_Save, Me.mnuShortKey_Cancel, Me.mnuShortKey_Exit, Me.mnuShortKey_OK, Me.mnuShortKey_AddDetail, Me.mnuShortKey_DeleteDetail})
        Me.cMenuShortKey.Name = "cMenuShortKey"
        Me.cMenuShortKey.Size = New System.Drawing.Size(175, 334)
        '
        'mnuShortKey_Add
        '
        Me.mnuShortKey_Add.Name = "mnuShortKey_Add"
        Me.mnuShortKey_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuShortKey_Add.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Add.Text = "mnuShortKey_Add"
        '
        'mnuShortKey_Edit
        '
        Me.mnuShortKey_Edit.Name = "mnuShortKey_Edit"
        Me.mnuShortKey_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShortKey_Edit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Edit.Text = "mnuShortKey_Edit"
        '
        'mnuShortKey_Delete
        '
        Me.mnuShortKey_Delete.Name = "mnuShortKey_Delete"
        Me.mnuShortKey_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShortKey_Delete.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Delete.Text = "mnuShortKey_Delete"
        '
        'mnuShortKey_Copy
        '
        Me.mnuShortKey_Copy.Name = "mnuShortKey_Copy"
        Me.mnuShortKey_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuShortKey_Copy.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Copy.Text = "mnuShortKey_Copy"
        '
        'mnuShortKey_Pre
        '
        Me.mnuShortKey_Pre.Name = "mnuShortKey_Pre"
        Me.mnuShortKey_Pre.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.mnuShortKey_Pre.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Pre.Text = "mnuShortKey_Pre"
        '
        'mnuShortKey_Next
        '
        Me.mnuShortKey_Next.Name = "mnuShortKey_Next"
        Me.mnuShortKey_Next.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.mnuShortKey_Next.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Next.Text = "mnuShortKey_Next"
        '
        'mnuShortKey_Search
        '
        Me.mnuShortKey_Search.Name = "mnuShortKey_Search"
        Me.mnuShortKey_Search.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuShortKey_Search.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Search.Text = "mnuShortKey_Search"
        '
        'mnuShortKey_App
        '
        Me.mnuShortKey_App.Name = "mnuShortKey_App"
        Me.mnuShortKey_App.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuShortKey_App.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_App.Text = "mnuShortKey_Approve"
        '
        'mnuShortKey_Print
        '
        Me.mnuShortKey_Print.Name = "mnuShortKey_Print"
        Me.mnuShortKey_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuShortKey_Print.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Print.Text = "Btn_Print"
        '
        'mnuShortKey_Save
        '
        Me.mnuShortKey_Save.Name = "mnuShortKey_Save"
        Me.mnuShortKey_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuShortKey_Save.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Save.Text = "mnuShortKey_Save"
        '
        'mnuShortKey_Cancel
        '
        Me.mnuShortKey_Cancel.Name = "mnuShortKey_Cancel"
        Me.mnuShortKey_Cancel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuShortKey_Cancel.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Cancel.Text = "mnuShortKey_Cancel"
        '
        'mnuShortKey_Exit
        '
        Me.mnuShortKey_Exit.Name = "mnuShortKey_Exit"
        Me.mnuShortKey_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuShortKey_Exit.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_Exit.Text = "Btn_Exit"
        '
        'mnuShortKey_OK
        '
        Me.mnuShortKey_OK.Name = "mnuShortKey_OK"
        Me.mnuShortKey_OK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuShortKey_OK.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_OK.Text = "mnuShortKey_OK"
        '
        'mnuShortKey_AddDetail
        '
        Me.mnuShortKey_AddDetail.Name = "mnuShortKey_AddDetail"
        Me.mnuShortKey_AddDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuShortKey_AddDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_AddDetail.Text = "mnuShortKey_AddDetail"
        '
        'mnuShortKey_DeleteDetail
        '
        Me.mnuShortKey_DeleteDetail.Name = "mnuShortKey_DeleteDetail"
        Me.mnuShortKey_DeleteDetail.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuShortKey_DeleteDetail.Size = New System.Drawing.Size(174, 22)
        Me.mnuShortKey_DeleteDetail.Text = "mnuShortKey_DeleteDetail"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.lblCustomer.Location = New System.Drawing.Point(688, 43)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(79, 14)
        Me.lblCustomer.TabIndex = 35
        Me.lblCustomer.Text = "Txt_ReportZone"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(936, 37)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(62, 25)
        Me.btnSearch.TabIndex = 34
        Me.btnSearch.Text = "Btn_View"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblToDate_value
        '
        Me.lblToDate_value.AutoSize = True
        Me.lblToDate_value.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblToDate_value.Location = New System.Drawing.Point(556, 35)
        Me.lblToDate_value.Name = "lblToDate_value"
        Me.lblToDate_value.Size = New System.Drawing.Size(11, 14)
        Me.lblToDate_value.TabIndex = 33
        Me.lblToDate_value.Text = "-"
        '
        'lblFromDate_value
        '
        Me.lblFromDate_value.AutoSize = True
        Me.lblFromDate_value.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate_value.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblFromDate_value.Location = New System.Drawing.Point(409, 35)
        Me.lblFromDate_value.Name = "lblFromDate_value"
        Me.lblFromDate_value.Size = New System.Drawing.Size(11, 14)
        Me.lblFromDate_value.TabIndex = 32
        Me.lblFromDate_value.Text = "-"
        '
        'lblSummaryData
        '
        Me.lblSummaryData.BackColor = System.Drawing.Color.Transparent
        Me.lblSummaryData.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummaryData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblSummaryData.Location = New System.Drawing.Point(6, 6)
        Me.lblSummaryData.Name = "lblSummaryData"
        Me.lblSummaryData.Size = New System.Drawing.Size(993, 27)
        Me.lblSummaryData.TabIndex = 29
        Me.lblSummaryData.Text = "Txt_ReceivableSummaryBook"
        Me.lblSummaryData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(497, 35)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(59, 14)
        Me.lblToDate.TabIndex = 31
        Me.lblToDate.Text = "Txt_ToDate"
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(357, 35)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(53, 14)
        Me.lblFromDate.TabIndex = 30
        Me.lblFromDate.Text = "Txt_Date"
        '
        'txtObjectName
        '
        Me.txtObjectName.DisplayMember = Nothing
        Me.txtObjectName.HeightOfList = 150
        Me.txtObjectName.Location = New System.Drawing.Point(773, 40)
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(163, 22)
        Me.txtObjectName.TabIndex = 36
        Me.txtObjectName.ValueMember = Nothing
        Me.txtObjectName.WidthOfList = 200
        '
        'cboStore
        '
        Me.cboStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStore.FormattingEnabled = True
        Me.cboStore.Location = New System.Drawing.Point(12, 35)
        Me.cboStore.Name = "cboStore"
        Me.cboStore.Size = New System.Drawing.Size(247, 22)
        Me.cboStore.TabIndex = 41
        Me.cboStore.Visible = False
        '
        'frmReceivableSummaryBook_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1008, 513)
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.Controls.Add(Me.cboStore)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.txtObjectName)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.lblToDate_value)
        Me.Controls.Add(Me.lblFromDate_value)
        Me.Controls.Add(Me.lblSummaryData)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.lblFromDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.panDetail)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmReceivableSummaryBook_View"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReceivableSummaryBook_View"
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenuShortKey.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents dgResult As UserCtr.DataGridView
    Friend WithEvents cMenuShortKey As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuShortKey_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Pre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_App As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Cancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_OK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_AddDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShortKey_DeleteDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblArisingCredit_value As System.Windows.Forms.Label
    Friend WithEvents lblArisingDebit_value As System.Windows.Forms.Label
    Friend WithEvents lblSum As System.Windows.Forms.Label
    Friend WithEvents lblCloseCredit_value As System.Windows.Forms.Label
    Friend WithEvents lblCloseDebit_value As System.Windows.Forms.Label
    Friend WithEvents lblOpenCredit_value As System.Windows.Forms.Label
    Friend WithEvents lblOpenDebit_value As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents colOtherTransID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObject As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOpenDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOpenCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCloseDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCloseCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtObjectName As UserCtr.ListTextBox2
    Friend WithEvents lblToDate_value As System.Windows.Forms.Label
    Friend WithEvents lblFromDate_value As System.Windows.Forms.Label
    Friend WithEvents lblSummaryData As System.Windows.Forms.Label
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents cboStore As System.Windows.Forms.ComboBox
End Class
