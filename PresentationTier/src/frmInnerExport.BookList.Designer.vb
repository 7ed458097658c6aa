Partial Class frmInnerExport
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblExpDeadline As System.Windows.Forms.Label
    Friend WithEvents lblExportBook As System.Windows.Forms.Label
    Friend WithEvents lblExpDlBy As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label

    Friend WithEvents btnAddBook As System.Windows.Forms.Button
    Friend WithEvents btnEditBook As System.Windows.Forms.Button
    Friend WithEvents btnSaveBook As System.Windows.Forms.Button
    Friend WithEvents btnUndoBook As System.Windows.Forms.Button
    Friend WithEvents btnDeleteBook As System.Windows.Forms.Button
    Friend WithEvents btnCloseBook As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDetail As System.Windows.Forms.TabPage
    Friend WithEvents dgBookList As UserCtr.DataGridView
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents dtPubDate As UserCtr.DateTextBox
    Friend WithEvents cboAccount As UserCtr.ListTextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOrderDate As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmndExportbook As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddNewCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuReceiveBook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSentMail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPostInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintBook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
