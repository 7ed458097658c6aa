''' <summary>
''' Names frmAdvanceDetailBook reads from SMmodule, with the values its code implies: the output
''' names mShowReportViewer reads, the picker's flag, the members of the store list (StoreEntity)
''' and of ObjectForComboBox it binds, the separator of code and name.
''' </summary>
Partial Public Module SMmodule
    Public Const MSG0228 As String = "screen"
    Public Const MSG0229 As String = "printer"
    Public Const MSG0231 As String = "excel"
    Public Const MSG0232 As String = "word"
    Public Const MSG0230 As String = "pdf"
    Public Const MSG0264 As String = "MSG0264"
    Public Const STORE_ID As String = "ID"
    Public Const STORE_NAME As String = "Name"
    Public Const VALUE_MEMBER As String = "ValueMember"
    Public Const MEMO_TEXT As String = "TextVN"
    Public Const CTLTEXT As String = "TextEN"
    Public Const MEMO_SPLIT As String = " - "
End Module
