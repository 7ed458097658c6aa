''' <summary>
''' Members the sales voucher forms read on SMmodule: the short date format the forms write dates
''' in; they read them back with CDate, so it is the program's short date pattern
''' (mSetSystemInfo_E/_V, mStrDefaultDate).
''' </summary>
Partial Public Module SMmodule
    Public mstrFormatShortDateVN As String = "MM/dd/yyyy"
    Public mCstrDateFormat As String = "MM/dd/yyyy"
End Module
