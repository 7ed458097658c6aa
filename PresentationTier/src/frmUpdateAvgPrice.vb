''' <summary>
''' Lets the user pick a date range and recomputes average prices over it through the business tier.
''' Loading sets captions for the current language and defaults the range to the working month;
''' Apply shows a shared waiting form, runs the update and closes.
''' </summary>
Public Class frmUpdateAvgPrice

#Region "Field"
    Dim strItemID As String
#End Region

#Region "Constructor"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Public Sub New(ByVal _itemID As String)
        'Call new
        Me.new()
        strItemID = _itemID
    End Sub
#End Region

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            ' The waiting form is kept in SMmodule, created once and reused on later calls.
            If SMmodule.mFrmWaiting Is Nothing Then
                SMmodule.mFrmWaiting = New frmWaiting()
                SMmodule.mFrmWaiting.Show()
            Else
                SMmodule.mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the update blocks the UI thread.
            Application.DoEvents()
            BussinessTier.GlobalBus.UpdateAvgPriceByTime(datFromDate.Value.Date, datToDate.Value.Date)
            Me.Close()
            Application.DoEvents()
        Catch ex As Exception
            SMmodule.mShowException(ex)
        Finally
            ' Runs whether the update succeeded or threw, and only hides the form so the next call
            ' can show it again.
            If SMmodule.mFrmWaiting IsNot Nothing Then
                SMmodule.mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Sub frmUpdateAvgPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)
        datFromDate.Value = SMmodule.mFirstDateMonth(SMmodule.mDateWorking.Month, SMmodule.mDateWorking.Year)
        datToDate.Value = SMmodule.mLastDateMonth(SMmodule.mDateWorking.Month, SMmodule.mDateWorking.Year)
    End Sub
End Class
