' Shows import reminder rows in a read-only grid and can reload or print them as a Crystal report.
' The grid is bound to tbR, which either comes from the DataTable constructor or is refilled by
' reloadData from TableRpt_RemindImport_View, using the server date set in Load as both ends of
' the range. Printing builds a DataSet of company info plus a fresh run of the same query and
' passes the loaded report to the viewer. Print and reload both show the shared waiting form and
' hide it again in Finally.
Imports CrystalDecisions.CrystalReports.Engine
Imports SMmodule.SMmodule
Imports BussinessTier.ReportBus
Public Class frmRemindImport_View
    Public retID As String = String.Empty
#Region "Declare"
    ''' <summary>
    ''' Grid data source; Nothing unless the DataTable constructor was used or a reload has run.
    ''' </summary>
    Dim tbR As DataTable
    Private tbF As New DataTable
    Private tbDetails As New DataTable
    ''' <summary>
    ''' Default selection colour, saved in Load so CurrentCellChanged can restore it after tinting
    ''' the copy column.
    ''' </summary>
    Private mColor As Color
    Dim mstrTitle As String = strLang(760100000)
    Dim mstrTitleImport As String = strLang(760100005)
    Dim mstrTitleAdd As String = strLang(760100010)
    Dim mstrTitleUpdate As String = strLang(760100015)
    Dim mstrTitleImportExcel As String = strLang(760100020)
    Dim mstrTitleReload As String = strLang(760100025)
    Dim mstrTitleView As String = String.Empty
    Dim isUseBarcode As Boolean = False
    Dim isAppReadonly As Boolean = False

    Dim flagProductCode As String = String.Empty
    Private fordFilter As String = String.Empty
    Dim dateFrom As Date
    Dim dateto As Date
    Dim _type As String = String.Empty
    Dim _stockCode As String = String.Empty

    Dim _parameter As String = String.Empty

    Dim menuItemID As String = String.Empty

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Unlike the other constructors, mCloseOnEscape is not called here, and tbR stays Nothing, so
    ''' the grid starts unbound.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()
        InitializeComponent()
        menuItemID = _menuItemID

    End Sub

    Public Sub New(ByVal _tb As DataTable)
        MyBase.New()
        InitializeComponent()
        mCloseOnEscape(Me)
        tbR = _tb
    End Sub

#End Region

#Region "Event"
    Private Sub frmRemindImport_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        ' Must be read before CurrentCellChanged can change the selection colour.
        Me.mColor = dgResult.DefaultCellStyle.SelectionBackColor
        dgResult.ReadOnly = True
        initGridColumnsType()
        ' Only the date part is kept, and print and reload pass it as both from and to, so they
        ' query a single day.
        dateto = BussinessTier.GlobalBus.getServerDatetime.Date
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub
    Private Sub dgResult_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgResult.CurrentCellChanged
        ' CurrentCell is Nothing when the grid has no rows or the current cell was cleared.
        If dgResult.CurrentCell Is Nothing Then Return
        Dim colName As String = dgResult.Columns(dgResult.CurrentCell.ColumnIndex).Name
        ' The name match ignores case; the copy column selects in light gray and every other
        ' column gets the saved colour back.
        If colName.ToLower = "colCoppy".ToLower Then
            dgResult.DefaultCellStyle.SelectionBackColor = Color.LightGray
        Else
            dgResult.DefaultCellStyle.SelectionBackColor = Me.mColor
        End If
    End Sub

    Private Sub initGridColumnsType()
        If tbR Is Nothing Then Return
        ' With auto-generation off, only the designer's columns are shown, filled through their
        ' DataPropertyName.
        dgResult.AutoGenerateColumns = False
        dgResult.DataSource = tbR
    End Sub


    Private Sub dgResult_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgResult.Paint
        Try
            ' Each call joins one pair of adjacent columns (3-4, 5-6, 7-8) under one caption, with
            ' the same colours RGB 236,231,191 and 13,133,172. This runs on every repaint.
            mMergeHeader(dgResult, sender, e, 3, 4, CStr(mGetStringByLang("750280103", "750280103")), System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(191, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer)), True)
            mMergeHeader(dgResult, sender, e, 5, 6, CStr(mGetStringByLang("750288103", "750289103")), System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(191, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer)), True)
            mMergeHeader(dgResult, sender, e, 7, 8, CStr(mGetStringByLang("750289111", "750289117")), System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(191, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(172, Byte), Integer)), True)

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Wired to btnPrint.Click and passes straight on to the parameterless print routine.
    ''' </summary>
    Private Sub mnuShortKey_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        btnPrint_Click()
    End Sub
    Private Sub btnPrint_Click()
        Dim rpt As ReportDocument = Nothing
        Dim frmReport As frmReportViewer = Nothing
        Try
            ' The waiting form is shared; it is created on first use and reused after that.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' DoEvents lets the waiting form paint before the blocking report work starts.
            Application.DoEvents()
            Dim tbReport As DataSet
            Dim sreportName As String = "rptRemindImportView.rpt"
            Dim sreportPath As String
            rpt = New ReportDocument
            frmReport = New frmReportViewer
            tbReport = New DataSet
            sreportPath = String.Empty
            ' Copies are added because a DataTable can belong to only one DataSet. Company info
            ' comes first, then the report rows, and the query runs again instead of reusing tbR.
            tbReport.Tables.Add(mInitTable_CompanyInfo(dateto, dateto).Copy)
            tbReport.Tables.Add(TableRpt_RemindImport_View(dateto, dateto).Copy)
            sreportPath = "rptRemindImportView.rpt"

            rpt.Load(mStrReportFolder & "\" & sreportPath)
            rpt.SetDataSource(tbReport)
            frmReport.CrystalReportViewer1.ReportSource = rpt
            mShowReportViewer(rpt, "screen", frmReport)
        Catch ex As Exception
            ' On failure the viewer and report are disposed here; on success they are handed to
            ' mShowReportViewer.
            If frmReport IsNot Nothing Then frmReport.Dispose()
            If rpt IsNot Nothing Then rpt.Close() : rpt.Dispose()
            mShowException(ex)
        Finally
            ' Hidden, not disposed, so the next print or reload can reuse it.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Sub reloadData()
        ' Replaces tbR with a new result, and the grid is rebound to it.
        tbR = TableRpt_RemindImport_View(dateto, dateto)
        dgResult.AutoGenerateColumns = False
        dgResult.DataSource = tbR
        dgResult.Refresh()
    End Sub

    Private Sub btnReload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            reloadData()
        Catch ex As Exception
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

#End Region
End Class
