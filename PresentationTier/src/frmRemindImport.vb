Imports CrystalDecisions.CrystalReports.Engine

Imports SMmodule.SMmodule

Imports BussinessTier

Public Class frmRemindImport
    Private _CurrentMenuItemID As String
    Private _DefaultPath As String

    Sub New()
        MyBase.New()

        _DefaultPath = String.Empty

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The menu item ID is kept in _DefaultPath, which Load passes to mSetRightForm. The
    ''' parameterless constructor leaves it empty.
    ''' </summary>
    Sub New(ByVal _menuItemID As String)

        MyBase.New()

        _DefaultPath = String.Empty

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'save menuItemID for the rights check on load
        Me._DefaultPath = _menuItemID

    End Sub


#Region "Form Load"


    Private Sub frmRemindImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set Form Right based on Menu Item ID (not on Main Menu Text) 
        mSetRightForm(Me, Me._DefaultPath)

        ' Fill Form Text based on Language Setting
        mFillTitleControl(Me, mStrLang)
    End Sub

#End Region


#Region "Button and Keypress Events"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Call method to print report
        _ProcessPreview()
    End Sub

#End Region


#Region "Ham in"

    Private Sub _ProcessPreview()
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim ReportViewerScreen As frmReportViewer = Nothing
        Try
            ' Loading...
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the report work blocks the UI thread.
            Application.DoEvents()

            ' Printout destination
            Dim strDestination As String
            strDestination = _ReturnOption()

            report = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            ReportViewerScreen = New frmReportViewer

            ' Init DataSet - Parameter
            Dim ds As New DataSet
            Dim strReportName As String
            strReportName = String.Empty

            ' Init information for company 
            ds.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)

            ' Get data source to dataset
            ds.Tables.Add(ReportBus.TableRpt_RemindImport(datFromDate.Value.Date, datToDate.Value.Date).Copy)

            ' Get report template
            strReportName = "RemindImport.rpt"
            report.Load(mStrReportFolder & "\" & strReportName)
            ' The data source must be set after Load, because it binds to the loaded template.
            report.SetDataSource(ds)

            ReportViewerScreen.CrystalReportViewer1.ReportSource = report
            mShowReportViewer(report, strDestination, ReportViewerScreen)

        Catch ex As Exception
            If ReportViewerScreen IsNot Nothing Then ReportViewerScreen.Dispose()
            If report IsNot Nothing Then report.Close() : report.Dispose()
            mShowException(ex)
        Finally

            ' Runs even when the report fails, so the waiting form never stays on screen. It is
            ' hidden rather than disposed so the next print can reuse it.
            If (mFrmWaiting IsNot Nothing) Then
                mFrmWaiting.Hide()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Maps the checked option to the destination name given to mShowReportViewer. Returns an empty
    ''' string if none is checked; Preview is checked by default.
    ''' </summary>
    Private Function _ReturnOption() As String
        Dim strDestination As String
        strDestination = String.Empty
        If radScreen.Checked = True Then
            strDestination = "Screen"
        ElseIf radPrinter.Checked = True Then
            strDestination = "Printer"
        ElseIf radExcel.Checked = True Then
            strDestination = "Excel"
        ElseIf radWord.Checked = True Then
            strDestination = "Word"
        ElseIf radAcrobat.Checked = True Then
            strDestination = "Acrobat"
        End If

        Return strDestination
    End Function

#End Region

End Class
