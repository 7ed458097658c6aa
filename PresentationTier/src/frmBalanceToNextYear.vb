Imports SMmodule

Public Class frmBalanceToNextYear


    Private mStrItemId As String
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _itemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        Me.mStrItemId = _itemID
    End Sub

    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If

            ' Let the waiting window paint before the blocking update call.
            Application.DoEvents()
            'Tinh toan du cho nam tiep theo
            BussinessTier.GlobalBus.UpdateBalanceToNextYear(dtpYear.Value.Year)
            ' Reached only when the update succeeds; after an exception the dialog stays open.
            Me.Close()
            Application.DoEvents()

        Catch ex As Exception
            mShowException(ex)
        Finally
            ' Runs on success and on failure; the window is hidden, not disposed, so the next
            ' click reuses it.
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmBalanceToNextYear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
    End Sub
End Class
