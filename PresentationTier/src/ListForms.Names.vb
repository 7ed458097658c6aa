Imports SMmodule.SMmodule

' The named texts, keys and modes that the master-data lists and pickers use: each form's own, kept
' inside it. Values are what the callers imply: a mode any text distinct and upper case (the forms
' upper-case it before comparing), a search key the value the search compares with, a message kind
' one of SMmodule's mCONST_* (the second argument of mShowMessage), a member or column name the one
' the bound objects and rows have.

Partial Class frmAreaList
    Private Class MessageTitle
        Public Const Invalid As String = mCONST_WARN
        Public Const Order As String = mCONST_YESNO
    End Class
    Private Class MessageCaption
        Public Const Inputing As String = "Nhập liệu"
        Public Const Validate As String = "Kiểm tra"
    End Class
End Class

Partial Class frmBankList
    Private Class Language
        Public Const mStrBtnSearchNoLang As String = "SEARCH"
        Public Const mStrBtnAddNewNoLang As String = "ADDNEW"
        Public Const mStrBtnEditNoLang As String = "EDIT"
        Public Const mStrBtnEdit As String = "Sửa"
        Public Const mStrBtnEditTag As String = "Edit"
        Public Const mStrBtnCancelNoLang As String = "Ghi"
        Public Const mStrBtnApplyNoLang As String = "Save"
        Public Const mStrBtnExitNoLang As String = "Đóng"
        Public Const mStrBtnExitTag As String = "Close"
        Public Const mStrBtnOKNoLang As String = "Bỏ qua"
        Public Const mStrBtnOKTag As String = "Cancel"
        Public Const mStrValueDefault As String = "ValueMember"
        Public Const mStrValueID As String = "ID"
        Public Const mStrValue_TenNganHang As String = "NAME"
        Public Const mStrValueSearch_TenNganHang As String = "NAME"
        Public Const mStrValue_DiaChi As String = "ADDRESS"
        Public Const mStrValueSearch_DiaChi As String = "ADDRESS"
        Public Const mStrValue_Tel As String = "TEL"
        Public Const mStrValueSearch_Tel As String = "TEL"
        Public Const mStrValue_FAX As String = "TAXCODE"
        Public Const mStrValue_TaxCode As String = "TAXCODE"
        Public Const mStrTextString_MaNganHang As String = "Mã ngân hàng"
        Public Const mStrTextTooltip_MaNganHang As String = "Tìm theo mã ngân hàng"
        Public Const mStrTextcboTooltip_MaNganHang As String = "Tìm theo mã ngân hàng"
        Public Const mStrTextBankName As String = "Tên ngân hàng"
        Public Const mStrTextString_Ten As String = "Tìm theo tên ngân hàng"
        Public Const mStrTextString_DiaChi As String = "Địa chỉ"
        Public Const mStrTextTooltip_DiaChi As String = "Tìm theo địa chỉ"
        Public Const mStrTextString_Tel As String = "Điện thoại"
        Public Const mStrTextTooltip_Tel As String = "Tìm theo điện thoại"
        Public Const mStrTextString_FAX As String = "Mã số thuế"
        Public Const mStrTextTooltip_FAX As String = "Tìm theo mã số thuế"
        Public Const mStrTextLabel_MaNganHang As String = mCONST_WARN
        Public Const mStrDaMaNganHang As String = mCONST_WARN
        Public Const mStrTextNote As String = mCONST_YESNO
        Public Const mStrCaptionMessage As String = "Thông báo"
        Public Const mStrCaptionMessageCheck As String = "Kiểm tra"
        Public Const mStrMessageExistData As String = "ExistData"
        Public Const mStrMessageErrorCharacter As String = "ErrorCharacter"
        Public Const mStrMessageChuaNhapMaNganHang As String = "EmptyID"
        Public Const mStrMessageChacChanXoaNganHang As String = "ConfirmDelete"
        Public Const mStrFocusTextCheking_MaNganHang As String = "Phải nhập mã ngân hàng."
        Public Const mStrFocusTextCheking_MaNganHangKhac As String = "Mã ngân hàng này đã có, hãy nhập mã khác."
        Public Const mStrFocusTextCheking_NhapLaiMaNganHang As String = "Mã ngân hàng này đã có, hãy nhập lại."
        Public Const mStrFocusTextCheking_Error As String = "Mã ngân hàng không được có dấu."
        Public Const mStrFocusTextCaption_Delete_NganHang As String = "Bạn có chắc chắn muốn xóa ngân hàng này?"
        Public Const mStrFocusTextCaption_DeleteExist_NganHang As String = "Ngân hàng này đã có số liệu, vẫn xóa?"
        Public Const mStrTextString_Title_Export_Excel As String = "Danh mục ngân hàng"
        Public Const mStrTextString_Result_Export_Excel As String = "DanhMucNganHang.xls"
    End Class
End Class

Partial Class frmCategoriesList
    Private Const WARNING_CAPTION As String = "Cảnh báo"
    Private Const CATCH_ERROR_CAPTION As String = mCONST_WARN
    Private Const ERROR_CAPTION As String = mCONST_ERROR
    Private Const CONFIRMYESNO As String = mCONST_YESNO
    Private Const CONST_TITLE As String = "Name"
    Private Const ERROR_CATEGORIES_ID_NULL As String = "Phải nhập mã nhóm hàng."
    Private Const ERROR_CATEGORIES_NAME_NULL As String = "Phải nhập tên nhóm hàng."
    Private Const ERROR_CATEGORIES_UNIT2_NULL As String = "Phải nhập cả hai đơn vị tính."
    Private Const ERROR_DUPLICATEKEY_CATEGORIES As String = "Mã nhóm hàng này đã có."
    Private Const ERROR_DUPLICATEKEY_CATEGORIES2 As String = "Mã nhóm hàng không được có dấu."
    Private Const ERROR_DUPLICATEKEY_CATEGORIES2_CONTENT As String = "Lỗi"
    Private Const ERROR_INPUT_SPEC As String = "Phải nhập đơn vị quy cách."
    Private Const WARNING_MUST_IDLENGTH As String = "Phải nhập đơn vị chiều dài."
    Private Const WARNING_MUST_Update As String = "Nhóm đã có hàng hóa, phải nhập đơn vị tính."
    Private Const WARNING_CANT_Update_QTDown As String = "Không đổi được đơn vị: nhóm đã có số liệu."
    Private Const QUESTION_CHANGE As String = "Bạn có muốn đổi đơn vị tính không?"
    Private Const QUESTION_DELETE_CATEGORIES As String = "Bạn có muốn xóa nhóm hàng này không?"
End Class

Partial Class frmCloseDateList
    Private Class CommandID
        Public Const View As String = "VIEW"
        Public Const Add As String = "ADD"
        Public Const Edit As String = "EDIT"
        Public Const GetDate As String = "DATE"
        Public Const IsClosedDate As String = "ISCLOSED"
        Public Const Name As String = "ValueMember"
    End Class
    Private Class MessageCode
        Public Const ExistData As String = "ExistData"
        Public Const ConfirmData As String = "ConfirmData"
    End Class
    Private Class mMessageToShow
        Public Const tbrMess_0005 As String = mCONST_YESNO
        Public Const tbrMess_0006 As String = mCONST_WARN
    End Class
End Class

Partial Class frmCodeChoice
    ' The flag frmSplittingCode opens it with returns the chosen code.
    Private Class FORMNAME
        Public Const OutCodeChoice As String = "SP_ExportDesc_GoodsCodeChoice"
        Public Const BatchCodeChoice As String = "BatchCodeChoice"
    End Class
    Private Class mResourcesManager
        Public Shared Function GetString(ByVal key As String) As String
            Select Case key
                Case "vendorid" : Return "ID"
                Case "vendorname" : Return "NAME"
                Case "vc_txtID", "code" : Return "Mã"
                Case Else : Return "Tên"
            End Select
        End Function
    End Class
End Class

Partial Class frmConfig
    Private Const _Ghilại As String = "Ghi lại"
    Private Const _Sửa As String = "Sửa"
    Private Const _Bỏqua As String = "Bỏ qua"
    Private Const _Bỏóđi As String = "Bỏ đi"
    Private Const _DaLuuThanhCong As String = "Đã lưu thành công."
    Private Const mMessageCaption As String = "Thông báo"
    Private Class BtnState
        Public Const _Edit As String = "_EDIT"
        Public Const _EditGet As String = "_EDITGET"
        Public Const _Refresh As String = "_REFRESH"
    End Class
    Private Class mMessageType
        Public Const Infomation As String = mCONST_INFO
    End Class
End Class

Partial Class frmContractorList
    Private Const STR_ID As String = "ID"
    Private Const STR_NAME As String = "NAME"
    Private Const STR_TEL As String = "TEL"
    Private Const STR_ADDRESS As String = "ADDRESS"
    Private Const STR_TAXCODE As String = "TAXCODE"
    Private Const STR_DISPLAY_EXIT_TEXT As String = "Đóng"
    Private Const STR_DISPLAY_EXIT_ACTION As String = "Close"
    Private Const STR_DISPLAY_CANCEL_TEXT As String = "Bỏ qua"
    Private Const STR_DISPLAY_CANCEL_ACTION As String = "Cancel"
    Private Const DIALOG_YES_NO As String = "Bạn có muốn xóa nhà thầu này không?"
    Private Shared Function GetTCAM0003_Caption() As String
        Return "Điện thoại"
    End Function
    Private Class KeywordControl
        Public Const strSTR_DISPLAY As String = "DISPLAY"
        Public Const strSTR_ADD As String = "ADD"
        Public Const strSTR_EDIT As String = "EDIT"
    End Class
    Private Class Languages
        Public Const STR_DISPLAY_EDIT As String = "Sửa"
        Public Const STR_DISPLAY_EDIT_ACTION As String = "Edit"
        Public Const STR_DISPLAY_HISTORY As String = "Ghi"
        Public Const STR_DISPLAY_HISTORY_ACTION As String = "Save"
        Public Shared Function GetME0000_Caption() As String
            Return "Mã"
        End Function
        Public Shared Function GetME0001_Caption() As String
            Return "EmptyID"
        End Function
        Public Shared Function GetME0003_Caption() As String
            Return "Tên"
        End Function
        Public Shared Function GetME0004_Caption() As String
            Return "ExistID"
        End Function
        Public Shared Function GetME0015_Caption() As String
            Return "ConfirmDelete"
        End Function
        Public Shared Function GetME0016_Caption() As String
            Return "Địa chỉ"
        End Function
        Public Shared Function GetTCAM0001_Caption() As String
            Return "Mã số thuế"
        End Function
        Public Shared Function GetKO0008_Caption() As String
            Return mCONST_YESNO
        End Function
        Public Shared Function GetCO0012_Caption() As String
            Return mCONST_WARN
        End Function
        Public Shared Function GetCO0015_Caption() As String
            Return "Phải nhập mã nhà thầu."
        End Function
        Public Shared Function GetCO0018_Caption() As String
            Return "Mã nhà thầu này đã có."
        End Function
        Public Shared Function GetDE0012_Caption() As String
            Return "Mã nhà thầu này đã có, hãy nhập mã khác."
        End Function
    End Class
End Class

Partial Class frmCustomerList
    Private Const FUNC_FILL_CUSTOMER_BROWSE As String = "BROWSE"
    Private Const FUNC_FILL_CUSTOMER_ADD As String = "ADD"
    Private Const FUNC_FILL_CUSTOMER_EDIT As String = "EDIT"
    Private Const FieldID As String = "ID"
    Private Const FieldName As String = "Name"
    Private Const FORM_EXPRESS_ADD As String = ""
    Private Const mStrWarning As String = "Cảnh báo"
    Private Const mStrMessage1 As String = "EmptyID"
    Private Const mConEmptyID As String = "Phải nhập mã khách hàng."
    Private Const mConDuplicateID As String = "DuplicateID"
    Private Const mConIsExistedID As String = mCONST_WARN
    Private Const mConExistedDatatype As String = "ErrorCharacter"
    Private Const mConPutAgain As String = mCONST_WARN
    Private Const mConConfirmDeleteID As String = "ConfirmDelete"
    Private Const mStrQuestion As String = mCONST_YESNO
End Class

Partial Class frmEmployeeList
    Private Const LockForm As String = "LOCK"
    Private Const UnLockFormAdd As String = "ADD"
    Private Const UnLockFormEdit As String = "EDIT"
    Private Const _BranchID As String = "ID"
    Private Const mStrCaptionInfomation As String = "Thông báo"
    Private Const msgExisted As String = "Mã nhân viên này đã có."
    Private Const msgpleaseEnter As String = "Phải nhập mã nhân viên."
    Private Const msgThisStringMustPureString As String = "Mã nhân viên không được có dấu."
    Private Const msgDialogWarningDelete As String = "Bạn có muốn xóa nhân viên này không?"
End Class

Partial Class frmExpenseChoice
    Private Const Cst_Key As String = "ValueMember"
    Private Const Cst_Value As String = "TextEN"
    Private Class GlobalVariable
        Public Const ACTION_CURRENCY_SINGLE As String = "single"
        Public Const ACTION_CURRENCY_MULTI As String = "multi"
    End Class
End Class

Partial Class frmExpenseList
    Private Const cstrMdBrowse As String = "BROWSE"
    Private Const cstrMdAdd As String = "ADD"
    Private Const cstrMdEdit As String = "EDIT"
    Private Const cstrModify As String = "Sửa"
    Private Const cstrBtnModifyTooltip As String = "Sửa loại chi phí"
    Private Const cstrOK As String = "Ghi"
    Private Const cstrOKTooltip As String = "Ghi lại"
    Private Const cstrDelete As String = "Bỏ qua"
    Private Const cstrDeleteTooltip As String = "Bỏ qua"
    Private Const cstrClose As String = "Đóng"
    Private Const cstrCloseTooltip As String = "Đóng"
    Private Const cstrCaptionMsgBoxWarning As String = mCONST_WARN
    Private Const cstrMessageKhongTiepTuc As String = "Không tiếp tục được"
    Private Const cstrMessageQuayTroVe As String = "Quay trở về"
    Private Const cstrCaptionOtherModule As String = "Mã chi phí đã tồn tại trong hệ thống"
End Class

Partial Class frmIncomeChoice
    ' frmIncomeVoucherDetail opens it with "1004" and reads one chosen code.
    Private Class StatusCode
        Public Const IncomeCHOICE_ONE As String = "1004"
        Public Const IncomeCHOICE_MULTI As String = "1005"
    End Class
    Private Enum SearchCodeEunm
        ID
        NAME
    End Enum
    Private Class SearchControlType
        Public Const TextBox As String = "TextBox"
    End Class
    Private Class LangMgr
        Public Shared Function GetString(ByVal key As SearchCodeEunm) As String
            Return If(key = SearchCodeEunm.ID, "Mã", "Tên")
        End Function
    End Class
End Class

Partial Class frmIncomeList
    Private Const mStrCode As String = "ID"
    Private Const mStrName As String = "NAME"
    Private Const TextCboName As String = "ValueMember"
    Private Const TextCboCode As String = "TextVN"
    Private Const mStrMessageDelete As String = "ConfirmDelete"
    Private Const mStrTitleMessage As String = mCONST_YESNO
    Private Enum ENUM_BUTTON
        BUTTON_ADD = 1
        BUTTON_EDIT = 2
    End Enum
End Class

Partial Class frmLogo
    ' Modes (the logo's own row is kept under the view mode's key).
    Private Const VisualbasicMenu As String = "VIEW"
    Private Const SaveMenu As String = "EDIT"
    Private Const CancelMenu As String = "ADD"
    Private Const mMenuEdit As String = "Sửa"
    Private Const mMenuCancel As String = "Edit"
    ' The form's hidden strings: given back as they are (not decoded).
    Private Shared Function g(ByVal text As String) As String
        Return Global.PresentationTier.g.Decrypt(text)
    End Function
End Class

Partial Class frmProcessingType
    Private Const M_STATUS_IDLE As String = "IDLE"
    Private Const M_STATUS_ADD As String = "ADD"
    Private Const M_STATUS_EDIT As String = "EDIT"
    Private Const M_EnterKey As String = "EnterKey"
    Private Const CONST_WARNING_TITLE As String = mCONST_WARN
    Private Const CONST_CONFIRM_TITLE As String = mCONST_YESNO
    Private Const RM_ID_CURRENCY_REQUIRED As String = "Phải nhập mã loại gia công."
    Private Const RM_ID_CURRENCY_EXISTED As String = "ExistID"
    Private Const RM_ID_CURRENCY_EXISTED_2 As String = "Mã loại gia công này đã có."
    Private Const RM_DELETING_CONFIRM As String = "ConfirmDelete"
    Private Const RM_DELETING_CONFIRM_2 As String = "Bạn có muốn xóa loại gia công này không?"
    Private Const RM_NO_REPORT_FILE As String = "Không có tập tin mẫu."
    Private Const RM_DATA_IMPORT_NO_ERROR As String = "Nhập dữ liệu thành công!"
    Private Const RM_TABLE_TEMP As String = "ProcessingTypeTemp"
    Private Const RM_FIELD_ID As String = "ID"
End Class

Partial Class frmSalePriceByCategories
    Private Const sys_DBDateFormat As String = "yyyy-MM-dd"
End Class

Partial Class frmSpecDetail
    Private Const STATUS_VIEW As String = "VIEW"
    Private Const STATUS_EDIT As String = "EDIT"
    Private Const FLAG_ADD As String = "ADD"
    Private Const STR00 As String = "0"
    Private Const SHEET As String = "SHEET"
    Private Const PART As String = "PART"
    Private Const STR_ROLL As String = "ROLL"
    Private Const MULTIPLY As String = " x "
    Private Const OPEN_NONE As String = ", "
    ' A formula with a variable (frmProcessingType accepts only formulas with "[" after the start).
    Private Const Amount As String = "["
End Class

Partial Class frmSpecDetail2
    Private Const mcstStatusView As String = "VIEW"
    Private Const mcstStatusAdd As String = "ADD"
    Private Const mcstFlagAdd As String = "ADD"
    Private Const mcststrDefaultRate As String = "0"
    Private Const mcststrCrossString As String = " x"
    Private Const mcststrPlusString As String = ";"
    Private Const mcstStringWidth As String = "["
End Class

Partial Class frmUnitChoice
    Private Const vbfActivity1 As String = "single"
    Private Const vbfActivity2 As String = "multi"
End Class

Partial Class frmUnitList
    Private Const gViewState As String = "VIEW"
    Private Const gAddNewState As String = "ADD"
    Private Const gUpdateState As String = "EDIT"
    Private Const gCaptionConfirm As String = mCONST_WARN
    Private Const gCaptionError As String = "Lỗi"
    Private Const mStrCaption As String = mCONST_YESNO
    Private Const gRootString As String = "ROOT"
    Private Const gConfirmDelete As String = "ConfirmDelete"
    Private Const constRootError As String = "RootError"
End Class

Partial Class frmVendorList
    Private Const mstrCommonMessage As String = "Thông báo"
    ' Search keys and modes; a search key's name is the vendor's column of that name.
    Private Class Gl
        Public Const DefaultKey As String = "DEFAULT"
        Public Const AddKey As String = "ADD"
        Public Const EditKey As String = "EDIT"
        Public Const mStrSearchCaption As String = "ValueMember"
        Public Const cDeleteQuestion As String = "ConfirmDelete"
        Public Const cDeleteTitle As String = mCONST_YESNO
        Public Const IDExist As String = "ExistID"
        Public Const cIsExist As String = "Mã nhà cung cấp này đã có."
        Public Const cPlsInputID As String = "EmptyID"
        Public Const cErrorValidate As String = "Mã nhà cung cấp trống hoặc đã có."
        Public Const cErrorNvarChar As String = "ErrorCharacter"
        Public Const cErrorNvarChar2 As String = "Mã nhà cung cấp không được có dấu."
        Public Const cPrint As String = "Danh mục nhà cung cấp"
        Public Shared Function ItemID(ByVal key As String) As String
            Select Case key
                Case "AMNR" : Return "ID"
                Case "AMNO" : Return "Name"
                Case "DMAD" : Return "Address"
                Case "DMNT" : Return "Tel"
                Case "DMMS" : Return "TaxCode"
                Case Else : Return key
            End Select
        End Function
    End Class
    Private Class GlobZone
        Public Const mStrCapSearchValue As String = "TextVN"
    End Class
    Private Function mGetTitleLang(ByVal key As String) As String
        Select Case key
            Case "AMNR" : Return "Mã nhà cung cấp"
            Case "AMNO" : Return "Tên nhà cung cấp"
            Case "DMAD" : Return "Địa chỉ"
            Case "DMNT" : Return "Điện thoại"
            Case Else : Return "Mã số thuế"
        End Select
    End Function
    Private Function mGetCaptionSearch(ByVal column As String) As String
        Return "Tìm theo " & column
    End Function
End Class
