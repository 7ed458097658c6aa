' Lets the user pick an expense item and a date range, then builds an expense-detail Crystal
' report and sends it to the output chosen by the radio buttons. On load it applies rights for the
' menu item, fills the expense combo and restores the last report dates from shared module
' variables. On close it writes those dates back. Printing first updates payable closing for the
' end month, then fills a dataset with company info and expense rows for the user's stores and
' hands the loaded report to the viewer helper.
Imports BussinessTier
Imports CrystalDecisions.CrystalReports.Engine
Imports EntityTier
Imports SMmodule

Public Class frmExpenseDetail
    Dim strReportType As String
    Dim strMenuItemID As String = String.Empty

#Region "Auto-Run"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The menu item ID is kept so Load can apply rights for it.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        strMenuItemID = _menuItemID
    End Sub

    ''' <summary>
    ''' Storing the dates in shared module variables lets the next opening of this form start with
    ''' the same range.
    ''' </summary>
    Private Sub frmExpenseDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmExpenseDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, strMenuItemID)
        mFillTitleControl(Me, mStrLang)
        LoadCombo()
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call PrintOut()
    End Sub

    Private Sub PrintOut()
        Dim rpt As New Crystaldecisions.CrystalReports.Engine.ReportDocument
        Try
            'kiem tra xem coi frmwaiting da dc tao chua
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            'Update ngày đóng khóa sổ
            BussinessTier.GlobalBus.UpdateClosePayable(datToDate.Value.Month, datToDate.Value.Year)

            Dim type As String = RenderExportFormatUsingCrpt()
            Dim frm As New frmReportViewer
            Dim dsRpt As New DataSet
            Dim strReportFile As String = String.Empty
            ' Appending String.Empty turns a Nothing SelectedValue into an empty string, which
            ' matches the empty ID of the first combo entry.
            Dim strExpenseItem As String = cboExpense.SelectedValue & String.Empty
            dsRpt.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            Dim strStoreID As String = String.Empty
            For Each tmpStore As StoreEntity In BussinessTier.StoreBus.ListByUserID(mUserID)
                ' Each ID gets a trailing "|", so stores A and B give "A|B|", which is trimmed to
                ' "A|B" below. With no stores the string stays empty.
                strStoreID = strStoreID & tmpStore.ID & "|"
            Next
            If strStoreID.Length > 1 Then
                strStoreID = strStoreID.Substring(0, strStoreID.Length - 1)
            End If
            dsRpt.Tables.Add(BussinessTier.ReportBus.TableRpt_ExpenseDetail(strExpenseItem, datFromDate.Value, datToDate.Value, strStoreID).Copy)
            strReportFile = "rptExpenseList.rpt"
            rpt.Load(mStrReportFolder + "\" + strReportFile)
            rpt.SetDataSource(dsRpt)

            frm.CrystalReportViewer1.ReportSource = rpt
            mShowReportViewer(rpt, type, frm)
        Catch ex As Exception
            ' The report is closed only on failure. On success the viewer keeps using it.
            rpt.Close()
            rpt.Dispose()
            mShowException(ex)
            Exit Sub
        Finally
            ' This runs after an exception too, so the waiting form is never left showing.
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty string when no output option is checked.
    ''' </summary>
    Private Function RenderExportFormatUsingCrpt() As String
        Dim strKind As String = String.Empty
        If radScreen.Checked Then 'Screen
            strKind = CRPTSCREEN
        ElseIf radPrinter.Checked Then 'Printer
            strKind = CRPTPRINTER
        ElseIf radExcel.Checked Then 'Excel
            strKind = CRPTEXCEL
        ElseIf radWord.Checked Then 'Word
            strKind = CRPTWORD
        ElseIf radAcrobat.Checked Then
            strKind = CRPTACROBAT
        End If
        Return strKind
    End Function

    Private Sub LoadCombo()
        Dim lstExpense As ArrayList = BussinessTier.ExpenseBus.GetListArr
        ' The combo is bound only when expenses exist. Index -1 leaves nothing selected, so the
        ' value read at print time is empty.
        If lstExpense.Count > 0 Then
            Dim objExpense As New ExpenseEntity
            objExpense.ID = String.Empty
            objExpense.Name = "Tất cả khoản mục"
            lstExpense.Insert(0, objExpense)
            cboExpense.DataSource = lstExpense
            cboExpense.DisplayMember = "Name"
            cboExpense.ValueMember = "ID"
            cboExpense.SelectedIndex = -1
        End If
    End Sub


#End Region
End Class
