''' <summary>
''' Names frmOrderVendor reads from SMmodule, with the values its code implies: the states of the
''' order (its voucher code compares them after ToUpper), the setting that puts the store's sign in
''' the number (its value equals the key when the sign is on), how the number is shown (sign,
''' separator, date yyMM without separators, number), the date format of its date boxes (the
''' program's short date pattern), and the price and amount columns of its line grid.
''' </summary>
Partial Public Module SMmodule
    Public Const mstrOrderVendorStateViewOnly As String = "VIEW"
    Public Const mstrOrderVendorStateEdit As String = "EDIT"
    Public Const mstrOrderVendorStateAddNew As String = "ADD"
    Public Const mPrefixSign As String = "OrderVendorSign"
    Public Const mPrefixNumber As String = "/"
    Public Const mstrShortDateTemp As String = "yyMM"
    Public Const mstrSplitCharDay As String = "/"
    Public Const mLongDateFormat As String = "MM/dd/yyyy"
    Public Const mintKeyColumnMoney As Integer = 7
    Public Const mintKeyColumnIntoMoney As Integer = 8
End Module
