' Builds a contractor paid-detail report for a chosen date range, either for all contractors or
' for one picked in a dialog, and sends it to a chosen output. Load restores the shared report
' dates and closing writes them back, so the range carries over to the next report form. Preview
' first refreshes closed payables for the end month. It then builds a two-table dataset of company
' info and report rows. Finally it either opens an in-app grid form or loads a Crystal report and
' hands it to the shared viewer routine.
Imports SMmodule
Imports BussinessTier

Public Class frmContractorPaidDetailBook
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    ''' <summary>
    ''' Contractor filter set by the picker dialog; cleared when All is chosen so an earlier pick
    ''' does not narrow an all-contractors run.
    ''' </summary>
    Dim retContractorID As String
    Dim menuItemID As String = String.Empty
    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Kept so Load can apply the access rights tied to this menu entry.
        menuItemID = _menuItemID
        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region
    Private Sub frmContractorPaidDetailBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stored on close so Load on the next report form reads the same range back.
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub
    Private Sub frmContractorPaidDetailBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, menuItemID)
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call Preview()
    End Sub
    Private Sub radSome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim frmChoice As New frmContractorChoice
        mShowFromDialog(frmChoice)
        ' Replaced on every click of the option, with whatever the picker exposes after it closes.
        retContractorID = frmChoice.retContractorID
    End Sub
    Private Sub Preview()
        Dim crp As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim viewer As frmReportViewer = Nothing
        Try
            If mFrmWaiting Is Nothing Then 'Process running, waiting help...
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the long update and query block the UI thread.
            Application.DoEvents()
            ' Uses only the end date's month and year, so an end date in March updates month 3 of
            ' that year.
            BussinessTier.GlobalBus.UpdateClosePayable(datToDate.Value.Month, datToDate.Value.Year)
            Dim PrintChoice As String = GetPrintChoice()
            crp = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            viewer = New frmReportViewer
            Dim ds As New DataSet
            Dim ReportFile As String = String.Empty
            Dim strRpt As String = String.Empty
            If radAll.Checked = True Then
                strRpt = ReportName.ReportName_Form1
                retContractorID = String.Empty
            Else
                strRpt = ReportName.ReportName_Form2
            End If
            ' Order matters: the grid form below takes table index 1, the report rows.
            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value.Date, datToDate.Value).Copy)
            ds.Tables.Add(ReportBus.TableRpt_ContractorPaidDetailBook(datFromDate.Value.Date, datToDate.Value, retContractorID).Copy)
            ' The Form option yields "screen". That choice skips the report file and disposes the
            ' unused report objects before leaving.
            If PrintChoice.ToLower = "screen" Then
                Dim frm As New frmPayableSummaryBook_View(ds.Tables(1), datFromDate.Value.Date, datToDate.Value, String.Empty, String.Empty, retContractorID, strRpt)
                mShowMDI(frm, Me.ParentForm)
                crp.Dispose()
                viewer.Dispose()
                Exit Sub
            Else
                ReportFile = "ContractorPaidDetailBook.rpt"
            End If
            ' Only reached for screen, printer, Excel, Word or PDF output, all using the same
            ' report file.
            crp.Load(mStrReportFolder & FolderReport.ContractorReport & ReportFile)
            crp.SetDataSource(ds)
            viewer.CrystalReportViewer1.ReportSource = crp
            mShowReportViewer(crp, PrintChoice, viewer)
            Exit Sub
        Catch ex As Exception
            If viewer IsNot Nothing Then viewer.Dispose()
            ' Releases report resources before the error is shown.
            If crp IsNot Nothing Then crp.Close() : crp.Dispose()
            Call mShowException(ex)
        Finally
            ' Runs on every path, including the early exits, so the waiting form never stays
            ' visible.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Maps the checked output option to a target; returns an empty string when none is checked.
    ''' </summary>
    Private Function GetPrintChoice() As String
        Dim retunrValue As String = String.Empty
        If radScreen.Checked Then
            retunrValue = PREVIEW_TOSCREEN
        ElseIf radPrinter.Checked Then
            retunrValue = PREVIEW_TOPRINTER
        ElseIf radExcel.Checked Then
            retunrValue = PREVIEW_TOEXCEL
        ElseIf radWord.Checked Then
            retunrValue = PREVIEW_TODOC
        ElseIf radAcrobat.Checked Then
            retunrValue = PREVIEW_TOPDF
        ElseIf radForm.Checked Then
            retunrValue = "screen"
        End If
        Return retunrValue
    End Function
End Class
