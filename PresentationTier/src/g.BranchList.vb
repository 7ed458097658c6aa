Imports SMmodule.SMmodule

' Named members of g that frmBranchList uses (not hidden strings): its modes, the search keys it
' compares the chosen search value with, and the kinds and texts of its messages.
Partial Public Class g
    Public Const NEW_ITEM As String = "VIEW"
    Public Const ADD_ITEM As String = "ADD"
    Public Const EDIT_ITEM As String = "EDIT"
    Public Const COL_ID As String = "ID"
    Public Const COL_NAME As String = "NAME"
    Public Const COL_NAME_BEAUTIFY As String = "NAME"
    Public Const INFORMATION_MESSAGE_CAPTION As String = mCONST_INFO
    Public Const CONFIRM_MESSAGE_CAPTION As String = mCONST_YESNO
    Public Const INFORMATION_MESSAGE_TITLE As String = "Mã chi nhánh trống hoặc đã có."
    Public Const TRUE_VALUE As String = "True"
    Public Const NOTICE_EMPTY_BRANCH_ID As String = "EmptyID"
    Public Const NOTICE_EXISTED_BRANCH_ID As String = "ExistID"
    Public Const NOTICE_ASK_BEFORE_DELETE As String = "ConfirmDelete"
End Class
