' Builds and shows the old-debt report for one chosen customer or for all customers. The radio
' handlers keep mstrCustomerID up to date, and the print routine reads it. Printing shows a shared
' waiting form and refreshes receivables for the to-date's month and year. It then fills a DataSet
' with company info and old-debt rows and loads the report file. Finally it passes the report to
' mShowReportViewer with the chosen destination code.
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmOldDebt_Customer
    'define
    Private mstrCustomerID As String
    Private mString As String = String.Empty
#Region "Contructor"
    Sub New()
        Call InitializeComponent()
    End Sub
    Sub New(ByVal _menuItemID As String)
        Call InitializeComponent()
        ' Kept for mSetRightForm in Load; the parameterless constructor leaves it empty.
        Me.mString = _menuItemID

    End Sub
#End Region

  
    'Even Form
    Private Sub frmOldDebt_Customer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.SMmodule.mSetRightForm(Me, mString)
        'Title
        SMmodule.SMmodule.mFillTitleControl(Me, SMmodule.SMmodule.mStrLang)
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Hands off to the parameterless overload below, which does the work.
        Call btnPrint_Click()
    End Sub

    Private Sub radSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim lFrm As New frmCustomerChoice(SMmodule.SMmodule.SIMB)
        SMmodule.SMmodule.mShowFromDialog(lFrm)
        ' Read after the dialog closes, so whatever retCustomerID holds, chosen or not, becomes
        ' the filter.
        mstrCustomerID = lFrm.retCustomerID
    End Sub

    Private Sub radAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAll.CheckedChanged
        ' Nothing is passed to TableRpt_OldDebt as the all-customers case.
        If radAll.Checked Then mstrCustomerID = Nothing
    End Sub

#Region "Function"
    
    'the Report OldDebt
    Private Sub btnPrint_Click()
        Dim lRpt_Report_OldDebt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim lFrm_ReportViewer As frmReportViewer = Nothing
        Try
            ' Shown first because the stored procedure and data loads that follow block the UI
            ' thread.
            Call mFillWaiting()

            'Call Stored Procedure
            BussinessTier.GlobalBus.UpdateCloseReceivable(datToDate.Value.Month, datToDate.Value.Year)

            Dim lStrDestination As String = Get_RadioCheck()
            lRpt_Report_OldDebt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            lFrm_ReportViewer = New frmReportViewer
            Dim ldst_Report As New DataSet
            Dim lstrSelrpt As String = String.Empty

            '1-Company
            ldst_Report.Tables.Add(SMmodule.SMmodule.mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy())

            '2-OldDebt
            ldst_Report.Tables.Add(BussinessTier.ReportBus.TableRpt_OldDebt(datToDate.Value, mstrCustomerID, 1).Copy())

            ' Appended to mStrReportFolder with no separator added between them.
            lstrSelrpt = "OldDebt_Customer.rpt"

            lRpt_Report_OldDebt.Load(SMmodule.SMmodule.mStrReportFolder & "" & lstrSelrpt)

            ' Both tables were copied before being added, so the report binds to its own copies.
            lRpt_Report_OldDebt.SetDataSource(ldst_Report)
            lFrm_ReportViewer.CrystalReportViewer1.ReportSource = lRpt_Report_OldDebt

            Call SMmodule.SMmodule.mShowReportViewer(lRpt_Report_OldDebt, lStrDestination, lFrm_ReportViewer)

        Catch ex As Exception
            ' Cleanup happens only on failure; on success the viewer and report stay alive for
            ' mShowReportViewer.
            If lFrm_ReportViewer IsNot Nothing Then lFrm_ReportViewer.Dispose()
            If lRpt_Report_OldDebt IsNot Nothing Then lRpt_Report_OldDebt.Close() : lRpt_Report_OldDebt.Dispose()
            SMmodule.SMmodule.mShowException(ex)
        Finally
            ' Hidden rather than disposed, so mFillWaiting reuses the same instance next time.
            If SMmodule.SMmodule.mFrmWaiting IsNot Nothing Then
                SMmodule.SMmodule.mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Sub mFillWaiting()
        If SMmodule.SMmodule.mFrmWaiting Is Nothing Then
            SMmodule.SMmodule.mFrmWaiting = New frmWaiting
            SMmodule.SMmodule.mFrmWaiting.Show()
        Else
            SMmodule.SMmodule.mFrmWaiting.Show()
        End If
        ' Lets the waiting form paint before the long work starts.
        Application.DoEvents()
    End Sub
    Private Function Get_RadioCheck() As String
        Dim lstrReturn As String = String.Empty
        If radScreen.Checked Then
            lstrReturn = SMmodule.SMmodule.SIMB
        ElseIf radPrinter.Checked Then
            lstrReturn = SMmodule.SMmodule.PTIM
        ElseIf radExcel.Checked Then
            lstrReturn = SMmodule.SMmodule.EXIM
        ElseIf radWord.Checked Then
            lstrReturn = SMmodule.SMmodule.WOIM
        ElseIf radAcrobat.Checked Then
            lstrReturn = SMmodule.SMmodule.PDIM
        End If
        ' Empty when no destination radio button is checked.
        Return lstrReturn
    End Function
#End Region

End Class
