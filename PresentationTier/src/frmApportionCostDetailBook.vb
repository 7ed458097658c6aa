' Builds and outputs a cost detail report for a chosen date range, using a Crystal Reports
' template that is loaded on a background thread while the form opens. Load starts that thread and
' restores the last used dates from module-level values. PrintReport recalculates average prices
' for every month in the range, then waits for the thread before binding data. Closing also waits
' for the thread before it closes and disposes the report document, and it saves the dates back.
' Radio buttons pick the scope and the output target, and clicking radSome opens a chooser dialog
' that fills the matching ID field.
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports BussinessTier
Imports SMmodule

Public Class frmApportionCostDetailBook

    Private strStoreID As String = String.Empty
    Private strCategoriesID As String = String.Empty
    Private strProductID As String = String.Empty

    Private mstrTitleID As String
    ''' <summary>
    ''' The loader thread, PrintReport and the closing handler all use this document, so each use
    ''' after Load waits on mLoadThread first.
    ''' </summary>
    Private mrptApportionCostDetailBook As ReportDocument = New ReportDocument
    Private mLoadThread As Thread

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub
    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        mstrTitleID = _menuItemID
    End Sub
#Region " Windows Form Designer generated code "

    Private Sub frmApportionCostDetailBook_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Saved to the module-level values that Load copies back into the pickers on the next
            ' open.
            mFromDateReport = datFromDate.Value
            mToDateReport = datToDate.Value
            ' Waits for a template load that may still be running, so the document is not closed
            ' while the thread is using it; any error is swallowed so closing always goes ahead.
            If mLoadThread IsNot Nothing Then mLoadThread.Join()
            mrptApportionCostDetailBook.Close()
            mrptApportionCostDetailBook.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub frmApportionCostDetailBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, mstrTitleID)
        mFillTitleControl(Me, mStrLang)
        Try
            Dim myThread As Thread
            myThread = New Thread(AddressOf LoadReport)
            myThread.Start()
            ' Stored only after Start succeeds; if starting fails, this stays Nothing and every
            ' later Join is skipped.
            mLoadThread = myThread
        Catch ex As Exception
        End Try
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub


#End Region

    Private Sub LoadReport()
        ' Runs on the worker thread.
        mrptApportionCostDetailBook.Load(mStrReportFolder & "\rptApportionCostDetailBook.rpt")
    End Sub
    Private Sub btnExit_Click(ByVal ByValsender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Try
            Dim ds As DataSet
            Dim fromMonth As Integer
            Dim toMonth As Integer
            Dim toYear As Integer
            Dim strFor As String
            Dim i As Integer
            Dim frm As frmReportViewer = Nothing

            Try
                If mFrmWaiting Is Nothing Then
                    mFrmWaiting = New frmWaiting()
                    mFrmWaiting.Show()
                Else
                    mFrmWaiting.Show()
                End If
                ' Lets the waiting form paint before the long recalculation blocks the UI thread.
                Application.DoEvents()

                ' The loop runs once per calendar month in the range, ends included: from month 11
                ' to month 2 of the next year gives 12 + 2 - 11 = 3, so i runs 0 to 3. If the end
                ' month comes before the start month, the bound is negative and nothing is
                ' updated.
                fromMonth = datFromDate.Value.Month
                toMonth = datToDate.Value.Month
                toYear = datToDate.Value.Year

                'Update Average Price By Month
                For i = 0 To (toYear - datFromDate.Value.Year) * 12 + toMonth - fromMonth
                    ' The month and year both come from AddMonths on the start date, so year
                    ' rollover is handled.
                    BussinessTier.GlobalBus.UpdateAvgPriceByMonth(datFromDate.Value.AddMonths(i).Month, datFromDate.Value.AddMonths(i).Year)
                Next

                strFor = GetChoicePrint()

                frm = New frmReportViewer()
                ds = New DataSet

                ' Copy is taken because a DataTable can belong to only one DataSet.
                ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
                If radStock.Checked = True Then

                ElseIf radCategory.Checked = True Then

                ElseIf radProduct.Checked = True Then
                    strStoreID = String.Empty
                    ds.Tables.Add(ReportBus.TableRpt_ApportionCostDetailBook(datFromDate.Value, datToDate.Value, strProductID).Copy)
                End If
                ' The template must finish loading before data is bound to it.
                If mLoadThread IsNot Nothing Then mLoadThread.Join()
                mrptApportionCostDetailBook.SetDataSource(ds)

                'Show Report
                frm.CrystalReportViewer1.ReportSource = mrptApportionCostDetailBook
                mShowReportViewer(mrptApportionCostDetailBook, strFor, frm)

            Catch ex As Exception
                ' The viewer is disposed only on failure; the waiting form is hidden in Finally
                ' whether or not printing succeeds.
                If frm IsNot Nothing Then frm.Dispose()
                mShowException(ex)
            End Try
        Finally
            If Not (mFrmWaiting Is Nothing) Then
                mFrmWaiting.Hide()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Returns an empty string when no output option is checked.
    ''' </summary>
    Private Function GetChoicePrint() As String
        Dim strPrint As String = String.Empty
        If radScreen.Checked = True Then
            strPrint = "screen"
        ElseIf radPrinter.Checked = True Then
            strPrint = "printer"
        ElseIf radExcel.Checked = True Then
            strPrint = "excel"
        ElseIf radWord.Checked = True Then
            strPrint = "word"
        ElseIf radAcrobat.Checked = True Then
            strPrint = "pdf"
        End If
        Return strPrint
    End Function

    ''' <summary>
    ''' Wired to radSome.Click, not to a CheckedChanged event. The ID is read from the chooser after
    ''' its dialog closes.
    ''' </summary>
    Private Sub radStore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        If radStock.Checked Then
            Dim stForm As New frmStoreChoice(gc_TitleFrmStoreChoice)
            mShowFromDialog(stForm)
            strStoreID = stForm.retStoreID
        ElseIf radCategory.Checked Then
            Dim catFrm As New frmCategoriesChoice(gc_TitleFrmStoreChoice)
            mShowFromDialog(catFrm)
            strCategoriesID = catFrm.retCategoriesID
        ElseIf radProduct.Checked Then
            Dim frmPro As New frmProductChoice(gc_TitleFrmStoreChoice)
            mShowFromDialog(frmPro)
            strProductID = frmPro.retProductID
        End If
    End Sub

    Private Sub radCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAll.Click
        ' Only the product ID is cleared; the store and category IDs keep their last values.
        strProductID = Nothing
    End Sub

End Class
