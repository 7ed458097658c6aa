' The named values that report forms of PresentationTier use: each form's own, kept inside it. The
' output names are those SMmodule.mShowReportViewer reads (screen, printer, excel, word, pdf); a
' picker's flag is the one frmStoreChoice, frmCategoriesChoice and frmVendorChoice fill their whole
' list with (""); the separator joins the IDs of a list as the report procedures read it
' (database/41_reports.sql); a table key is the name of the table as written.

Partial Class frmInventorySummary
    Private Const Comma As String = ","
    Private Const CstChoose As String = ""
End Class

Partial Class frmInventoryDetail
    Private Const mStr_Screen As String = "screen"
    Private Const mStr_Printer As String = "printer"
    Private Const mStr_Excel As String = "excel"
    Private Const mStr_Word As String = "word"
    Private Const mStr_Acrobat As String = "pdf"
End Class

Partial Class frmJournalBook2
    Private Class MASTER_REPORT
        Public Const RPT_VIEWER As String = "screen"
        Public Const RPT_PRINT As String = "printer"
        Public Const RPT_XLS As String = "excel"
        Public Const RPT_DOC As String = "word"
        Public Const RPT_PDF As String = "pdf"
    End Class
End Class

Partial Class frmLookupSale
    Private Const tblImportMaster As String = "tblImportMaster"
    Private Const tblExportMaster As String = "tblExportMaster"
    Private Const tblOrderMaster As String = "tblOrderMaster"
    Private Const tblSaleReturnMaster As String = "tblSaleReturnMaster"
    Private Const tblExportVendorMaster As String = "tblExportVendorMaster"
End Class

Partial Class frmOldDebt_Vendor
    Private Const moeSimpleReport As String = ""
End Class

Partial Class frmProductSaleSlow
    Private Const mcstShowReportType_View As String = "screen"
    Private Const mcstShowReportType_PrintOut As String = "printer"
    Private Const mcstShowReportType_Excel As String = "excel"
    Private Const mcstShowReportType_Word As String = "word"
    Private Const mcstShowReportType_PDF As String = "pdf"
End Class

' frmPayableDetailBook_View: the search kinds (values of its search combo) and their captions; the
' members of ObjectForComboBox it binds; the parts of the DataTable filters it builds; the columns
' of rptPayableDetailBook it reads; the menu commands (Command's method names) of the voucher forms
' it opens; its link column's name in lower case; its report's folder and file; the report kinds
' its Reload compares (the caller passes neither).
Partial Class frmPayableDetailBook_View
    Private Const gc_AC_Export_01 As String = "AC_Export_01"
    Private Const gc_AC_Receipt_11 As String = "AC_Receipt_11"
    Private Const gc_AC_Import_02 As String = "AC_Import_02"
    Private Const gc_AC_Payment_12 As String = "AC_Payment_12"
    Private Const gc_GD_AddDebit_13 As String = "GD_AddDebit_13"
    Private Const gc_AC_ExportVendor_03 As String = "AC_ExportVendor_03"
    Private Const mc_ReceiptMode_MD As String = "Sale"
    Private Const mc_ReceiptMode_TT As String = "Receipt"
    Private Const mc_ReceiptMode_KHAC As String = "Other"
    Private Const mc_ReceiptMode_GTKH As String = "Other"
    Private Const mc_ReceiptMode_GTKH2 As String = "Return to vendor"
    Private Const Determine As String = "ValueMember"
    Private Const mDefaultValue_CboObjectToReportPayableDetailBook As String = "TextVN"
    Private Const DisplayMember As String = "TextEN"
    Private Const gc_AND As String = " AND "
    Private Const gc_equal As String = " = "
    Private Const gc_sq As String = "'"
    Private Const gc_dash As String = " - "
    Private Const gc_space As String = " "
    Private Const gc_ASC As String = "ASC"
    Private Const gc_FieldID As String = "ID"
    Private Const gc_FieldSignDate As String = "SignDate"
    Private Const gc_FieldDate As String = "SignDate"
    Private Const gc_FieldCode As String = "Code"
    Private Const gc_FieldAccountName As String = "AccountName"
    Private Const gc_FieldDebitAccount As String = "DebitAccount"
    Private Const gc_FieldIsHistory As String = "IsHistory"
    Private Const gc_FieldDebit As String = "Debit"
    Private Const gc_FieldCredit As String = "Credit"
    Private Const gc_FieldDebitOpen As String = "DebitOpen"
    Private Const gc_FieldCreditOpen As String = "CreditOpen"
    Private Const gc_FieldDebitClose As String = "DebitClose"
    Private Const gc_FieldCreditClose As String = "CreditClose"
    Private Const gc_FieldUseExport As String = "Number"
    Private Const gc_FieldUseExportVendor As String = "Number"
    Private Const gc_FieldAmount As String = "Credit"
    Private Const gc_FieldVoucherType As String = "VoucherType"
    Private Const gc_VoucherType_AddDebit As String = "AddDebitVendor"
    Private Const gc_FieldIDForm As String = "colnumber"
    Private Const gc_FORMCODE_Export As String = "frmExport"
    Private Const gc_FORMCODE_Import As String = "frmImport"
    Private Const gc_FORMCODE_Order As String = "frmOrder"
    Private Const gc_FORMCODE_SaleReturn As String = "frmSaleReturn"
    Private Const gc_FORMCODE_ExportVendor As String = "frmExportVendor"
    Private Const gc_FORMCODE_Receipt As String = "frmReceipt"
    Private Const gc_FORMCODE_ReceiptBank As String = "frmReceiptBank"
    Private Const gc_FORMCODE_Payment As String = "frmPayment"
    Private Const gc_FORMCODE_PaymentBank As String = "frmPaymentBank"
    Private Const gc_FORMCODE_AddDebitCustomer As String = "frmAddDebitCustomer"
    Private Const gc_FORMCODE_AddDebitVendor As String = "frmAddDebitVendor"
    Private Const gc_Report_File_Accounting As String = "Accounting\"
    Private Const gc_Report_ExportDetailBook_01 As String = "PayableDetailBook.rpt"
    Private Const mc_Report_PayableDetailBook_SELECT_ALL As String = "all"
    Private Const mc_Report_PayableDetailBook_SELECT_SOM As String = "some"
End Class

' frmPayableSummaryBook_View: its link column in lower case, the captions of its merged headers,
' the "all stores" entry, the columns of rptPayableSummaryBook it sums.
Partial Class frmPayableSummaryBook_View
    Private Const mColumnName_Code As String = "colobject"
    Private Const gc_HeaderText_DebitCredit As String = "Debit/Credit"
    Private Const gc_HeaderText_Accounts As String = "Accounts"
    Private Const gc_HeaderText_CorrespondingAccount As String = "Corresponding account"
    Private Const gc_HeaderText_OpeningBalance As String = "Opening balance"
    Private Const gc_HeaderText_ArisingDuringPeriod As String = "Arising in the period"
    Private Const gc_HeaderText_OtherTransactions As String = "Other transactions"
    Private Const gc_HeaderText_PayableVendorAccounts As String = "Payable vendor accounts"
    Private Const gc_HeaderText_ClosingBalance As String = "Closing balance"
    Private Const gc_Options_ALL As String = "All"
    Private Const c_OpenDebit As String = "OpenDebit"
    Private Const c_OpenCredit As String = "OpenCredit"
    Private Const c_Debit As String = "Debit"
    Private Const c_Credit As String = "Credit"
    Private Const c_CloseDebit As String = "CloseDebit"
    Private Const c_CloseCredit As String = "CloseCredit"
End Class

' frmReceivableDetailBook_View: the members of ObjectForComboBox it binds, the date format of its
' labels.
Partial Class frmReceivableDetailBook_View
    Private Const colComboBox_ID As String = "ValueMember"
    Private Const colComboBox_Display As String = "TextVN"
    Private Const FormatDateReturnToForm As String = "dd/MM/yyyy"
End Class

' frmReceivableSummaryBook_View: its edit-mode names (kept, unused), the date format of its labels,
' the @type its Reload sends (a list of customers, not by area).
Partial Class frmReceivableSummaryBook_View
    Private Const gc_StringTextEdit As String = "TextEdit"
    Private Const gc_StringValueEdit As String = "ValueEdit"
    Private Const gc_StringIntEdit As String = "IntEdit"
    Private Const gc_StringFloatEdit As String = "FloatEdit"
    Private Const c_FormatDate As String = "dd/MM/yyyy"
    Private Const c_StringAll As String = "All"
End Class
