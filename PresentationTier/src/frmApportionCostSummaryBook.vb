' A report form for the apportion cost summary book. On load it calls the module helpers with its
' menu item ID, restores the last date range and starts a worker thread that loads the Crystal
' Reports file. Print recalculates average prices for each month in the range and builds a dataset
' of company info and report rows. It then waits for the load thread and passes the report to a
' viewer with the chosen output target. On close the date range is written back to module-level
' fields, so the next open starts with the same range.
Option Explicit On

Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading
Imports SMmodule
Imports BussinessTier

Public Class frmApportionCostSummaryBook
    Dim mstrStoreChoice As String = String.Empty
    Dim mstrCateChoice As String = String.Empty
    Dim mstrProductChoice As String = String.Empty

    Dim mstrMenuItemID As String
    Private myRpt As New ReportDocument
    Private mLoadThread As Thread
    ''' <summary>
    ''' Holds any exception from the worker thread. An exception thrown there would not reach the
    ''' print handler's Catch, so mCallReport rethrows this one on the UI thread.
    ''' </summary>
    Private mLoadError As Exception

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        mstrMenuItemID = _menuItemID
    End Sub

#Region "Form Events"
    Private Sub FormElement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'FormClosing
        Try
            ' These fields are read back in the Load handler, so reopening the form shows the
            ' range last used.
            mFromDateReport = datFromDate.Value
            mToDateReport = datToDate.Value

            myRpt.Close()
            myRpt.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FormElement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load Form
        mSetRightForm(Me, mstrMenuItemID)

        mFillTitleControl(Me, mStrLang)

        Dim newThread As System.Threading.Thread
        ' The report file is loaded off the UI thread so the form opens without waiting.
        ' mLoadThread keeps the handle so printing can Join it.
        Try
            newThread = New System.Threading.Thread(AddressOf LoadMyReport)
            mLoadThread = newThread
            newThread.Start()
        Catch ex As Exception

        End Try

        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub

    Private Sub LoadMyReport()
        Try
            myRpt.Load(mStrReportFolder & "\rptApportionCostSummaryBook.rpt")
        Catch ex As Exception
            ' The error is only stored here and surfaces when Print is pressed.
            mLoadError = ex
        End Try
    End Sub
#End Region

#Region "Command Events"
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        mCallReport()
    End Sub
#End Region

#Region "Call Report"
    Private Sub mCallReport()
        'Call report
        Dim myReportViewer As frmReportViewer = Nothing
        Try

            Dim myDataSet As DataSet
            Dim strDetailReport As String
            Dim i As Integer
            Dim mFromMonth As Integer
            Dim mToMonth As Integer
            Dim mYear As Integer
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the month-by-month recalculation blocks the UI
            ' thread.
            Application.DoEvents()
            mFromMonth = datFromDate.Value.Month
            mToMonth = datToDate.Value.Month
            ' Every month from the From date to the To date is recalculated, inclusive, each with
            ' its own year.
            mYear = datToDate.Value.Year
            ' Both ends are set to the first of their month, so days are ignored. From
            ' mid-November to early February of the next year gives four calls: November,
            ' December, January and February, each with its own year. If From is later than To,
            ' the loop does not run.
            Dim dMonth As Date = New Date(datFromDate.Value.Year, mFromMonth, 1)
            Dim dLast As Date = New Date(mYear, mToMonth, 1)
            Do While dMonth <= dLast
                GlobalBus.UpdateAvgPriceByMonth(dMonth.Month, dMonth.Year)
                dMonth = dMonth.AddMonths(1)
            Loop
            'Print report Apportion Cost Summary Book
            strDetailReport = mGetDetailReport()
            myReportViewer = New frmReportViewer
            myDataSet = New DataSet
            ' A DataTable can belong to only one DataSet, so a copy is added rather than the
            ' returned table.
            myDataSet.Tables.Add(SMmodule.mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            If radStock.Checked = True Then
            ElseIf radCategory.Checked Then
            ElseIf radProduct.Checked = True Then
                mstrStoreChoice = String.Empty
                myDataSet.Tables.Add(ReportBus.TableRpt_ApportionCostSummaryBook(datFromDate.Value, _
                                                                       datToDate.Value).Copy)
            End If

            ' Blocks until the report file has finished loading, so SetDataSource never runs on a
            ' half-loaded document. A stored load error goes to the Catch below.
            If mLoadThread IsNot Nothing Then mLoadThread.Join()
            If mLoadError IsNot Nothing Then Throw mLoadError
            myRpt.SetDataSource(myDataSet)
            myReportViewer.CrystalReportViewer1.ReportSource = myRpt
            mShowReportViewer(myRpt, strDetailReport, myReportViewer)
        Catch ex As Exception
            ' The viewer is disposed only on failure. On success it is passed to
            ' mShowReportViewer.
            If myReportViewer IsNot Nothing Then myReportViewer.Dispose()
            mShowException(ex)
        Finally
            ' Runs on both success and failure. The waiting form is hidden, not disposed, and the
            ' same instance is shown on the next print.
            If mFrmWaiting IsNot Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' Maps the output radio buttons to the target keyword passed to mShowReportViewer. Returns an
    ''' empty string if none is checked.
    ''' </summary>
    Private Function mGetDetailReport() As String
        Dim strResult As String = String.Empty
        If radScreen.Checked = True Then
            strResult = "screen"
        ElseIf radPrinter.Checked = True Then
            strResult = "printer"
        ElseIf radExcel.Checked = True Then
            strResult = "excel"
        ElseIf radWord.Checked = True Then
            strResult = "word"
        ElseIf radAcrobat.Checked = True Then
            strResult = "pdf"
        End If
        Return strResult
    End Function

#End Region

    ''' <summary>
    ''' Bound to radSome.Click despite its name. Opens the picker dialog that matches the selected
    ''' scope radio button and keeps the returned ID in the matching field.
    ''' </summary>
    Private Sub radStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        If radStock.Checked = True Then
            Dim frm As New frmStoreChoice("STORE CHOICE")
            mShowFromDialog(frm)
            mstrStoreChoice = frm.retStoreID
        ElseIf radCategory.Checked = True Then
            Dim frm As New frmCategoriesChoice("")
            mShowFromDialog(frm)
            mstrCateChoice = frm.retCategoriesID
        ElseIf radProduct.Checked = True Then
            Dim frm As New frmProductChoice("")
            mShowFromDialog(frm)
            mstrProductChoice = frm.retProductID
        End If

    End Sub
End Class
