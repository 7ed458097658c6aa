''' <summary>
''' The system font frmMain keeps and puts back when it closes (RestoreSysFont). The program sets
''' no system font of its own here, so there is nothing to put back: the font Windows or the
''' desktop gives stays as it is.
''' </summary>
Public Class SetFont
    Public Sub RestoreSysFont()
    End Sub
End Class
