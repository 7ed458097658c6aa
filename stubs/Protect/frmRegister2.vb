' Stand-in for VELRIVIA.Protect's registration dialog (not the real licence library): it accepts no key.
Public Class frmRegister2
    Inherits Form

    Private WithEvents txtKey As New TextBox With {.Left = 12, .Top = 12, .Width = 260}
    Private WithEvents btnRegister As New Button With {.Left = 12, .Top = 42, .Text = "OK"}

    Public Sub New()
        ClientSize = New Drawing.Size(284, 80)
        Controls.AddRange(New Control() {txtKey, btnRegister})
    End Sub

    Private Sub btnRegister_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegister.Click
        MessageBox.Show("The key is not valid; this copy is not registered.")
    End Sub
End Class
