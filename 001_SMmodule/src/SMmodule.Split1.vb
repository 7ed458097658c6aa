''' <summary>
''' Members the sales voucher forms read on SMmodule and it lacked (split1): the short date format
''' the forms write dates in (day/month/year).
''' </summary>
Partial Public Module SMmodule
    Public mstrFormatShortDateVN As String = "dd/MM/yyyy"
    Public mCstrDateFormat As String = "dd/MM/yyyy"
End Module
