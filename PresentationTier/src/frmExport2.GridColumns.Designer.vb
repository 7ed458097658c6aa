Partial Class frmExport2
    Inherits System.Windows.Forms.Form

#Region " COLUMNS "
    Friend WithEvents colStoreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpecDetail As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colProcessingTypeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProcessingRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantityForAmount As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnitPrice As UserCtr.NumberCol_Price
    Friend WithEvents colAmount As UserCtr.NumberCol_Amount
    Friend WithEvents colQuantity2 As UserCtr.NumberCol_Quantity
    Friend WithEvents colUnit2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As UserCtr.NumberCol_Quantity
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnitCostPrice As UserCtr.NumberCol_Price
    Friend WithEvents colCostAmount As UserCtr.NumberCol_Amount
#End Region

End Class
