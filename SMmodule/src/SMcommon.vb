''' <summary>
''' The names frmApportionFromPayment imports from SMmodule.SMcommon, with the values its code
''' implies: states compared upper-cased (View, Preview, Edit) or lower-cased (Save, SaveClose),
''' button captions (Vietnamese, English), the columns of its receipt and line tables, the flag of
''' the lines it writes, the split types it saves (1 by value, 2 by quantity) and the message type
''' of its yes/no questions.
''' </summary>
Public Module SMcommon
    Public Class ConstSaveStatus
        Public Const View As String = "VIEW"
        Public Const Preview As String = "PREVIEW"
        Public Const Edit As String = "EDIT"
        Public Const Save As String = "save"
        Public Const SaveClose As String = "saveclose"
    End Class

    Public Class ConstTitleType
        Public Const Notice As String = mCONST_YESNO
    End Class

    Public Const ConstModifyCaption As String = "Sửa"
    Public Const ConstModifyCaptionAccessKey As String = "Edit"
    Public Const ConstEditCaption As String = "Lưu"
    Public Const ConstEditCaptionAccessKey As String = "Save"
    Public Const ConstExitCaption As String = "Thoát"
    Public Const ConstExitCaptionAccessKey As String = "Exit"
    Public Const ConstCancelCaption As String = "Hủy"
    Public Const ConstCancelCaptionAccessKey As String = "Cancel"

    Public Const ConstColumnIsReadOnly As String = "IsReadOnly"
    Public Const ConstGridStatusReadOnly As String = "readonly"
    Public Const ConstColumnNumber As String = "Number"
    Public Const ConstColumnDate As String = "Date"
    Public Const ConstColumnInNumber As String = "Description"
    Public Const ConstColumnObjectName As String = "ObjectName"
    Public Const ConstColumnProductName As String = "ProductName"
    Public Const ConstColumnAmount As String = "Amount"
    Public Const ConstColumnApportionType As String = "ApportionType"
    Public Const ConstFormatDate As String = "dd/MM/yyyy"
    Public Const ConstNrmApportionByValue As String = "1"
    Public Const ConstNrmApportionByQuantity As String = "2"
    Public Const ConstStrCheckApportionAmountMaster As String = "strCheckApportionAmountMaster"
End Module
