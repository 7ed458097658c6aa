' Builds an income voucher detail report over a date range, grouped either by customer or by
' income item, and sends it to the chosen output. The date pickers are loaded from the shared
' mFromDateReport and mToDateReport values when the form opens and written back when it closes, so
' the range carries over between openings. Clicking radSome opens a chooser that sets the customer
' or income filter. Printing then fills a DataSet with company info plus the matching detail
' table, binds it to a Crystal report file, and passes it to mShowReportViewer with the output
' target from getPath.
Imports DataAccessTier
Imports BussinessTier
Imports SMmodule
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmIncomeVoucherDetail
    ''' <summary>
    ''' Set only by the customer chooser, and blanked at print time when All is checked.
    ''' </summary>
    Private mCustomerID As String
    Private mStrScreenID As String
    Private mIncomeID As String

    Public Sub New()
        mStrScreenID = String.Empty
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Keeps the menu item ID so that Load can apply this screen's rights through mSetRightForm.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)
        mStrScreenID = String.Empty
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mStrScreenID = _menuItemID
    End Sub
    ''' <summary>
    ''' Saves the chosen dates into the shared fields, so the next opening of this form starts with
    ''' the same range.
    ''' </summary>
    Private Sub frmIncomeVoucherDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmIncomeVoucherDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, mStrScreenID)
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        prvPreview()
    End Sub

    Private Sub radSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        ' The chooser that opens depends on the grouping checked when radSome is clicked.
        ' Switching the grouping afterwards leaves the earlier ID in place.
        If radByCustomer.Checked Then
            Dim _selectCustomer As New frmCustomerChoice("1004")
            mShowFromDialog(_selectCustomer)
            mCustomerID = _selectCustomer.retCustomerID
        Else
            Dim _selectIncome As New frmIncomeChoice("1004")
            mShowFromDialog(_selectIncome)
            mIncomeID = _selectIncome.retIncomeID
        End If
    End Sub

    Private Sub prvPreview()
        Dim _rptViewer As frmReportViewer = Nothing
        Dim _mrpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            Dim _ds As DataSet
            Dim _pathFile As String
            _pathFile = getPath()
            Dim _fileName As String
            _mrpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            _rptViewer = New frmReportViewer
            _ds = New DataSet
            _fileName = String.Empty

            ' Blanking both IDs gives the report queries an empty filter when All is checked,
            ' which overrides any earlier choice.
            If radAll.Checked Then
                mIncomeID = String.Empty
                mCustomerID = String.Empty
            End If

            ' Copy lets the returned table join this DataSet even if it already belongs to another
            ' one.
            _ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            If radByCustomer.Checked Then
                _ds.Tables.Add(ReportBus.TableRpt_IncomeVoucherDetail_Customer(datFromDate.Value, datToDate.Value, mCustomerID).Copy)
                _fileName = "rrIncome_Detail_ByCustomer.rpt"
            Else
                _ds.Tables.Add(ReportBus.TableRpt_IncomeVoucherDetail_Income(datFromDate.Value, datToDate.Value, mIncomeID).Copy)
                _fileName = "rrIncome_Detail_ByIncome.rpt"
            End If

            ' The file must match the grouping. For example, grouping by customer loads
            ' rrIncome_Detail_ByCustomer.rpt from the report folder.
            _mrpt.Load(mStrReportFolder & "\" & _fileName)

            _mrpt.SetDataSource(_ds)

            _rptViewer.CrystalReportViewer1.ReportSource = _mrpt

            mShowReportViewer(_mrpt, _pathFile, _rptViewer)

        Catch ex As Exception
            ' The viewer and report are released here only on failure. On success they are handed
            ' to mShowReportViewer.
            If _rptViewer IsNot Nothing Then
                _rptViewer.Dispose()
            End If
            If _mrpt IsNot Nothing Then
                _mrpt.Close()
                _mrpt.Dispose()
            End If
            mShowException(ex)
        Finally
            ' The waiting form is hidden rather than closed, so the Is Nothing check above lets
            ' the next preview reuse it.
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Function getPath() As String
        Dim _path As String
        _path = String.Empty
        ' Returns an empty string when no output option is checked.
        If radScreen.Checked Then
            _path = "screen"
        ElseIf radPrinter.Checked Then
            _path = "printer"
        ElseIf radExcel.Checked Then
            _path = "excel"
        ElseIf radWord.Checked Then
            _path = "word"
        ElseIf radAcrobat.Checked Then
            _path = "pdf"
        End If
        Return _path
    End Function

End Class
