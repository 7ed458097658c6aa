Partial Class frmReceiptBank
    Inherits System.Windows.Forms.Form

    Friend WithEvents ikd As System.Windows.Forms.Panel
    Friend WithEvents ike As System.Windows.Forms.Label
    Friend WithEvents ikf As System.Windows.Forms.Panel
    Friend WithEvents ikg As System.Windows.Forms.DateTimePicker
    Friend WithEvents ikh As System.Windows.Forms.Label
    Friend WithEvents iki As System.Windows.Forms.TextBox
    Friend WithEvents ikj As System.Windows.Forms.Label
    Friend WithEvents ikk As System.Windows.Forms.TextBox
    Friend WithEvents ikl As System.Windows.Forms.Label
    Friend WithEvents ikm As System.Windows.Forms.TextBox
    Friend WithEvents ikn As System.Windows.Forms.Label
    Friend WithEvents iko As System.Windows.Forms.TextBox
    Friend WithEvents ikp As System.Windows.Forms.Label
    Friend WithEvents ikq As System.Windows.Forms.TextBox
    Friend WithEvents ikr As System.Windows.Forms.Label
    Friend WithEvents iks As UserCtr.NumBerTextBox
    Friend WithEvents ikt As System.Windows.Forms.Label
    Friend WithEvents iku As System.Windows.Forms.GroupBox
    Friend WithEvents ikv As System.Windows.Forms.Button
    Friend WithEvents ikw As System.Windows.Forms.Button
    Friend WithEvents ikx As System.Windows.Forms.Button
    Friend WithEvents iky As System.Windows.Forms.Button
    Friend WithEvents ikz As System.Windows.Forms.Button
    Friend WithEvents ila As System.Windows.Forms.Label
    Friend WithEvents ilb As System.Windows.Forms.ListView
    Friend WithEvents ilc As System.Windows.Forms.ColumnHeader
    Friend WithEvents ild As System.Windows.Forms.ColumnHeader
    Friend WithEvents ile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ilf As System.Windows.Forms.ColumnHeader
    Friend WithEvents ilg As System.Windows.Forms.ColumnHeader
    Friend WithEvents ilh As System.Windows.Forms.ColumnHeader
    Friend WithEvents ili As System.Windows.Forms.DateTimePicker
    Friend WithEvents ilj As System.Windows.Forms.Label
    Friend WithEvents ilk As System.Windows.Forms.GroupBox
    Friend WithEvents ill As System.Windows.Forms.Label
    Friend WithEvents ilm As System.Windows.Forms.Label
    Friend WithEvents iln As System.Windows.Forms.Label
    Friend WithEvents ilo As System.Windows.Forms.Label
    Friend WithEvents ilp As UserCtr.ListTextBox
    Friend WithEvents ilq As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ilr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ils As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ily As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ima As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imd As System.Windows.Forms.ToolStripMenuItem

End Class
