''' <summary>
''' The columns by which frmReceivableDetailBook_View lists the objects (customers) of a
''' rptReceivableDetailBook table: a heading row's IDCode holds the customer, Name his name.
''' </summary>
Public Class ObjectBus
    Public Const colObject_IDCode As String = "IDCode"
    Public Const colObject_Name As String = "Name"
End Class
