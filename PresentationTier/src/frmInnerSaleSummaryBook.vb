''' <summary>
''' Builds an inner-sale summary report for a date range, grouped by the chosen option, and hands it
''' to a report viewer with the chosen output type. The date range is shared through SMmodule
''' fields. Load copies those fields into the pickers, and FormClosing writes the pickers back, so
''' the next opening starts with the last range used. Printing puts a company-info table and one
''' summary table into a DataSet, loads the matching .rpt file and passes the document, output type
''' and viewer to SMmodule.mShowReportViewer. On failure it hides the waiting form, disposes the
''' document and viewer, and reports the exception through SMmodule.mShowException.
''' </summary>
Public Class frmInnerSaleSummaryBook
    Dim pReportName As String = String.Empty
    Dim pReportTitle As String = String.Empty
    Dim pReportFile As String = String.Empty
    Dim menuItemID_ As String
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The Load handler passes this ID to mSetRightForm; the parameterless constructor leaves it
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        menuItemID_ = _menuItemID
    End Sub
    Private Sub InnerSaleSummaryBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SMmodule.mFromDateReport = datFromDate.Value
        SMmodule.mToDateReport = datToDate.Value
    End Sub

    Private Sub InnerSaleSummaryBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.mSetRightForm(Me, menuItemID_)
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)

        datFromDate.Value = SMmodule.mFromDateReport
        datToDate.Value = SMmodule.mToDateReport
    End Sub

    Private Sub Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        print()
    End Sub
    Private Sub print()
        Dim repDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim repViewer As frmReportViewer = Nothing
        Try

            ' The waiting form lives in SMmodule, so it is created once and reused by later
            ' prints; DoEvents lets it paint before the blocking work below.
            If SMmodule.mFrmWaiting Is Nothing Then
                SMmodule.mFrmWaiting = New frmWaiting()
                SMmodule.mFrmWaiting.Show()
            Else
                SMmodule.mFrmWaiting.Show()
            End If
            Application.DoEvents()

            ' Only the month and year of the end date are passed, e.g. an end date in March of
            ' year Y gives (3, Y).
            BussinessTier.GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)

            Dim _nameRpt As String = String.Empty
            Dim printType As String = rptGetPrintType()

            repDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            repViewer = New frmReportViewer
            Dim theDataSet As New DataSet
            ' Copy gives a table this DataSet can own, because a DataTable that already belongs to
            ' another DataSet cannot be added.
            theDataSet.Tables.Add(SMmodule.mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            ' If no grouping option is checked, no data table is added and _nameRpt stays empty.
            If radCustomer_product.Checked = True Then
                theDataSet.Tables.Add(BussinessTier.ReportBus.TableRpt_InnerSaleSummaryBook_Customer_Product(datFromDate.Value, datToDate.Value).Copy)
                _nameRpt = "rptInnerSaleSummaryBook_Customer_Product.rpt"
            ElseIf radCustomer.Checked = True Then
                theDataSet.Tables.Add(BussinessTier.ReportBus.TableRpt_InnerSaleSummaryBook_Customer(datFromDate.Value, datToDate.Value).Copy)
                _nameRpt = "rptInnerSaleSummaryBook_Customer.rpt"

            ElseIf radProduct.Checked = True Then
                theDataSet.Tables.Add(BussinessTier.ReportBus.TableRpt_InnerSaleSummaryBook_Product(datFromDate.Value, datToDate.Value).Copy)
                _nameRpt = "rptInnerSaleSummaryBook_Product.rpt"
            ElseIf radEmployee.Checked = True Then
                theDataSet.Tables.Add(BussinessTier.ReportBus.TableRpt_InnerSaleSummaryBook_Employee(datFromDate.Value, datToDate.Value).Copy)
                _nameRpt = "rptInnerSaleSummaryBook_Employee.rpt"

            End If
            ' The path is the report folder, then the Revenues subfolder, then the file name
            ' chosen above.
            repDocument.Load(SMmodule.mStrReportFolder & "\Revenues\" & _nameRpt)
            repDocument.SetDataSource(theDataSet)
            repViewer.CrystalReportViewer1.ReportSource = repDocument
            SMmodule.mShowReportViewer(repDocument, printType, repViewer)

        Catch ex As Exception
            ' Cleanup happens only here; on success the document and viewer stay with
            ' mShowReportViewer.
            If SMmodule.mFrmWaiting IsNot Nothing Then
                SMmodule.mFrmWaiting.Hide()
            End If
            If repDocument IsNot Nothing Then
                repDocument.Close()
                repDocument.Dispose()
            End If
            If repViewer IsNot Nothing Then
                repViewer.Dispose()
            End If
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the checked output option into the string passed to mShowReportViewer, keeping the
    ''' mixed casing exactly, and returns an empty string when none is checked.
    ''' </summary>
    Private Function rptGetPrintType() As String
        Dim _result As String = String.Empty
        If radScreen.Checked = True Then
            _result = "SCREEN"
        ElseIf radPrinter.Checked = True Then
            _result = "PRINTER"
        ElseIf radExcel.Checked = True Then
            _result = "Excel"
        ElseIf radWord.Checked = True Then
            _result = "Word"
        ElseIf radAcrobat.Checked = True Then
            _result = "PDF"
        End If
        Return _result
    End Function
End Class
