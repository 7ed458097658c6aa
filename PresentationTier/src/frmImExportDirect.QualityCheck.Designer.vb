Partial Class frmImExportDirect
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuStripExcelQC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStripTaoMoiQC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStripXoaQC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStripTaoMoi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStripXoa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStripIn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtProductMaterialCodesSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblProductMaterialCodesSearch As System.Windows.Forms.Label
    Friend WithEvents btnClearFilter As System.Windows.Forms.Button
    Friend WithEvents mnuStripImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCreatedDate As System.Windows.Forms.TextBox
    Friend WithEvents dtpkCreatedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents mnuStripExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCreatedDate As System.Windows.Forms.Label
    Friend WithEvents txtQuotationEstNo As UserCtr.NumBerTextBox
    Friend WithEvents lblQuotationEstNo As System.Windows.Forms.Label
    Friend WithEvents lblKCS_Year As System.Windows.Forms.Label
    Friend WithEvents txtKCS_Year As UserCtr.NumBerTextBox
    Friend WithEvents lblCusCtrID As System.Windows.Forms.Label
    Friend WithEvents cbxCusCtrID As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents chkStatus As System.Windows.Forms.CheckBox
    Friend WithEvents lblExportStockNo As System.Windows.Forms.Label
    Friend WithEvents txtExportStockNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents txtCreatedBy As System.Windows.Forms.TextBox
    Friend WithEvents txtCommodityID As UserCtr.ListTextBox
    Friend WithEvents txtWarehouseStockNo As System.Windows.Forms.TextBox
    Friend WithEvents txtWarehouseCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCommodityID As System.Windows.Forms.Label
    Friend WithEvents lblWarehouseStockNo As System.Windows.Forms.Label
    Friend WithEvents lblECustomShop As System.Windows.Forms.Label
    Friend WithEvents txtWarehouseName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtExpireDate As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtQuotationEstDate As System.Windows.Forms.TextBox
    Friend WithEvents lblCreatedDateE As System.Windows.Forms.Label
    Friend WithEvents txtRegistrantName As System.Windows.Forms.TextBox
    Friend WithEvents txtProductMaterialCode As UserCtr.ListTextBox
    Friend WithEvents lbProductMaterialCode As System.Windows.Forms.Label
    Friend WithEvents txtProductMaterialName As System.Windows.Forms.TextBox
    Friend WithEvents txtKCSNo As UserCtr.ListTextBox
    Friend WithEvents lblRegistrantName As System.Windows.Forms.Label
    Friend WithEvents chkEStatus As System.Windows.Forms.CheckBox
    Friend WithEvents txtQuantityE As UserCtr.NumBerTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ColumnNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
