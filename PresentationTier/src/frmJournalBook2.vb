' A report form that collects a date range, a store from those listed for the current user and an
' output target, then produces the journal report. On load it passes the menu item ID to
' mSetRightForm, fills control titles in the current language, loads the stores and sets both
' dates to today. Printing shows the shared waiting form, updates closing balances for the end
' month, and builds a DataSet of company info plus report rows. It then loads the .rpt file, binds
' the DataSet and hands everything to mShowReportViewer. The waiting form is hidden whether or not
' printing succeeds.
Imports SMmodule.SMmodule

Public Class frmJournalBook2

#Region "Variables"
    ' To khai bao bien toan cuc
    Private _storeID As String
    Private _menuItemID As String = String.Empty

#End Region

#Region "Initialzation"
    ' Tao them ham khoi dong khac de phan quyen ung vi tung menuitem
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The ID stored here is used only in Load; the parameterless constructor leaves it empty.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()
        InitializeComponent()
        Me._menuItemID = _menuItemID
    End Sub

#End Region

#Region "Method"
    Private Sub frmJournalBook2_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmJournalBook2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call mSetRightForm(Me, _menuItemID)
        Call mFillTitleControl(Me, mStrLang)
        Call FillStore()
        ' Both dates default to today so a report for the current day can run at once.
        datFromDate.Value = Now.Date
        datToDate.Value = Now.Date
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#End Region

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call btnPrint_Click()
    End Sub

    Private Sub btnPrint_Click()
        Dim mrptSoNhatKy As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim mfrmReportViewer As frmReportViewer = Nothing
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            'update close balance
            BussinessTier.GlobalBus.UpdateCloseBalance(datToDate.Value.Month, datToDate.Value.Year)

            Dim _reportType As String = CreateReportType()
            mrptSoNhatKy = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            mfrmReportViewer = New frmReportViewer
            Dim mDatSet As DataSet = New DataSet
            Dim mReportName As String = String.Empty

            'Thm cc bng thng tin phi cha report
            mDatSet.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            ' Appending String.Empty turns a Nothing SelectedValue, as when no store was loaded,
            ' into an empty string.
            mDatSet.Tables.Add(BussinessTier.ReportBus.TableRpt_JournalBook2(datFromDate.Value, datToDate.Value, cboStore.SelectedValue & String.Empty).Copy)
            mReportName = "rptRpt_JournalBook2.rpt"

            mrptSoNhatKy.Load(mStrReportFolder & "\" & mReportName)
            mrptSoNhatKy.SetDataSource(mDatSet)
            mfrmReportViewer.CrystalReportViewer1.ReportSource = mrptSoNhatKy

            ' The output target chosen by the radio buttons decides how the shared routine shows
            ' the report.
            mShowReportViewer(mrptSoNhatKy, _reportType, mfrmReportViewer)
        Catch ex As Exception
            ' On failure the viewer and report are released here, since they will not be shown.
            If mfrmReportViewer IsNot Nothing Then
                mfrmReportViewer.Dispose()
            End If
            If mrptSoNhatKy IsNot Nothing Then
                mrptSoNhatKy.Close()
                mrptSoNhatKy.Dispose()
            End If
            mShowException(ex)
        Finally
            ' The waiting form is only hidden, so the next print reuses the same instance through
            ' mFrmWaiting.
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' An empty string is returned if no option is checked.
    ''' </summary>
    Private Function CreateReportType() As String
        Dim _reportType As String = String.Empty
        If radScreen.Checked Then
            _reportType = MASTER_REPORT.RPT_VIEWER
        ElseIf radPrinter.Checked Then
            _reportType = MASTER_REPORT.RPT_PRINT
        ElseIf radExcel.Checked Then
            _reportType = MASTER_REPORT.RPT_XLS
        ElseIf radWord.Checked Then
            _reportType = MASTER_REPORT.RPT_DOC
        ElseIf radAcrobat.Checked Then
            _reportType = MASTER_REPORT.RPT_PDF
        End If

        Return _reportType
    End Function
    Private Sub FillStore()
        Dim _storeCol As ArrayList = BussinessTier.StoreBus.ListByUserID(mUserID)

        ' With no stores the combo stays unbound and its SelectedValue stays Nothing.
        If _storeCol.Count = 0 Then
            Return
        End If

        cboStore.DataSource = _storeCol
        cboStore.DisplayMember = "Name"
        cboStore.ValueMember = "ID"
        ' Setting -1 before 0 makes the selection change fire for the first store, even though
        ' binding has already selected it.
        cboStore.SelectedIndex = -1
        cboStore.SelectedIndex = 0
    End Sub
End Class
