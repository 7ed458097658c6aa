''' <summary>
''' A hidden-string helper that one form reaches through this part (SMCommon.g.ax). Not decoded:
''' it gives back the number it is given, as text.
''' </summary>
Public Class g
    Public Shared Function ax(ByVal id As Integer) As String
        Return CStr(id)
    End Function
End Class
