' Stand-in for ComponentFactory.Krypton.Toolkit.KryptonManager (not the real Krypton Toolkit): the
' component that sets the toolkit's global palette; here it only joins the form's components, and
' the forms keep the WinForms look.
Imports System.ComponentModel

Public Class KryptonManager
    Inherits Component

    Public Sub New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub
End Class
