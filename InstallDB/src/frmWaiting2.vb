''' <summary>
''' Declares the class frmWaiting2 with an empty body here.
''' </summary>
Public Class frmWaiting2

End Class
