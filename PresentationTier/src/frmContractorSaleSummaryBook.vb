' Lets the user pick a date range, all contractors or one chosen contractor, and an output mode,
' then prints the contractor sale summary report. The dates are copied from module-level values on
' load and written back on close, so the range persists between openings. Printing shows a waiting
' form, updates closed payables for the end date's month, and builds a dataset of company info
' plus report rows. It then loads the Crystal report file, binds the dataset and passes the report
' to the viewer with the chosen mode.
Imports SMmodule.SMmodule

Imports CrystalDecisions.CrystalReports.Engine
Public Class frmContractorSaleSummaryBook

    ''' <summary>
    ''' Set only by the contractor choice dialog and emptied when All is checked at print time. It
    ''' is passed unchanged to the report query.
    ''' </summary>
    Private mContractorID As String
    Private mMenuItemID As String = String.Empty

#Region "Form Activiate"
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

#Region "Common function for whole system"

#Region "Forms intialization"
    ' =========================================================================
    ' FORMS EVENTS
    ' =========================================================================
    Private Sub frmSalesView_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' These module-level dates are read back in the load handler, so the range survives
        ' reopening the form.
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub
    Private Sub frmInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mSetRightForm(Me, mMenuItemID)
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub

#End Region


#Region "forms control's process"
    ' =========================================================================
    ' BUTTONS EVENTS
    ' =========================================================================
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call mPrint()
    End Sub
    Private Sub radSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        Dim _frmCon As New frmContractorChoice
        mShowFromDialog(_frmCon)
        ' Picking Some again replaces any previously chosen id.
        mContractorID = _frmCon.retContractorID
    End Sub
#End Region

#Region "printing process"
    Private Sub mPrint()
        Dim _rpt As ReportDocument = Nothing
        Dim _frmView As frmReportViewer = Nothing
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the blocking work that follows.
            Application.DoEvents()
            ' Runs before the report rows are read, using only the month and year of the end date,
            ' so any day in that month gives the same call.
            BussinessTier.GlobalBus.UpdateClosePayable(datToDate.Value.Month, datToDate.Value.Year)
            Dim _formulaBalance As String = mGetPrintFormulaBalance()
            _rpt = New ReportDocument
            _frmView = New frmReportViewer
            Dim _ds As New DataSet
            Dim _rptFilePath As String = String.Empty
            Dim _orderByFieldName As String = String.Empty
            If radAll.Checked = True Then
                _orderByFieldName = "CodeNum"
                mContractorID = String.Empty
            Else
                _orderByFieldName = "CodeNum"
            End If
            ' The start date is cut to midnight with .Date, while the end date keeps its time
            ' part.
            _ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value.Date, datToDate.Value).Copy)
            _ds.Tables.Add(BussinessTier.ReportBus.TableRpt_ContractorSaleSummaryBook(datFromDate.Value.Date, datToDate.Value, mContractorID).Copy)
            _rptFilePath = "rptContractorSaleSummaryBook.rpt"
            _rpt.Load(mStrReportFolder & "\" & _rptFilePath)
            _rpt.SetDataSource(_ds)
            _frmView.CrystalReportViewer1.ReportSource = _rpt
            mShowReportViewer(_rpt, _formulaBalance, _frmView)
        Catch ex As Exception
            ' These are disposed only on failure; on success they stay alive for the viewer.
            If _frmView IsNot Nothing Then _frmView.Dispose()
            If _rpt IsNot Nothing Then _rpt.Close() : _rpt.Dispose()
            mShowException(ex)
        Finally
            ' Runs on success and failure alike; the waiting form is hidden, not disposed, so it
            ' is reused on the next print.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Both Screen and Form give "screen". If no option is checked, the result is an empty string.
    ''' </summary>
    Private Function mGetPrintFormulaBalance() As String
        Dim _retStr As String = String.Empty
        If radScreen.Checked = True Then
            _retStr = "screen"
        ElseIf radPrinter.Checked = True Then
            _retStr = "printer"
        ElseIf radExcel.Checked = True Then
            _retStr = "excel"
        ElseIf radWord.Checked = True Then
            _retStr = "word"
        ElseIf radAcrobat.Checked = True Then
            _retStr = "pdf"
        ElseIf radForm.Checked = True Then
            _retStr = "screen"
        End If
        Return _retStr
    End Function
#End Region

#End Region
End Class
