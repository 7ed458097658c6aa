' The named values that report forms of PresentationTier use: each form's own, kept inside it. The
' output names are those SMmodule.mShowReportViewer reads (screen, printer, excel, word, pdf); a
' form's own "form" output is the name it compares with (lower case); a picker's flag is the one
' frmStoreChoice, frmCategoriesChoice and frmProductChoice fill their list with ("").

Partial Class frmApportionCostDetailBook
    Private Const gc_TitleFrmStoreChoice As String = ""
End Class

Partial Class frmCategoriesChoice
    Public Shared mStrDialogFlag As String = ""
End Class

Partial Class frmProductChoice
    Public Shared mStrDialogFlag As String = ""
End Class

Partial Class frmCashBook
    Private Class ConstReportPath
        Public Const SaveToScreen As String = "screen"
        Public Const PrintToPrinter As String = "printer"
        Public Const SaveToExcel As String = "excel"
        Public Const SaveToWord As String = "word"
        Public Const SaveToPDF As String = "pdf"
    End Class
End Class

Partial Class frmContractorPaidDetailBook
    Private Const PREVIEW_TOSCREEN As String = "screen"
    Private Const PREVIEW_TOPRINTER As String = "printer"
    Private Const PREVIEW_TOEXCEL As String = "excel"
    Private Const PREVIEW_TODOC As String = "word"
    Private Const PREVIEW_TOPDF As String = "pdf"
    Private Class ReportName
        Public Const ReportName_Form1 As String = "all"
        Public Const ReportName_Form2 As String = "some"
    End Class
    Private Class FolderReport
        Public Const ContractorReport As String = "\"
    End Class
End Class

Partial Class frmContractorPaidSummaryBook
    Private Const mRScreen As String = "screen"
    Private Const mRPrinter As String = "printer"
    Private Const mRExcel As String = "excel"
    Private Const mRWord As String = "word"
    Private Const mRAcrobat As String = "pdf"
    Private Const mRCheckForm As String = "form"
    Private Const mRPTALL As String = "all"
    Private Const mRPTSomeCus As String = "some"
End Class

Partial Class frmExpenseDetail
    Private Const CRPTSCREEN As String = "screen"
    Private Const CRPTPRINTER As String = "printer"
    Private Const CRPTEXCEL As String = "excel"
    Private Const CRPTWORD As String = "word"
    Private Const CRPTACROBAT As String = "pdf"
End Class

Partial Class frmExpenseSummaryBook
    Private Const rScreen As String = "screen"
    Private Const rPrinter As String = "printer"
    Private Const rExcel As String = "excel"
    Private Const rWord As String = "word"
    Private Const rPdf As String = "pdf"
    Private Const rFormView As String = "screen"
    Private Const rTypeAll As String = "all"
    Private Const rTypeSelect As String = "some"
End Class

Partial Class frmIncomeStatement_Date
    Private Const mStrScreen As String = "screen"
    Private Const mStrPrinter As String = "printer"
    Private Const mStrExcel As String = "excel"
    Private Const mStrWord As String = "word"
    Private Const mStrAcrobat As String = "pdf"
End Class
