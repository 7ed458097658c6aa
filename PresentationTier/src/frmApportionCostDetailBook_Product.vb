' Builds a cost detail report for a date range, filtered by store or by product. On load the form
' starts a background thread that loads the Crystal report file and restores the date range saved
' when the form last closed. Clicking "some" opens a dialog that sets the filter for the current
' view. Printing refreshes each month's average prices, builds the DataSet, waits for the loader
' thread, then shows the report in the chosen output format.
Imports System.Threading
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports BussinessTier
Imports DataAccessTier
Imports EntityTier
Imports SMcommon
Imports SMmodule

Public Class frmApportionCostDetailBook_Product

#Region "Field"
    ''' <summary>
    ''' Filter IDs set by the selection dialogs. They persist between prints until mShowReport
    ''' clears them for the current view.
    ''' </summary>
    Private mStoreID As String = String.Empty
    Private mCategoriesID As String = String.Empty
    Private mProductID As String = String.Empty
    Private _menuItemID As String
    ''' <summary>
    ''' Shared by the loader thread, which fills it, and by mShowReport, which must join that thread
    ''' before binding data to it.
    ''' </summary>
    Dim rpt As New ReportDocument
    Private mLoadThread As Thread
#End Region

#Region "New + Close"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()
        InitializeComponent()
        Me._menuItemID = _menuItemID
    End Sub

    Private Sub frmOtherRevenueDetailBook_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Writing the range back to the shared values lets the next opening of this form start
            ' from the same dates, as the Load handler reads them.
            mFromDateReport = datFromDate.Value
            mToDateReport = datToDate.Value
            rpt.Close()
            rpt.Dispose()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Form Load"

    Private Sub frmInventoryReviewForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, _menuItemID)
        mFillTitleControl(Me, mStrLang)
        Try
            ' Loading runs in the background so the form opens without waiting for the report
            ' file.
            mLoadThread = New Thread(AddressOf mLoadReportFile)
            mLoadThread.Start()
        Catch ex As Exception

        End Try
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub

    Private Sub mLoadReportFile()
        Try
            rpt.Load(mStrReportFolder & "\rptApportionCostDetailBook_Product.rpt")
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Button"


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        mShowReport()
    End Sub

#End Region

#Region "Function And Handle Rettmlls"

    Private Sub mShowReport()
        Dim frm As frmReportViewer = Nothing
        Try

            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Pumps messages so the waiting form can paint before the long updates below block the
            ' UI thread.
            Application.DoEvents()
            'Update avg price by month
            Dim curFromMonth As New Date(datFromDate.Value.Year, datFromDate.Value.Month, 1)
            Dim curToMonth As New Date(datToDate.Value.Year, datToDate.Value.Month, 1)
            ' Every month from the From date to the To date is refreshed with its own year.
            Do While curFromMonth <= curToMonth
                GlobalBus.UpdateAvgPriceByMonth(curFromMonth.Month, curFromMonth.Year)
                curFromMonth = curFromMonth.AddMonths(1)
            Loop
            Dim report As String = mGetDetailChoice()
            frm = New frmReportViewer
            Dim ds As New DataSet

            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            If radStock.Checked = True Then
                ' The stock view never filters by product, so a product chosen earlier in the
                ' product view is cleared, and Detail also clears the store filter.
                mProductID = String.Empty
                If radAll.Checked = True Then
                    mStoreID = String.Empty
                End If
                ds.Tables.Add(ReportBus.TableRpt_ApportionCostDetailBook_Product(datFromDate.Value, datToDate.Value, mStoreID, mProductID).Copy)
            ElseIf radCategory.Checked = False Then
                ' The product view always drops the store filter. With All checked, it also drops
                ' any product picked earlier.
                If radProduct.Checked = True Then
                    mStoreID = String.Empty
                    If radAll.Checked = True Then
                        mProductID = String.Empty
                    End If
                    ds.Tables.Add(ReportBus.TableRpt_ApportionCostDetailBook_Product(datFromDate.Value, datToDate.Value, mStoreID, mProductID).Copy)
                End If
            End If
            ' Without this join, SetDataSource could touch rpt while the loader thread is still
            ' loading it.
            If mLoadThread IsNot Nothing Then
                mLoadThread.Join()
            End If
            rpt.SetDataSource(ds)
            frm.CrystalReportViewer1.ReportSource = rpt
            mShowReportViewer(rpt, report, frm)
        Catch ex As Exception
            ' Only the viewer is disposed here. The waiting form is hidden in Finally on both
            ' paths.
            If frm IsNot Nothing Then frm.Dispose()
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Maps the checked output radio to the mode string passed to mShowReportViewer. If no output
    ''' radio is checked, it returns an empty string.
    ''' </summary>
    Private Function mGetDetailChoice() As String
        Dim temp As String = String.Empty
        If radScreen.Checked = True Then
            temp = "screen"
        ElseIf radPrinter.Checked = True Then
            temp = "printer"
        ElseIf radExcel.Checked = True Then
            temp = "excel"
        ElseIf radWord.Checked = True Then
            temp = "word"
        ElseIf radAcrobat.Checked = True Then
            temp = "pdf"
        End If

        Return temp
    End Function

    ''' <summary>
    ''' Bound to radSome.Click, so the dialog reopens on each click. The checked view radio decides
    ''' which dialog appears and which filter field takes its result.
    ''' </summary>
    Private Sub chkRadioStore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        If radStock.Checked = True Then
            Dim frm As New frmStoreChoice(frmStoreChoice.mStrDialogFlag)
            mShowFromDialog(frm)
            mStoreID = frm.retStoreID
        ElseIf radCategory.Checked = True Then
            Dim frm As New frmCategoriesChoice(frmCategoriesChoice.mStrDialogFlag)
            mShowFromDialog(frm)
            mCategoriesID = frm.retCategoriesID
        ElseIf radProduct.Checked = True Then
            Dim frm As New frmProductChoice(frmProductChoice.mStrDialogFlag)
            mShowFromDialog(frm)
            mProductID = frm.retProductID
        End If
        btnPrint.Focus()
    End Sub

#End Region



End Class
