' Shows an old-debt report for one chosen vendor or for all vendors over a date range. Print first
' refreshes closing payable data for the end month. It then puts company info and debt rows into
' one DataSet, loads the report file for the current language and hands it to the shared viewer
' with the chosen output. The vendor is held in a field that the vendor dialog sets and the All
' option clears, and printing reads it.
Imports SMmodule
Imports BussinessTier

Public Class frmOldDebt_Vendor
    Private mVendorID As String
    ''' <summary>
    ''' Starts empty, so the parameterless constructor still passes a value to the rights setup on
    ''' load.
    ''' </summary>
    Private mMenuItemID As String = String.Empty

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
    Private Sub frmOldDebt_Vendor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rights for this menu item are applied before control captions are filled for the current
        ' language.
        mSetRightForm(Me, mMenuItemID)
        'Khai bao thuoc tinh cho cac controls tren form        
        mFillTitleControl(Me, mStrLang)


    End Sub

    'Xử lý nút In
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintPayableIncurredDateDetail()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub PrintPayableIncurredDateDetail()
        Dim ReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frmViewReportTmp As PresentationTier.frmReportViewer = Nothing
        Try
            ' The shared waiting form is created once and reused on later prints.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the slow refresh and data load block the UI
            ' thread.
            Application.DoEvents()
            'Update du lieu dong
            GlobalBus.UpdateClosePayable(datToDate.Value.Month, datToDate.Value.Year)

            Dim TitleRpt As String
            TitleRpt = GetReportTitlePrintChoice()

            ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frmViewReportTmp = New PresentationTier.frmReportViewer
            Dim ds As New DataSet
            Dim NameReport As String = String.Empty

            ' Each table is copied because a DataTable that already belongs to another DataSet
            ' cannot be added.
            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            ds.Tables.Add(ReportBus.TableRpt_OldDebt(datToDate.Value, mVendorID, 2).Copy)
            'Load bao cao vao form.
            NameReport = "rptOldDebt_Vendor.rpt"
            ' The path is folder, language prefix and file name joined with no separator.
            ReportDocument.Load(mStrReportFolder & mStrLang & NameReport)
            ReportDocument.SetDataSource(ds)
            frmViewReportTmp.CrystalReportViewer1.ReportSource = ReportDocument


            mShowReportViewer(ReportDocument, TitleRpt, frmViewReportTmp)

        Catch ex As Exception
            ' Cleanup happens only on failure; on success the viewer and report stay with
            ' mShowReportViewer.
            If frmViewReportTmp IsNot Nothing Then frmViewReportTmp.Dispose()
            If ReportDocument IsNot Nothing Then ReportDocument.Close() : ReportDocument.Dispose()
            mShowException(ex)
        Finally
            ' Runs whether the print succeeds or fails.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The first checked option wins; if none is checked, the result is an empty string.
    ''' </summary>
    Private Function GetReportTitlePrintChoice() As String
        Dim TitleRpt As String = String.Empty
        If radScreen.Checked = True Then
            TitleRpt = "screen"
        ElseIf radPrinter.Checked = True Then
            TitleRpt = "printer"
        ElseIf radExcel.Checked = True Then
            TitleRpt = "excel"
        ElseIf radWord.Checked = True Then
            TitleRpt = "word"
        ElseIf radAcrobat.Checked = True Then
            TitleRpt = "pdf"
        End If
        Return TitleRpt
    End Function

    Private Sub radSome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim frmChoice As New frmVendorChoice(moeSimpleReport)
        mShowFromDialog(frmChoice)
        ' Each click on Some overwrites the stored vendor with whatever the dialog exposes after
        ' it closes.
        mVendorID = frmChoice.retVendorID
    End Sub

    Private Sub radAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radAll.CheckedChanged
        ' Only checking All clears the vendor; unchecking it leaves the value unchanged.
        If radAll.Checked Then mVendorID = Nothing
    End Sub

End Class
