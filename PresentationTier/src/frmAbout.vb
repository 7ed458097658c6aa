' About dialog: on load it passes itself and mStrLang to mFillTitleControl, shows a support line,
' and closes on Exit.
Imports SMmodule.SMmodule
Public Class frmAbout
    Dim st As String = String.Empty

    Sub New()
        MyBase.New()
        InitializeComponent()
        Call mCloseOnEscape(Me)
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mFillTitleControl(Me, mStrLang)

        ' Environment.MachineName is read on each load, so the label names the computer running
        ' the form.
        lblCopyRightFull.Text = "Support By Example Solutions - " + Environment.MachineName
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

End Class
