''' <summary>
''' Names the small voucher forms (frmAddDebitEmployee, frmIncomeVoucher, frmAddCash,
''' frmPayableBalance) read from SMmodule, with the values their callers imply: form states
''' compared upper-cased, date formats, list members of UserCtr.ObjectForListBox, config keys,
''' message types of mShowMessage and the texts of messages and buttons.
''' </summary>
Partial Public Module SMmodule
    ' frmAddDebitEmployee
    Public Const mCommandView As String = "VIEW"
    Public Const mCommandAdd As String = "ADD"
    Public Const mCommandEdit As String = "EDIT"
    Public Const mDateFormatPattern As String = "dd/MM/yyyy"
    Public Const mDateFormatPattern1 As String = "yy'/'MM"
    Public Const mStrSlash As String = "/"
    Public Const FID As String = "ID"
    Public Const FValues As String = "Name"
    Public Const TYPE_STORE_CONFIG_ID As String = "TYPE_STORE_CONFIG_ID"
    Public Const _CLOSEBOOK_CONTENT1 As String = "Ngày "
    Public Const _CLOSEBOOK_CONTENT2 As String = " đã khóa sổ, không sửa được chứng từ."
    Public Const _CLOSEBOOK_CONTENT4 As String = " đã khóa sổ, không xóa được chứng từ."

    ' frmIncomeVoucher
    Public Const g_BROWSE As String = "BROWSE"
    Public Const g_ADD As String = "ADD"
    Public Const g_EDIT As String = "EDIT"
    Public Const g_TITLE_ERR As String = ""
    Public Const g_TITLE_ERR_NOT_FIX As String = ""
    Public Const g_HEADER_MSG_ERR As String = mCONST_ERROR
    Public Const g_HEADER_MSG_ERR_NOT_FIX As String = mCONST_WARN
    Public Const g_MSG_HEADER_NO_GROUP_ID As String = "Chưa chọn khách hàng."

    ' frmPayableBalance
    Public Const MESSAGE_QUESTION As String = mCONST_YESNO
    Public Const REPORT_FORMPAYABLEBALANCEDETAIL As String = "SumDebit"

    ' frmAddCash
    Public Class LCommandMode
        Public Const see As String = "SEE"
        Public Const add As String = "ADD"
        Public Const edit As String = "EDIT"
    End Class

    Public Class LCommand
        Public Const number As String = "NT"
        Public Const InvoiceNumberConfig As String = "InvoiceNumberConfig"
        Public Const fomatMonthYear As String = "yy'/'MM"
        Public Const formatMonth As String = "/"
        Public Const formatDate As String = "dd/MM/yyyy"
        Public Const edit As String = "Sửa"
        Public Const save As String = "Lưu"
        Public Const close As String = "Thoát"
        Public Const cancel As String = "Hủy"
        Public Const timKiem As String = " - "
        Public Const CustomerList As String = "frmCustomerList"
        Public Const hoiDeleteCustomer As String = ""
        Public Const Delete As String = mCONST_YESNO
        Public Const MessageCloseDate As String = "Ngày "
        Public Const MessageIsClosed As String = " đã khóa sổ."
        Public Const MessageCloseDate2 As String = " đã khóa sổ, không lưu được chứng từ."
        Public Const MessageValidDate As String = " đã khóa sổ. Hãy nhập chứng từ khác."
    End Class

    Public Class LCommandMouseTip
        Public Const edit As String = "Edit"
        Public Const save As String = "Save"
        Public Const close As String = "Exit"
        Public Const cancel As String = "Cancel"
    End Class

    ''' <summary>Voucher row Status (database/30_cash.sql): 1 current, 2 older version, 0 deleted.</summary>
    Public Class LEntityStatus
        Public Const DANG_SU_DUNG As Integer = 1
        Public Const LICH_SU As Integer = 2
        Public Const DA_XOA As Integer = 0
    End Class

    Public Class LColumnName
        Public Const ID As String = "ID"
        Public Const NAME As String = "Name"
    End Class
End Module
