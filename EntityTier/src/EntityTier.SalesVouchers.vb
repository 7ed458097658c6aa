''' <summary>
''' Names that frmSearchVoucher and the sales voucher forms read on these entities: member and
''' column names the forms bind or filter by, and the status keys of the order status list.
''' </summary>
Partial Public Class ObjectForComboBox
    Public Const pro_Value As String = "ValueMember"
    Public Const pro_Text As String = "TextVN"
    ''' <summary>Keys of the order status list of frmSearchVoucher (all, entered, exported, not exported).</summary>
    Public Const ALL As String = "ALL"
    Public Const ENTER As String = "ENTER"
    Public Const Export As String = "Export"
    Public Const Status_NO_Export As String = "Status_NO_Export"
End Class

Partial Public Class StoreEntity
    Public Const pro_ID As String = "ID"
    Public Const pro_Name As String = "Name"
    Public Const pro_Name2 As String = "Name2"
End Class

Partial Public Class OrderEntity
    Public Const pro_Status As String = "Status"
    ''' <summary>An order's delivery state (0 entered, 1 delivered), the column its entered/exported filter reads.</summary>
    Public Const pro_TypeEnter As String = "DeliveryStatus"
End Class

''' <summary>
''' The voucher kinds frmSearchVoucher is opened for: the table key its callers pass, which the form
''' compares in lower case. Command passes "Import", "Export" and "Order".
''' </summary>
Public Class VoucherTypeEntity
    Public Const Voucher_Import_General As String = "import"
    Public Const Voucher_Export_General As String = "export"
    Public Const Voucher_Order As String = "order"
    Public Const Voucher_Revoke As String = "salereturn"
    Public Const Voucher_Move As String = "stocktransfer"
    Public Const Voucher_Inventory As String = "adjustinventory"
    Public Const Voucher_Change_Out As String = "exportvendor"
    Public Const Voucher_Change_In As String = "smerpordervendor"
    Public Const Voucher_Bug As String = "innerexport"
End Class
