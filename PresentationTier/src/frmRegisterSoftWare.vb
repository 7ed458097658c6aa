''' <summary>
''' Loading this form only opens the registration dialog from Protect as a modal dialog.
''' </summary>
Public Class frmRegisterSoftWare

    Private Sub frmRegisterSoftWare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim frm As New Protect.frmRegister2
        SMmodule.mShowFromDialog(frm)
    End Sub
End Class
