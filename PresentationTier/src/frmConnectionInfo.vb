Imports SMmodule.SMmodule

Public Class frmConnectionInfo

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        ' Needed when shown modeless; shown modally, the button's Cancel DialogResult already
        ' closes the form.
        Me.Close()
    End Sub

    Private Sub frmConnectionInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Load Language
        mFillTitleControl(Me, mStrLang)

        lblServer.Text = mServer
        lblDatabase.Text = mDatabase
        lblUser.Text = mUserID

    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)

    End Sub

End Class
