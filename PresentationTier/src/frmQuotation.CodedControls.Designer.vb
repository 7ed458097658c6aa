Partial Class frmQuotation
    Inherits System.Windows.Forms.Form

    Friend WithEvents ibp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ibq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ibr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ibs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ibt As System.Windows.Forms.TextBox
    Friend WithEvents ibu As System.Windows.Forms.Label
    Friend WithEvents ibv As System.Windows.Forms.Button
    Friend WithEvents ibw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ibx As System.Windows.Forms.TextBox
    Friend WithEvents iby As System.Windows.Forms.DateTimePicker
    Friend WithEvents ibz As UserCtr.DateTextBox
    Friend WithEvents ica As System.Windows.Forms.Label
    Friend WithEvents icb As System.Windows.Forms.Label
    Friend WithEvents icc As System.Windows.Forms.TextBox
    Friend WithEvents icd As System.Windows.Forms.TextBox
    Friend WithEvents ice As System.Windows.Forms.Label
    Friend WithEvents icf As UserCtr.DataGridView
    Friend WithEvents icg As System.Windows.Forms.TextBox
    Friend WithEvents ich As System.Windows.Forms.Label
    Friend WithEvents ici As System.Windows.Forms.TextBox
    Friend WithEvents icj As System.Windows.Forms.Label
    Friend WithEvents ick As System.Windows.Forms.TextBox
    Friend WithEvents icl As System.Windows.Forms.Label
    Friend WithEvents icm As System.Windows.Forms.Label
    Friend WithEvents icn As System.Windows.Forms.Label
    Friend WithEvents ico As System.Windows.Forms.TextBox
    Friend WithEvents icp As System.Windows.Forms.Label
    Friend WithEvents icq As System.Windows.Forms.TextBox
    Friend WithEvents icr As System.Windows.Forms.Label
    Friend WithEvents ics As System.Windows.Forms.TextBox
    Friend WithEvents ict As System.Windows.Forms.Label
    Friend WithEvents icu As System.Windows.Forms.TextBox
    Friend WithEvents icv As System.Windows.Forms.Label
    Friend WithEvents icw As System.Windows.Forms.Label
    Friend WithEvents icx As System.Windows.Forms.Label
    Friend WithEvents icy As System.Windows.Forms.Label
    Friend WithEvents icz As System.Windows.Forms.Label
    Friend WithEvents ida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idd As UserCtr.NumberCol_Quantity
    Friend WithEvents ide As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents idf As UserCtr.NumberCol_Price
    Friend WithEvents idg As UserCtr.NumberCol_Amount
    Friend WithEvents idh As UserCtr.NumberCol
    Friend WithEvents idi As UserCtr.NumberCol_Price
    Friend WithEvents idj As UserCtr.NumberCol_Amount
    Friend WithEvents idk As UserCtr.NumberCol_Quantity
    Friend WithEvents idl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idm As UserCtr.NumberCol_Quantity
    Friend WithEvents idn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ido As System.Windows.Forms.ToolStripMenuItem

End Class
