' Stand-in for VELRIVIA.Protect's KeyNew (not the real licence library). It always refuses:
' no key, file or setting passes it.
Public Class KeyNew
    Public Sub New()
    End Sub

    ' The real class keeps the report text and the company's mail account for sendMail.
    Public Sub New(ByVal text As String, ByVal fromEmail As String, ByVal reply As String, ByVal pass As String)
    End Sub

    ' 2 means "registered"; this copy never is.
    Public ReadOnly Property TestKey2 As Integer
        Get
            Return 0
        End Get
    End Property

    ' Checks the licence against a voucher date; this copy is not registered.
    Public Sub testOK(ByVal dateText As String)
        Throw New InvalidOperationException("This copy is not registered.")
    End Sub

    ' Sends nothing.
    Public Sub sendMail(ByVal subject As String, ByVal fromEmail As String, ByVal reply As String, ByVal pass As String)
    End Sub
End Class
