<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCloseBook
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panTop = New System.Windows.Forms.Panel
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblOpenCloseBook = New System.Windows.Forms.Label
        Me.panDetail = New System.Windows.Forms.Panel
        Me.lblSum_value = New System.Windows.Forms.Label
        Me.lblSum = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.dgDetail = New UserCtr.DataGridView
        Me.btnCloseBook = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnOpenBook = New System.Windows.Forms.Button
        Me.colMonth = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.panTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDetail.SuspendLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(6, 433)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(302, 6)
        Me.Label2.TabIndex = 47
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(6, 433)
        Me.Label3.TabIndex = 48
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(308, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(6, 433)
        Me.Label4.TabIndex = 49
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(314, 6)
        Me.Label1.TabIndex = 46
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.Transparent
        Me.panTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panTop.Controls.Add(Me.cboYear)
        Me.panTop.Controls.Add(Me.lblYear)
        Me.panTop.Controls.Add(Me.PictureBox1)
        Me.panTop.Controls.Add(Me.lblOpenCloseBook)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(6, 6)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(302, 64)
        Me.panTop.TabIndex = 50
        '
        'cboYear
        '
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.Location = New System.Drawing.Point(130, 38)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(72, 22)
        Me.cboYear.TabIndex = 1
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(93, 41)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(31, 14)
        Me.lblYear.TabIndex = 2
        Me.lblYear.Text = "Year"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 1)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblOpenCloseBook
        '
        Me.lblOpenCloseBook.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenCloseBook.Font = New System.Drawing.Font("Verdana", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenCloseBook.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.lblOpenCloseBook.Location = New System.Drawing.Point(2, 1)
        Me.lblOpenCloseBook.Name = "lblOpenCloseBook"
        Me.lblOpenCloseBook.Size = New System.Drawing.Size(299, 32)
        Me.lblOpenCloseBook.TabIndex = 0
        Me.lblOpenCloseBook.Text = "OPEN/CLOSE BOOK"
        Me.lblOpenCloseBook.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panDetail
        '
        Me.panDetail.BackColor = System.Drawing.Color.Transparent
        Me.panDetail.Controls.Add(Me.btnCloseBook)
        Me.panDetail.Controls.Add(Me.btnExit)
        Me.panDetail.Controls.Add(Me.btnOpenBook)
        Me.panDetail.Controls.Add(Me.lblSum_value)
        Me.panDetail.Controls.Add(Me.lblSum)
        Me.panDetail.Controls.Add(Me.btnDelete)
        Me.panDetail.Controls.Add(Me.dgDetail)
        Me.panDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDetail.Location = New System.Drawing.Point(6, 70)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(302, 363)
        Me.panDetail.TabIndex = 51
        '
        'lblSum_value
        '
        Me.lblSum_value.BackColor = System.Drawing.Color.Transparent
        Me.lblSum_value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum_value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSum_value.Location = New System.Drawing.Point(754, 3)
        Me.lblSum_value.Name = "lblSum_value"
        Me.lblSum_value.Size = New System.Drawing.Size(133, 15)
        Me.lblSum_value.TabIndex = 49
        Me.lblSum_value.Text = "0"
        Me.lblSum_value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSum
        '
        Me.lblSum.AutoSize = True
        Me.lblSum.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.lblSum.Location = New System.Drawing.Point(672, 4)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Size = New System.Drawing.Size(73, 13)
        Me.lblSum.TabIndex = 48
        Me.lblSum.Text = "TotalMonth:"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(296, 456)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 24)
        Me.btnDelete.TabIndex = 11
        Me.btnDelete.Tag = "T1776"
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'dgDetail
        '
        Me.dgDetail.AllowUserToAddRows = False
        Me.dgDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDetail.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMonth, Me.colStatus, Me.colSelect})
        Me.dgDetail.EnableHeadersVisualStyles = False
        Me.dgDetail.Location = New System.Drawing.Point(12, 2)
        Me.dgDetail.MergeHeader = False
        Me.dgDetail.Name = "dgDetail"
        Me.dgDetail.OrderOfEnterKeys = String.Empty
        Me.dgDetail.RowHeadersWidth = 31
        Me.dgDetail.Size = New System.Drawing.Size(277, 312)
        Me.dgDetail.TabIndex = 10
        '
        'btnCloseBook
        '
        Me.btnCloseBook.Location = New System.Drawing.Point(108, 330)
        Me.btnCloseBook.Name = "btnCloseBook"
        Me.btnCloseBook.Size = New System.Drawing.Size(75, 24)
        Me.btnCloseBook.TabIndex = 52
        Me.btnCloseBook.Tag = "T1598"
        Me.btnCloseBook.Text = "Close Book"
        Me.btnCloseBook.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(183, 330)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 24)
        Me.btnExit.TabIndex = 51
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnOpenBook
        '
        Me.btnOpenBook.Location = New System.Drawing.Point(33, 330)
        Me.btnOpenBook.Name = "btnOpenBook"
        Me.btnOpenBook.Size = New System.Drawing.Size(75, 24)
        Me.btnOpenBook.TabIndex = 50
        Me.btnOpenBook.Tag = "T1598"
        Me.btnOpenBook.Text = "Open Book"
        Me.btnOpenBook.UseVisualStyleBackColor = True
        '
        'colMonth
        '
        Me.colMonth.DataPropertyName = "Month"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colMonth.DefaultCellStyle = DataGridViewCellStyle3
        Me.colMonth.HeaderText = "Month"
        Me.colMonth.Name = "colMonth"
        Me.colMonth.ReadOnly = True
        Me.colMonth.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMonth.Width = 60
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        Me.colStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colStatus.Width = 117
        '
        'colSelect
        '
        Me.colSelect.HeaderText = "Select"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Width = 60
        '
        'frmCloseBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(314, 439)
        Me.Controls.Add(Me.panDetail)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmCloseBook"
        Me.Text = "frmCloseBook"
        Me.panTop.ResumeLayout(False)
        Me.panTop.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDetail.ResumeLayout(False)
        Me.panDetail.PerformLayout()
        CType(Me.dgDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOpenCloseBook As System.Windows.Forms.Label
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents lblSum_value As System.Windows.Forms.Label
    Friend WithEvents lblSum As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents dgDetail As UserCtr.DataGridView
    Friend WithEvents btnCloseBook As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnOpenBook As System.Windows.Forms.Button
    Friend WithEvents colMonth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
