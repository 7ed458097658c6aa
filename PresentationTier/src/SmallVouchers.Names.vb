''' <summary>
''' The texts frmAddCashInBank reads from ResString, with the values its code implies: states
''' compared upper-cased, button captions (Vietnamese, English), the parts of a voucher number
''' (prefix, store-sign separator, year and month), the config key that puts the store sign in
''' numbers, message types of mShowMessage and message texts.
''' </summary>
Public Module ResString
    Public Const LoadTheShow As String = "SHOW"
    Public Const LoadTheAdd As String = "ADD"
    Public Const LoadTheEdit As String = "EDIT"
    Public Const LoadStrKey As String = "NH"
    Public Const LoadSignSeparate As String = "-"
    Public Const LoadDateTimeFormatForCode As String = "yy':'MM"
    Public Const FormatColon As String = ":"
    Public Const LoadDateTimeFormat As String = "dd/MM/yyyy"
    Public Const lblSalesPrefix As String = "lblSalesPrefix"
    Public Const rdPrefix As String = "1"
    Public Const M06_01 As String = "frmBankList"
    Public Const txtNumber As String = "AddCashInBank"
    Public Const txtDescription As String = "Nộp tiền vào ngân hàng"
    Public Const LoadValue As String = "0"
    Public Const LoadListTextSeparate As String = " - "
    Public Const LoadNumberOfRowsInList As String = " dòng"
    Public Const LoadEditCaptionKey As String = "Lưu"
    Public Const LoadEditDescription As String = "Save"
    Public Const LoadExitCaption As String = "Hủy"
    Public Const LoadExitDescription As String = "Cancel"
    Public Const LoadDeleteCaptionKey As String = "Sửa"
    Public Const LoadDeleteDescription As String = "Edit"
    Public Const LoadNoKey As String = "Thoát"
    Public Const LoadNodescription As String = "Exit"
    Public Const LoadMessageDelete As String = ""
    Public Const LoadMessageWarning As String = ""
    Public Const LoadCaptionConfirm As String = SMmodule.mCONST_YESNO
    Public Const LoadCaptionWarning As String = SMmodule.mCONST_WARN
    Public Const LoadErrorCommon As String = SMmodule.mCONST_ERROR
    Public Const LoadErrorNumberBank As String = "Chưa chọn ngân hàng."
    Public Const LoadDeleteNumber As String = "Xóa phiếu "
    Public Const LoadColon As String = " ?"
    Public Const LoadExistNumber1 As String = "Số phiếu "
    Public Const LoadExistNumber2 As String = " đã có, hệ thống sinh số mới."
    Public Const LoadErrCloseDate1 As String = "Ngày "
    Public Const LoadErrCloseDate2_1 As String = " đã khóa sổ, không lưu được chứng từ."
    Public Const LoadErrCloseDate2_2 As String = " đã khóa sổ, không sửa được chứng từ."
    Public Const LoadErrCloseDate2_3 As String = " đã khóa sổ. Hãy nhập chứng từ khác."
    Public Const VOUCHER_DIFFERENT_STORE As String = "Chứng từ của cửa hàng khác, không sửa được."
    Public Const VOUCHER_YOU_CAN_NOT_DO_IT As String = "Chứng từ của cửa hàng khác, không xóa được."
End Module

''' <summary>
''' frmReceivableBalance's states, compared upper-cased. mc_DELETE is also the message type of its
''' delete question, whose answer is compared with Yes, so it is the yes/no type.
''' </summary>
Public Class ModActionForm
    Public Const mc_ADD As String = "ADD"
    Public Const mc_EDIT As String = "EDIT"
    Public Const mc_DELETE As String = SMmodule.mCONST_YESNO
    Public Const mc_SEARCH As String = "SEARCH"
    Public Const mc_SELECT_OPTION As String = "ValueMember"
    Public Const mc_c_BLANK As String = ""
End Class

Public Class ModuleReference
    Public Const mc_DELETE_MESSAGE As String = ""
    Public Const mc_MESSAGE_DELETE_ITEM As String = "Xóa số dư đầu năm của khách hàng này?"
End Class

''' <summary>The English texts of frmReceivableBalance's search options.</summary>
Public Class ComboBoxItem
    Public Const mc_ID As String = "By customer ID"
    Public Const mc_Name As String = "By customer name"
End Class

Public Module ReceivableBalanceNames
    ''' <summary>The print type frmPrintGeneral shows the customers' opening balances under.</summary>
    Public Const mc_RPT_TRIAL_BALANCE As String = "SumDebitCustomer"
End Module

''' <summary>Where frmApportionFromPayment is opened from; stored as the shares' PaymentType.</summary>
Public Enum LoadFrom
    Add = 3
End Enum
