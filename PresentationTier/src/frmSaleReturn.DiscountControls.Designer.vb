Partial Class frmSaleReturn
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents btnCustomer As System.Windows.Forms.Button
    Friend WithEvents btnArea As System.Windows.Forms.Button
    Friend WithEvents btnmCreditClass As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dtgrdDetail As UserCtr.DataGridView
    Friend WithEvents pnHeader As System.Windows.Forms.Panel
    Friend WithEvents txtRetNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustID As UserCtr.DateTextBox
    Friend WithEvents cboSaleName As UserCtr.ListTextBox
    Friend WithEvents txtDisPer As System.Windows.Forms.TextBox
    Friend WithEvents txtDisAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblDateTerm As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents CMuDeleteRow As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MuClearContent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboStockName As System.Windows.Forms.ComboBox
    Friend WithEvents CMuAddStock As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuComboInputKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuTextBoxInputKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuListBoxInputKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuInputKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem

End Class
