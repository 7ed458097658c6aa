' Builds a sales summary report for a chosen date range, grouping and output target. The
' constructor stores a menu item ID, and Load uses it to apply rights and captions, then restores
' the date range shared through SMmodule. FormClosing writes that range back, so the next report
' form opens with the same dates. Printing shows the shared waiting form and calls
' GlobalBus.UpdateCloseInventories. It then fills a DataSet with a company info table plus the
' table for the checked grouping, loads the matching .rpt file and hands it to the viewer.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports System.Data.SqlClient
Imports SMmodule
Public Class frmSaleSummaryBook

    Dim mReportName As String = String.Empty
    Dim mReportPrintName As String = String.Empty
    Dim mReportTitle As String = String.Empty
    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used. It is passed unchanged to
    ''' mSetRightForm on Load.
    ''' </summary>
    Dim mMenuItemID As String
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub New(ByVal _menuItemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mMenuItemID = _menuItemID
    End Sub
    ''' <summary>
    ''' Saving the pickers into SMmodule lets the range outlive this form instance.
    ''' </summary>
    Private Sub frmSaleSummaryBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SMmodule.mFromDateReport = datFromDate.Value
        SMmodule.mToDateReport = datToDate.Value
    End Sub
    Private Sub frmSaleSummaryBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Rights and captions are applied before the shared dates are copied into the pickers.
        SMmodule.mSetRightForm(Me, mMenuItemID)
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)
        datFromDate.Value = SMmodule.mFromDateReport
        datToDate.Value = SMmodule.mToDateReport
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        btnPrint_Click()
    End Sub
    ''' <summary>
    ''' Holds the actual work so it can run without sender or event arguments.
    ''' </summary>
    Private Sub btnPrint_Click()
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frm As frmReportViewer = Nothing
        Try
            ' The waiting form is created once, kept in SMmodule and reused on later prints.
            If SMmodule.mFrmWaiting Is Nothing Then
                SMmodule.mFrmWaiting = New frmWaiting
                SMmodule.mFrmWaiting.Show()
            Else
                SMmodule.mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the following data calls block the UI thread.
            Windows.Forms.Application.DoEvents()
            ' Only the month and year of the end date are passed; the start date plays no part
            ' here.
            GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)
            Dim strReportName As String = String.Empty

            Dim strReportTitle As String = mGetReportTitleForm()
            rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frm = New frmReportViewer

            Dim dsData As New DataSet
            ' Copy gives the DataSet its own table, since a DataTable already held by another
            ' DataSet cannot be added to this one.
            dsData.Tables.Add(SMmodule.mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)

            'get store in UserStore
            Dim strStoreID As String = String.Empty

            ' Joins the user's store IDs with commas, e.g. stores S1 and S2 give "S1,S2," before
            ' the trailing comma is cut. With no stores the string stays empty.
            For Each storeItem As StoreEntity In BussinessTier.StoreBus.ListByUserID(mUserID)
                strStoreID += storeItem.ID + ","
            Next
            If strStoreID.Length > 1 Then
                strStoreID = strStoreID.Substring(0, strStoreID.Length - 1)
            End If

            ' Only the first checked grouping is used. If none is checked, no data table is added
            ' and strReportName stays empty.
            If radCustomer_product.Checked Then
                dsData.Tables.Add(ReportBus.TableRpt_SaleSummaryBook2(datFromDate.Value, datToDate.Value, strStoreID).Copy)
                strReportName = "SaleSummaryBook.rpt"
            ElseIf radCustomer.Checked Then
                dsData.Tables.Add(ReportBus.TableRpt_SaleSummaryBook_Customer(datFromDate.Value, datToDate.Value, strStoreID).Copy)
                strReportName = "SaleSummaryBook_Customer.rpt"
            ElseIf radProduct.Checked Then
                dsData.Tables.Add(ReportBus.TableRpt_SaleSummaryBook_Product(datFromDate.Value, datToDate.Value, strStoreID).Copy)
                strReportName = "SaleSummaryBook_Product.rpt"
            ElseIf radEmployee.Checked Then
                dsData.Tables.Add(ReportBus.TableRpt_SaleSummaryBook_Employee(datFromDate.Value, datToDate.Value, strStoreID).Copy)
                strReportName = "SaleSummaryBook_Employee.rpt"
            ElseIf radStore.Checked Then
                dsData.Tables.Add(ReportBus.TableRpt_SaleSummaryBook_Store(datFromDate.Value, datToDate.Value, strStoreID).Copy)
                strReportName = "SaleSummaryBook_Store.rpt"
            ElseIf radCategory.Checked Then
                dsData.Tables.Add(ReportBus.TableRpt_SaleSummaryBook_Categories(datFromDate.Value, datToDate.Value, strStoreID).Copy)
                strReportName = "SaleSummaryBook_Categories.rpt"
            End If
            ' The same file name is loaded from the ReportsHP subfolder when import prices are
            ' hidden.
            If mIsHideImportPrice = True Then
                rpt.Load(mStrReportFolder + "\ReportsHP\" + strReportName)
            Else
                rpt.Load(mStrReportFolder + "\" + strReportName)
            End If

            rpt.SetDataSource(dsData)
            frm.CrystalReportViewer1.ReportSource = rpt
            ' The title passed here is the output-target keyword from mGetReportTitleForm.
            mShowReportViewer(rpt, strReportTitle, frm)
        Catch ex As Exception
            ' Cleanup on failure hides the waiting form and disposes whichever of the report and
            ' viewer were created before the error is shown.
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
            If rpt IsNot Nothing Then
                rpt.Close()
                rpt.Dispose()
            End If
            If frm IsNot Nothing Then
                frm.Dispose()
            End If
            mShowException(ex)
        End Try


    End Sub
    
    ''' <summary>
    ''' Returns the keyword for the checked output option, with casing as written per option, or an
    ''' empty string if none is checked.
    ''' </summary>
    Private Function mGetReportTitleForm() As String
        Dim strResult As String = String.Empty
        If radScreen.Checked = True Then
            strResult = "screen"
        ElseIf radPrinter.Checked = True Then
            strResult = "printer"
        ElseIf radExcel.Checked = True Then
            strResult = "Excel"
        ElseIf radWord.Checked = True Then
            strResult = "word"
        ElseIf radAcrobat.Checked = True Then
            strResult = "Acrobat"
        End If
        Return strResult
    End Function

End Class
