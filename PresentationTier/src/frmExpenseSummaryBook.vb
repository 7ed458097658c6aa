' Builds and shows an expense summary report for a chosen date range. On load the form applies
' menu rights and titles and restores the shared report dates, and on close it writes them back.
' Print runs the parameterless worker, which updates payables closing and gathers company and
' expense data limited to the user's stores and an optional single expense. It then loads the
' Crystal report file and hands it to the viewer with the chosen output target.
#Region "Options"
Option Explicit On
Option Strict On
#End Region

#Region "Imports"
Imports EntityTier
Imports BussinessTier.GlobalBus
Imports BussinessTier.ReportBus
Imports BussinessTier.StoreBus
Imports SMmodule.SMmodule
Imports CrystalDecisions.CrystalReports.Engine
#End Region

Public Class frmExpenseSummaryBook
    ''' <summary>
    ''' Expense picked in the choice dialog; cleared at print time when all expenses are selected.
    ''' </summary>
    Private mcurExpenseID As String
    Private mstrMenuItemID As String = String.Empty
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Public Sub New(ByVal _menuItemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Kept for mSetRightForm, which runs on load.
        mstrMenuItemID = _menuItemID
        ' Add any initialization after the InitializeComponent() call.

    End Sub
#Region "Events"

    ''' <summary>
    ''' Storing the picker values in shared fields lets the next report form open with the same
    ''' range.
    ''' </summary>
    Private Sub frmExpensePayment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmExpensePayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'get input information
        mSetRightForm(Me, mstrMenuItemID)
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Calls the parameterless overload, which builds the report; it does not close the form.
        btnExit_Click()
    End Sub

    Private Sub radSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim frm As New frmExpenseChoice
        mShowFromDialog(frm)
        ' Read after the dialog returns, so cancelling may leave whatever value the dialog
        ' reports.
        Me.mcurExpenseID = frm.retExpenseID
    End Sub
#End Region

    Private Sub btnExit_Click()
        Dim rpt As ReportDocument = Nothing
        Dim frmView As frmReportViewer = Nothing
        Try
            ' The waiting form is shared and reused, and DoEvents lets it paint before the long
            ' work starts.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            Dim updateMonth As Integer = datToDate.Value.Month
            ' Payables closing is updated for the end date's month and year before report data is
            ' read.
            UpdateClosePayable(updateMonth, datToDate.Value.Year)
            Dim commandStr As String = GetconditionPrintOut()

            rpt = New ReportDocument
            frmView = New frmReportViewer
            Dim ds As New DataSet
            Dim rptName As String = String.Empty
            Dim whatFilter As String = String.Empty
            If radAll.Checked = True Then
                whatFilter = rTypeAll
                Me.mcurExpenseID = String.Empty
            Else
                whatFilter = rTypeSelect
            End If
            ' A copy is added because a DataTable can belong to only one DataSet.
            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value.Date, datToDate.Value).Copy)
            Dim listStr As String = String.Empty
            ' Each store ID is followed by a closing quote, a comma and an opening quote, giving
            ' the body of a quoted list.
            For Each _entity As StoreEntity In ListByUserID(mUserID)
                listStr += _entity.ID & "','"
            Next
            ' IDs are joined as A','B',' and cutting the last three characters gives A','B. With no stores,
            ' the list stays empty.
            If listStr.Length > 1 Then
                listStr = listStr.Substring(0, listStr.Length - 3)
            End If
            ' An empty expense ID is passed when all expenses are selected.
            ds.Tables.Add(TableRpt_ExpenseSummaryBook(datFromDate.Value.Date, datToDate.Value, Me.mcurExpenseID, listStr).Copy)
            rptName = "ExpenseSummaryBook.rpt"
            rpt.Load(mStrReportFolder & "\" & rptName)
            rpt.SetDataSource(ds)

            frmView.CrystalReportViewer1.ReportSource = rpt
            mShowReportViewer(rpt, commandStr, frmView)
        Catch ex As Exception
            ' On failure the viewer and report are released here; the Finally block hides the
            ' waiting form in every case.
            If frmView IsNot Nothing Then frmView.Dispose()
            If rpt IsNot Nothing Then rpt.Close() : rpt.Dispose()
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub
    ''' <summary>
    ''' Maps the checked output option to its code, or returns an empty string if none is checked.
    ''' </summary>
    Private Function GetconditionPrintOut() As String
        Dim str As String = String.Empty
        If radScreen.Checked Then
            str = rScreen
        ElseIf radPrinter.Checked Then
            str = rPrinter
        ElseIf radExcel.Checked Then
            str = rExcel
        ElseIf radWord.Checked Then
            str = rWord
        ElseIf radAcrobat.Checked Then
            str = rPdf
        ElseIf radForm.Checked Then
            str = rFormView
        End If
        Return str
    End Function
End Class
