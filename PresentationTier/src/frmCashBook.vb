' Lets the user pick a date range, a store and an output target, then builds and shows the cash
' book report through Crystal Reports. Load applies rights and captions, restores the dates from
' the shared mFromDateReport/mToDateReport fields and fills the store list. Closing writes the
' dates back to those fields. Print shows the waiting form, refreshes the closing balance, fills a
' two-table DataSet, loads Daily.rpt and hands it to mShowReportViewer with the target chosen by
' PrintoutOK.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Public Class frmCashBook

#Region "------ Pattern Sub New ------"
    Private mMenuItemID As String = String.Empty
    Private mFormParam As String = String.Empty
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub
    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()

        InitializeComponent()
        mMenuItemID = _menuItemID

    End Sub
#End Region

#Region "------ Form Event ------"
    Private Sub frmCashBook_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The chosen range is kept in shared fields so the next Load of this form starts from the
        ' same dates.
        mFromDateReport = Me.datFromDate.Value
        mToDateReport = Me.datToDate.Value
    End Sub
    Private Sub frmCashBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, mMenuItemID)
        mFillTitleControl(Me, mStrLang)
        ' Fill data
        Me.datFromDate.Value = mFromDateReport
        Me.datToDate.Value = mToDateReport

        ' Without this call the store combo stays unbound, and SelectedValue is Nothing when
        ' printing.
        Call BindStoreList()
    End Sub
#End Region

#Region "------ Control Event ------"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintReport()
    End Sub
#End Region

#Region "------ Other Sub ------"
    Private Sub PrintReport()

        Dim RptDocO As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim Frm As frmReportViewer = Nothing
        Try

            ' The waiting form is created once and then reused across prints.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the long balance update and report load block the
            ' UI thread.
            System.Windows.Forms.Application.DoEvents()

            ' Update close balance -> Kiểm tra dữ liệu <đóng tồn> trước báo cáo
            GlobalBus.UpdateCloseBalance(Me.datFromDate.Value.Month, Me.datFromDate.Value.Year)

            ' The target is read before the report is built; if no option is checked it is an
            ' empty string.
            Dim strFilePath As String
            strFilePath = PrintoutOK()
            RptDocO = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Frm = New frmReportViewer
            ' Tables are added company info first, cash book second, in the order Daily.rpt
            ' expects its data.
            Dim dtsReport As New DataSet

            ' First
            dtsReport.Tables.Add(mInitTable_CompanyInfo(Me.datFromDate.Value, Me.datToDate.Value).Copy)
            ' Second
            dtsReport.Tables.Add(ReportBus.TableRpt_CashBook(Me.datFromDate.Value, Me.datToDate.Value, CStr(Me.cboStore.SelectedValue & String.Empty)).Copy)

            RptDocO.Load(mStrReportFolder & "\Daily.rpt")
            RptDocO.SetDataSource(dtsReport)

            Frm.CrystalReportViewer1.ReportSource = RptDocO

            mShowReportViewer(RptDocO, strFilePath, Frm)

        Catch ex As Exception
            ' Viewer and report document are released here only on failure; on success they stay
            ' with mShowReportViewer.
            If Frm IsNot Nothing Then Frm.Dispose()
            If RptDocO IsNot Nothing Then RptDocO.Close() : RptDocO.Dispose()
            mShowException(ex)
        Finally
            ' Runs on both success and failure, so the waiting form never stays visible.
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try


    End Sub

    Private Function PrintoutOK() As String
        'printoutOK = 0: screen
        '           = 1: printer
        '           = 2: excel
        '           = 3: word
        '           = 4: pdf
        Dim strFilePath As String = String.Empty

        ' The first checked option wins, in the order screen, printer, Excel, Word, PDF.
        If Me.radScreen.Checked Then
            strFilePath = ConstReportPath.SaveToScreen
        ElseIf Me.radPrinter.Checked Then
            strFilePath = ConstReportPath.PrintToPrinter
        ElseIf Me.radExcel.Checked Then
            strFilePath = ConstReportPath.SaveToExcel
        ElseIf Me.radWord.Checked Then
            strFilePath = ConstReportPath.SaveToWord
        ElseIf Me.radAcrobat.Checked Then
            strFilePath = ConstReportPath.SaveToPDF
        End If
        Return strFilePath
    End Function

    Private Sub BindStoreList()
        Dim listIssueStore As ArrayList = StoreBus.ListByUserID(mUserID)

        ' If the user has no stores, the combo stays empty and no blank entry is added.
        If listIssueStore.Count = 0 Then Return

        'Add blank
        Dim objStore As New StoreEntity
        ' The blank "(tất cả)" entry has an empty ID, so choosing it sends an empty store string
        ' to the report query.
        objStore.ID = String.Empty
        objStore.Name = "(tất cả)"

        listIssueStore.Insert(0, objStore)

        Me.cboStore.DataSource = listIssueStore
        Me.cboStore.DisplayMember = NameOf(StoreEntity.Name)
        Me.cboStore.ValueMember = NameOf(StoreEntity.ID)

        ' The blank entry is selected by default.
        Me.cboStore.SelectedIndex = 0
    End Sub
#End Region
End Class
