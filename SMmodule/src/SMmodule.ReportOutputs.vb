''' <summary>
''' Names that report forms of PresentationTier (FrmOldDebt_Customer, frmInventoryDetail,
''' frmPayableSummaryBook) read from SMmodule, with the values their code implies: the output names
''' mShowReportViewer reads, the flag a picker is opened with (the one frmStoreChoice,
''' frmCategoriesChoice and frmProductChoice fill their whole list with: ""), and the folder of a
''' report under the report folder.
''' </summary>
Partial Public Module SMmodule
    Public Const SIMB As String = "screen"
    Public Const PTIM As String = "printer"
    Public Const EXIM As String = "excel"
    Public Const WOIM As String = "word"
    Public Const PDIM As String = "pdf"
    Public Const mStr_FormLoadSome As String = ""

    Public Class PrintType
        Public Const Screen As String = "screen"
        Public Const Printer As String = "printer"
        Public Const Excel As String = "excel"
        Public Const Word As String = "word"
        Public Const PDF As String = "pdf"
    End Class

    Public Enum RPTidEnum
        rptPayableSummaryBook
    End Enum

    ''' <summary>The folder of a report under mStrReportFolder; the reports lie in the folder itself.</summary>
    Public Function mGetRPTNameByRPTid(ByVal id As RPTidEnum) As String
        Return "\"
    End Function

    ''' <summary>As frmPayableSummaryBook_View calls it: one text, the same in both languages.</summary>
    Public Function mGetStringByLang(ByVal text As String) As Object
        Return mGetStringByLang(text, text)
    End Function
End Module
