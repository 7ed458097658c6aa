Imports CrystalDecisions.CrystalReports.Engine
Imports BussinessTier
Imports SMmodule
Public Class frmContractorPaidSummaryBook

#Region "Design"
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        mMenuItemID = _menuItemID
    End Sub

#End Region

#Region "Variable"
    ''' <summary>
    ''' Holds the contractor chosen in the picker dialog. Print clears it when "all" is selected, so
    ''' a stale choice never filters an all-contractor report.
    ''' </summary>
    Private mContractorID_Sel As String
    Private mMenuItemID As String = String.Empty
#End Region

#Region "Form Event"
    ''' <summary>
    ''' Saves the chosen date range into the shared mFromDateReport and mToDateReport variables,
    ''' which the Load handler reads back on the next opening.
    ''' </summary>
    Private Sub frmContractorPaidSummaryBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmContractorPaidSummaryBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, mMenuItemID)
        mFillTitleControl(Me, mStrLang)
        ' Restores the date range shared through mFromDateReport and mToDateReport, so the form
        ' reopens with the dates it had when it last closed.
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub

    ''' <summary>
    ''' In Báo cáo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call Print()
    End Sub

    ''' <summary>
    ''' Thoát khỏi FORM
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each click reopens the picker, and whatever the dialog returns replaces the previous
    ''' selection.
    ''' </summary>
    Private Sub radSome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim _frmContractorChoice As New frmContractorChoice
        mShowFromDialog(_frmContractorChoice)
        mContractorID_Sel = _frmContractorChoice.retContractorID
    End Sub

#End Region

#Region "Function"
    Private Sub Print()
        Dim _Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim _FrmReportViewer As frmReportViewer = Nothing
        Try
            ' Reuses one shared waiting form. DoEvents lets it paint before the long-running work
            ' below blocks the UI thread.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New PresentationTier.frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            ' Runs before the report data is read, using only the month and year of the To date.
            ' For example, a To date in March passes month 3 and that year.
            GlobalBus.UpdateClosePayable(datToDate.Value.Month, datToDate.Value.Year)

            Dim _StrOption As String = GetRadioChoice()
            _Report = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            _FrmReportViewer = New frmReportViewer

            Dim _Dset As New DataSet

            Dim _FileReport As String = String.Empty
            Dim _TypeReport As String = String.Empty

            If Me.radAll.Checked Then
                _TypeReport = mRPTALL
                mContractorID_Sel = String.Empty
            Else 'mRadSome
                _TypeReport = mRPTSomeCus
            End If

            ' The order of tables matters. Table 0 is company info and table 1 is the report data
            ' that the form view takes. The From date is cut to midnight, while the To date keeps
            ' its time part.
            _Dset.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value.Date, datToDate.Value).Copy())
            _Dset.Tables.Add(ReportBus.TableRpt_ContractorPaidSummaryBook(datFromDate.Value.Date, datToDate.Value, mContractorID_Sel).Copy())
            ' Only the choice is lowercased, so this matches only when mRCheckForm is itself
            ' lowercase.
            If _StrOption.ToLower = mRCheckForm Then
                Dim _frm As New frmPayableSummaryBook_View(_Dset.Tables(1), datFromDate.Value.Date, datToDate.Value, String.Empty, String.Empty, mContractorID_Sel, _TypeReport)
                mShowMDI(_frm, Me.ParentForm)
                ' This branch shows the data in a form, so the report document and viewer created
                ' above are not needed and are released.
                _Report.Dispose()
                _FrmReportViewer.Dispose()
            Else
                _FileReport = "rptContractorPaidSummaryBook.rpt"
                _Report.Load(mStrReportFolder & "\" & _FileReport)

                _Report.SetDataSource(_Dset)
                _FrmReportViewer.CrystalReportViewer1.ReportSource = _Report
                mShowReportViewer(_Report, _StrOption, _FrmReportViewer)
            End If
        Catch ex As Exception
            ' On any failure, the viewer and report are released before the error is shown.
            If _FrmReportViewer IsNot Nothing Then _FrmReportViewer.Dispose()
            If _Report IsNot Nothing Then _Report.Close() : _Report.Dispose()
            mShowException(ex)
        Finally
            ' Always hides the waiting form, whether the print succeeded or failed.
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first checked option, tested in this order, or an empty string if none is
    ''' checked.
    ''' </summary>
    Private Function GetRadioChoice() As String
        GetRadioChoice = String.Empty

        If Me.radScreen.Checked Then
            GetRadioChoice = mRScreen
        ElseIf Me.radPrinter.Checked Then
            GetRadioChoice = mRPrinter
        ElseIf Me.radExcel.Checked Then
            GetRadioChoice = mRExcel
        ElseIf Me.radWord.Checked Then
            GetRadioChoice = mRWord
        ElseIf Me.radAcrobat.Checked Then
            GetRadioChoice = mRAcrobat
        ElseIf Me.radForm.Checked Then
            GetRadioChoice = mRCheckForm
        End If
    End Function
#End Region

End Class
