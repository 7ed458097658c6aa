' Rolls balances forward month by month over a range picked in this dialog, calling
' GlobalBus.UpdateBalanceToNextMonth once per month while a shared waiting form is shown. On load,
' the start picker is set to the first day of the working month. Accept is disabled when
' CloseBookBus returns a record for that month whose Status is True.
Imports DataAccessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports SMcommon.SMcommon
Imports BussinessTier

Public Class frmBalanceToNextMonth
    Dim mItemID As String
    ''' <summary>
    ''' Both start from the working date for the load-time check, then Accept overwrites them with
    ''' the chosen from month.
    ''' </summary>
    Dim orgMonth As Integer = SMmodule.mDateWorking.Month
    Dim orgYear As Integer = SMmodule.mDateWorking.Year
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        mItemID = _itemID
    End Sub
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the loop holds the UI thread.
            System.Windows.Forms.Application.DoEvents()
            orgMonth = fromMonth.Value.Month
            orgYear = fromMonth.Value.Year
            ' Each month becomes one index: year 10, March gives 10*12+3-1 = 122, and 122 Mod 12 +
            ' 1 = 3 and 122 \ 12 = 10 recover it.
            Dim _fromM As Integer = fromMonth.Value.Year * 12 + fromMonth.Value.Month - 1
            Dim _toM As Integer = toMonth.Value.Year * 12 + toMonth.Value.Month - 1
            Dim _toY As Integer = toMonth.Value.Year
            ' The range runs month by month from fromMonth to toMonth, each sent with its own year. If
            ' the from month is later than the to month, nothing runs.
            For i As Integer = _fromM To _toM
                GlobalBus.UpdateBalanceToNextMonth(i Mod 12 + 1, i \ 12)
            Next
            Me.Close()
            Application.DoEvents()
        Catch ex As Exception
            ' An exception stops the loop, but months already sent stay updated.
            mShowException(ex)
        Finally
            ' Hidden rather than disposed, so a later Accept shows the same instance again.
            If (Not mFrmWaiting Is Nothing) Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub frmBalanceToNextMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        Dim d As New DateTime(SMmodule.mDateWorking.Year, SMmodule.mDateWorking.Month, 1)
        fromMonth.Value = d
        If (Not CloseBookBus.GetItemByKey(orgMonth, orgYear) Is Nothing AndAlso CloseBookBus.GetItemByKey(orgMonth, orgYear).Status = True) Then
            btnAccept.Enabled = False
        End If
    End Sub
End Class
