''' <summary>
''' The rest of frmPaymentBank: the named constants of its look-ups (frmPaymentBank.PayeeLookup), the states
''' as frmPaymentBank.VoucherLoading spells them, and the setting that puts the store's sign in the number.
''' </summary>
Partial Public Class frmPaymentBank
    Private Const gc_StatusView As String = "DETAIL"
    Private Const gc_StatusNew As String = "ADD"
    ' Menu items (their Function) of the lists F4 opens.
    Private Const gc_CommandCustomerList As String = "frmCustomerList"
    Private Const gc_CommandEmployeeList As String = "frmEmployeeList"
    Private Const gc_CommandVendorList As String = "frmVendorList"
    Private Const gc_CommandBankList As String = "frmBankList"
    ' Members the combos and lists bind, the store list's "all" row, the number's parts.
    Private Const gc_FieldID As String = "ID"
    Private Const gc_FieldName As String = "Name"
    Private Const gc_SeparateBetween As String = "Name2"
    Private Const gc_All As String = "All"
    Private Const gc_FormatMonth As String = "yyMM"
    Private Const gc_Separate As String = "/"
    Private Const gc_FormatDate As String = "dd/MM/yyyy"
    Private Const gc_DayIsClose As String = "The day "
    Private Const gc_DayIsCloseMessage As String = " is closed."
    ' Config key and the value of it that puts the store's sign before the number.
    Private Const mStoreName As String = "PaymentBankSign"
    Private Const mConfPrefixNumberDP As String = "1"
End Class
