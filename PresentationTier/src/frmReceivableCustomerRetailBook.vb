' Lets the user pick a store, a date range, a scope (all or remaining) and an output target, then
' builds and shows a Crystal Reports receivable book for retail customers. On load the form
' applies rights for its menu item, fills captions, fills the store combo from the current user's
' stores and sets both dates to today. Printing turns the store choice into an ID list and fills a
' DataSet with a company-info table and a table from ReportBus. It then loads the matching .rpt
' file and hands it to mShowReportViewer with the chosen output type. A shared waiting form stays
' visible while this runs.
Imports SMmodule
Imports BussinessTier

Public Class frmReceivableCustomerRetailBook

#Region "Members"
    Dim _title As String
    ''' <summary>
    ''' Passed to mSetRightForm on load; stays empty when the parameterless constructor is used.
    ''' </summary>
    Private _menuItemID As String = String.Empty
#End Region
#Region "Constructors"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public Sub New(ByVal _menuItemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me._menuItemID = _menuItemID
    End Sub
#End Region
#Region "Methods"

#End Region

#Region "Public Methods"

#End Region

#Region "Event Hadler"
    Private Sub frmbkReceiveCustomerRetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub frmbkReceiveCustomerRetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, Me._menuItemID)
        mFillTitleControl(Me, mStrLang)
        Me.LoadStore()
        ' The combo has no items when the user has no stores, because LoadStore then leaves it
        ' unbound.
        If Me.cboStore.Items.Count > 0 Then
            If Not mStoreID = String.Empty Then
                Me.cboStore.SelectedValue = mStoreID
            End If
        End If
        Me.datFromDate.Value = Now.Date
        Me.datToDate.Value = Now.Date
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.PrintViewReport()
    End Sub
#End Region

#Region "Processing Methods"
    Private Sub PrintViewReport()
        Dim _report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim _views As frmReportViewer = Nothing
        Try
            If (mFrmWaiting Is Nothing) Then
                mFrmWaiting = New PresentationTier.frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the report work blocks the UI thread.
            Application.DoEvents()

            Dim _outputType As String = GetOutputPrint()
            _report = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            _views = New frmReportViewer
            Dim _dsRpt_ReceivableCutomerRetailBook_Detail As New DataSet
            Dim _viewsName As String = String.Empty
            Dim _storeIDList As String = String.Empty

            ' An empty value means the inserted "all" row (ID String.Empty) is selected, so every
            ' store of the user is included; appending String.Empty turns a Nothing value into an
            ' empty string.
            If Me.cboStore.SelectedValue & String.Empty = String.Empty Then
                Dim _listStore As ArrayList = StoreBus.ListByUserID(mUserID)
                For Each _objStore As EntityTier.StoreEntity In _listStore
                    ' Joins IDs with "','". For stores A and B the loop gives A','B',' and the
                    ' trim below drops the trailing separator.
                    _storeIDList = _storeIDList & _objStore.ID & "','"
                Next
                ' Skips the trim when the user has no stores, where Substring with a length of -3
                ' would throw.
                If _storeIDList.Length >= 3 Then
                    _storeIDList = _storeIDList.Substring(0, _storeIDList.Length - 3)
                End If
            Else
                _storeIDList = Me.cboStore.SelectedValue & String.Empty
            End If

            ' The company-info table is added first, then the report table; the whole DataSet
            ' becomes the report's data source below.
            _dsRpt_ReceivableCutomerRetailBook_Detail.Tables.Add(mInitTable_CompanyInfo(Me.datFromDate.Value, Me.datToDate.Value).Copy)
            ' radAll picks the "All" scope and the detail layout; otherwise the "Remain" scope is
            ' used with its own layout.
            If Me.radAll.Checked = True Then
                _dsRpt_ReceivableCutomerRetailBook_Detail.Tables.Add(ReportBus.TableRpt_ReceivableCustomerRetailBook(Me.datFromDate.Value, Me.datToDate.Value, "All", _storeIDList).Copy)
                _viewsName = "rpt_ReceivableCutomerRetailBook_Detail.rpt"
            Else
                _dsRpt_ReceivableCutomerRetailBook_Detail.Tables.Add(ReportBus.TableRpt_ReceivableCustomerRetailBook(Me.datFromDate.Value, Me.datToDate.Value, "Remain", _storeIDList).Copy)
                _viewsName = "rpt_ReceivableCutomerRetailBook_Remain_Detail.rpt"
            End If

            _report.Load(mStrReportFolder & "\BKCNTK\" & _viewsName)
            _report.SetDataSource(_dsRpt_ReceivableCutomerRetailBook_Detail)

            _views.CrystalReportViewer1.ReportSource = _report
            mShowReportViewer(_report, _outputType, _views)
        Catch ex As Exception
            ' The viewer and report are released only on failure; on success they are handed to
            ' mShowReportViewer.
            If _views IsNot Nothing Then _views.Dispose()
            If _report IsNot Nothing Then _report.Close() : _report.Dispose()
            mShowException(ex)
        Finally
            ' Runs on success and failure alike; the waiting form is hidden and kept for reuse,
            ' not disposed.
            If Not (mFrmWaiting Is Nothing) Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Maps the checked radio button to the output type passed to mShowReportViewer, or returns an
    ''' empty string when none is checked.
    ''' </summary>
    Private Function GetOutputPrint() As String
        Dim _result As String = String.Empty
        If Me.radScreen.Checked Then
            _result = "screen"
        ElseIf Me.radPrinter.Checked Then
            _result = "printer"
        ElseIf Me.radExcel.Checked Then
            _result = "Excel"
        ElseIf Me.radWord.Checked Then
            _result = "Word"
        ElseIf Me.radAcrobat.Checked Then
            _result = "Acrobat"
        End If
        GetOutputPrint = _result
    End Function
    Private Sub LoadStore()
        Dim _listStore As ArrayList = StoreBus.ListByUserID(mUserID)

        ' With no stores, no "all" row is added and the combo stays unbound.
        If _listStore.Count = 0 Then
            Exit Sub
        End If

        ' Inserted at index 0 and selected, so all stores is the default; its empty ID is what
        ' PrintViewReport tests for.
        Dim _objAll As New EntityTier.StoreEntity ' add a empty row for display all
        _objAll.ID = String.Empty
        _objAll.Name = "Tất cả"
        _listStore.Insert(0, _objAll)

        Me.cboStore.DataSource = _listStore
        Me.cboStore.DisplayMember = "Name"
        Me.cboStore.ValueMember = "ID"
        Me.cboStore.SelectedIndex = 0
    End Sub
#End Region
End Class
