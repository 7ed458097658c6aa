''' <summary>
''' The named constants that frmImExportDirect imports from SMcommon.SM: its form states, the
''' development user, its message texts (the second argument of mShowMessage is the kind of box)
''' and its print keys.
''' </summary>
Public Module SM
    ' Form states; the form compares them after ToUpper.
    Public Const gc_ACTION_Add As String = "ADD"
    Public Const gc_ACTION_Update As String = "UPDATE"
    Public Const gc_ACTION_REVIEW As String = "REVIEW"
    ' The user who may change a voucher already compared with its invoice (compared in lower case).
    Public Const gc_USERNAME_DEVELOPMENT As String = "development"
    ' Command of the customer list in the menu (MenuBus.GetItemByCommand).
    Public Const gc_ACTION_CUSTOMER As String = "frmCustomerList"

    Public Const gc_STR_Default_Date As String = "01/01/1900"
    Public Const gc_STR_Paren_End As String = ")"

    Public Const gc_MESSAGE_DO_NOT_FIX As String = "WARN"
    Public Const gc_MESSAGE_NOTIFY_CANNOT_DELETE As String = "WARN"
    Public Const gc_MESSAGE_CONFIRM_DELETE_EXPORT_INPUT As String = "YESNO"
    Public Const gc_MESSAGE_CLOSE_SAVE_DEFAULT As String = "DELETE"
    Public Const gc_MESSAGE_ClientObject As String = "The voucher is compared with its invoice and can't be changed."
    Public Const gc_MESSAGE_DO_NOT_DELETE As String = "The voucher is compared with its invoice and can't be deleted."
    Public Const gc_MESSAGE_Export_Vendor As String = "Goods of this voucher were returned to the vendor ("
    Public Const gc_MESSAGE_CONFIRM_DELETE_RECORD As String = "Delete the voucher "
    Public Const gc_CONTENT_MESSAGE_CANNOT_CREAT_DOC As String = "No voucher can be made on "
    Public Const gc_MESSAGE_ClonseDateObject As String = ": the day is closed."

    ' Print keys of frmPrintGeneral: the direct im/export voucher is its "exportwithport" voucher.
    Public Const gc_Report_ID_ImportDirectForm As String = "exportwithport"
    Public Const gc_Group_ID_ImportDirectForm As String = "exportwithport"
End Module
