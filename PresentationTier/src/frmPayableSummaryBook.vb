' Lets the user pick a date range, a store and an output target, then produces a payable summary
' report. On load it applies access rights and captions, restores the shared report dates from
' SMmodule and fills the store combo with an "All" entry first. On close it writes the chosen
' dates back to SMmodule. Printing refreshes the closing payable data, fills a DataSet with
' company info at index 0 and report rows at index 1, then either opens a view form or loads a
' Crystal Reports file into a viewer.
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports EntityTier
Imports BussinessTier

Public Class frmPayableSummaryBook
#Region "Member Variable."
    ''' <summary>
    ''' Stays empty unless the menu-item constructor is used, and is passed to mSetRightForm on
    ''' load.
    ''' </summary>
    Private mstrMenuItemID As String = String.Empty
    ''' <summary>
    ''' Cleared before each print and handed to the view form.
    ''' </summary>
    Private mstrReportName As String
#End Region

#Region "Employ Modules."

    'Constructor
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
        mstrMenuItemID = _menuItemID
    End Sub


#End Region

#Region "Form Constants."
#End Region

#Region "Form's Event Handlers."

    Private Sub frmPayableSummaryBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load reads these values back, so the next report form opens with the same range.
        SMmodule.mFromDateReport = datFromDate.Value
        SMmodule.mToDateReport = datToDate.Value
    End Sub

    Private Sub frmPayableSummaryBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.mSetRightForm(Me, mstrMenuItemID)

        'Set Language
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)

        'Close Date
        datFromDate.Value = SMmodule.mFromDateReport
        datToDate.Value = SMmodule.mToDateReport

        loadCbo()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        btnPrintClick()
    End Sub

#End Region

#Region "Form's Public Functions."
#End Region

#Region "Form's Private Functions."
    Private Sub btnPrintClick()
        Dim _reportDoc As ReportDocument = Nothing
        Dim _frm As frmReportViewer = Nothing
        Try
            If SMmodule.mFrmWaiting Is Nothing Then
                SMmodule.mFrmWaiting = New frmWaiting()
                SMmodule.mFrmWaiting.Show()
            Else
                SMmodule.mFrmWaiting.Show()
            End If
            System.Windows.Forms.Application.DoEvents()


            Dim _ds As DataSet
            Dim _fileName As String
            Dim _title As String
            Dim strStoreID As String


            ' Runs before the report data is read, using the month and year of the To date, not
            ' the From date.
            GlobalBus.UpdateClosePayable(datToDate.Value.Month, datToDate.Value.Year)
            ''' Validate
            Dim _printType As String = mGetPrintType()
            ''' End Validate

            _reportDoc = New ReportDocument()
            _frm = New frmReportViewer()
            _ds = New DataSet
            _fileName = String.Empty
            _title = String.Empty
            strStoreID = String.Empty
            _title = " "

            mstrReportName = String.Empty

            ' Adding company info first puts the report table at index 1, which the form path
            ' reads as _ds.Tables(1). Copy gives a table that belongs to no other DataSet.
            _ds.Tables.Add(SMmodule.mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy())


            ' Appending String.Empty turns a Nothing SelectedValue into "", so "All" and an
            ' unbound combo both take the all-stores branch.
            If Me.cboStore.SelectedValue & String.Empty = String.Empty Then
                ' Builds a comma list, for example stores A and B give "A,B,", which is trimmed to
                ' "A,B". A user with no stores leaves the string empty.
                For Each _objStore As StoreEntity In StoreBus.ListByUserID(SMmodule.mUserID)
                    strStoreID &= _objStore.ID & ","
                Next

                ' A single one-character ID gives "A,", with length 2, and is trimmed to "A". An
                ' empty string is skipped.
                If strStoreID.Length > 1 Then
                    strStoreID = strStoreID.Substring(0, strStoreID.Length - 1)
                End If
            Else
                strStoreID = Me.cboStore.SelectedValue & String.Empty
            End If

            _ds.Tables.Add(ReportBus.TableRpt_PayableSummaryBook(datFromDate.Value.Date, datToDate.Value.Date, SMmodule.mUserID, strStoreID).Copy())

            _fileName = "rptPayableSummaryBook.rpt"

            ' The form path skips Crystal, so the report document and viewer created above are
            ' disposed unused.
            If _printType.ToLower = "form" Then
                Dim _frmPayableSummaryBook_A As New frmPayableSummaryBook_View(_ds.Tables(1), datFromDate.Value.Date, datToDate.Value.Date, String.Empty, String.Empty, mstrReportName, strStoreID)
                _frmPayableSummaryBook_A.strStoreID = strStoreID
                SMmodule.mShowMDI(_frmPayableSummaryBook_A, Me.ParentForm)
                _reportDoc.Dispose()
                _frm.Dispose()
            Else
                ' The path is the folder, the name from the report ID and the file name joined
                ' with no separator added.
                _reportDoc.Load(String.Concat(SMmodule.mStrReportFolder, SMmodule.mGetRPTNameByRPTid(SMmodule.RPTidEnum.rptPayableSummaryBook), _fileName))
                _reportDoc.SetDataSource(_ds)

                _frm.CrystalReportViewer1.ReportSource = _reportDoc
                SMmodule.mShowReportViewer(_reportDoc, _printType, _frm)
            End If
        Catch ex As Exception
            ' Releases the viewer and report, then shows the exception instead of rethrowing it.
            If _frm IsNot Nothing Then _frm.Dispose()
            If _reportDoc IsNot Nothing Then _reportDoc.Close() : _reportDoc.Dispose()
            SMmodule.mShowException(ex)
        Finally
            ' Hidden, not disposed, so the next print reuses the shared waiting form.
            If SMmodule.mFrmWaiting IsNot Nothing Then SMmodule.mFrmWaiting.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the radios in a fixed order. If none is checked it returns an empty string, which
    ''' takes the Crystal path.
    ''' </summary>
    Private Function mGetPrintType() As String
        Dim _result As String = String.Empty

        If radScreen.Checked = True Then
            _result = SMmodule.PrintType.Screen
        ElseIf radPrinter.Checked = True Then
            _result = SMmodule.PrintType.Printer
        ElseIf radExcel.Checked = True Then
            _result = SMmodule.PrintType.Excel
        ElseIf radWord.Checked = True Then
            _result = SMmodule.PrintType.Word
        ElseIf radAcrobat.Checked Then
            _result = SMmodule.PrintType.PDF
        ElseIf radForm.Checked Then
            _result = "form"
        End If

        Return _result
    End Function
    Private Sub loadCbo()
        Dim ArrStore As ArrayList
        ArrStore = StoreBus.ListByUserID(SMmodule.mUserID)
        ' With no stores the combo stays unbound and printing uses the empty all-stores list.
        If ArrStore.Count = 0 Then Exit Sub
        Dim _object As New StoreEntity
        _object.ID = String.Empty
        ' Its empty ID is what btnPrintClick treats as all stores.
        _object.Name = "All"
        ArrStore.Insert(0, _object)

        Me.cboStore.DataSource = ArrStore
        Me.cboStore.DisplayMember = "Name"
        Me.cboStore.ValueMember = "ID"
        Me.cboStore.SelectedIndex = 0
    End Sub
#End Region

End Class
