''' <summary>
''' Message keys and texts Command's confirmations pass to mShowMessage (key, type, text, caption).
''' </summary>
Friend Class CommonMessage
    Public Const mExitApplications As String = "msgExitApplication"
    Public Const mExitApplication As String = "Bạn có muốn thoát khỏi chương trình? - Do you want to exit the program?"
    Public Const mDeleteAllData As String = "msgDeleteAllData"
    Public Const mDeleteAllData_1 As String = "Bạn có chắc muốn xoá toàn bộ dữ liệu? - Do you really want to delete all data?"
    Public Const mDeleteAllData_3 As String = "Xoá dữ liệu - Delete data"
End Class

''' <summary>
''' The voucher table frmSearchVoucher lists for sales (Command's frmExport and frmExport2).
''' </summary>
Friend Class CommandStrings
    Public Const Export As String = "Export"
End Class
