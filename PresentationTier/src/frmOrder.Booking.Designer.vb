Partial Class frmOrder
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuMoneyEx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnitEx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrowse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSM_SHORTREAD As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnUnlock As System.Windows.Forms.Button
    Friend WithEvents mnuResign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtShortRead As System.Windows.Forms.TextBox
    Friend WithEvents dtpBookingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBookingDate As System.Windows.Forms.Label
    Friend WithEvents chkIsOrder As System.Windows.Forms.CheckBox
    Friend WithEvents txtMoneyUnit As UserCtr.NumBerTextBox
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCustomer As UserCtr.NumBerTextBox
    Friend WithEvents lblCustomerID As System.Windows.Forms.Label
    Friend WithEvents lblContractNo As System.Windows.Forms.Label
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents txtContractNO As UserCtr.DateTextBox
    Friend WithEvents lblPAyment As System.Windows.Forms.Label
    Friend WithEvents txtInvoice As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As UserCtr.ListTextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents btnDetailINfo As System.Windows.Forms.Button
    Friend WithEvents lblBookingPurpose As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboPayment As System.Windows.Forms.ComboBox
    Friend WithEvents lblSupplierInvoiceNo As System.Windows.Forms.Label
    Friend WithEvents chkIsPriceIncludeTax As System.Windows.Forms.CheckBox
    Friend WithEvents ProdNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityCol As UserCtr.NumberCol_Quantity
    Friend WithEvents btnDeleteRecord As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents PriceCol As UserCtr.NumberCol_Price
    Friend WithEvents AmountCol As UserCtr.NumberCol_Amount
    Friend WithEvents txtQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents ProdName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuSearch As System.Windows.Forms.ToolStripMenuItem

End Class
