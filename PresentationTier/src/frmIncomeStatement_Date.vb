' Lets the user pick a store and a date range, then renders the income statement by date as a
' Crystal Report to screen, printer or an export format. Loading applies the user's rights and
' captions, fills the store list with a leading all-stores entry and presets the dates with
' mFirstDateMonth and mLastDateMonth for the working date's month. Printing refreshes closing
' inventories for the end date's month and collects the store filter. It then builds a dataset of
' company info plus income-statement rows and hands the loaded report to the shared viewer helper.
' Closing copies both dates into shared module fields.
Imports CrystalDecisions.CrystalReports.Engine
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports SMmodule.SMmodule
Public Class frmIncomeStatement_Date
    Dim mReportTitle As String
    Dim mFunctionId As String = String.Empty
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The menu item ID is kept for the rights check on load; the parameterless constructor leaves
    ''' it empty.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mFunctionId = _menuItemID
    End Sub

    Private Sub frmIncomeStatement_Date_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The dates are saved to the shared fields on every close, whether or not a report was
        ' printed.
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value

    End Sub
    Private Sub frmIncomeStatement_Date_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, mFunctionId)
        mFillTitleControl(Me, mStrLang)

        DisplayDataStore()
        datFromDate.Value = mFirstDateMonth(mDateWorking.Month, mDateWorking.Year)
        datToDate.Value = mLastDateMonth(mDateWorking.Month, mDateWorking.Year)

    End Sub
#Region "Những thủ tục liên quan đến chức năng kiểm tra thông tin"
#End Region
#Region "Những thủ tục thiết lập mới bảng ghi và hiệu chỉnh hoặc xóa bảng ghi"
#End Region

#Region "Những thủ tục điền bảng ngoài liên kết với bảng đang thiết lập thông tin"

#End Region

#Region "Những thủ tục thể hiện thông tin thực thể"


#End Region

#Region "Những thủ tục 'Options Report'"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim rptDocument As ReportDocument = Nothing
        Dim frmViewer As frmReportViewer = Nothing
        Try
            ' The waiting form is shared and reused across prints, so it is only created when none
            ' exists yet.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the long, blocking report work starts.
            Application.DoEvents()

            ' Closing inventories are brought up to date for the end date's month and year before
            ' the report rows are read.
            GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)
            Dim strPrintType As String = GetPrintType()

            rptDocument = New ReportDocument
            frmViewer = New frmReportViewer
            Dim dtsReports As New DataSet()

            Dim strReportFileName As String = String.Empty
            Dim strStoreID As String = String.Empty
            ' Appending String.Empty turns a Nothing SelectedValue into an empty string, so both
            ' the all-stores entry and an unbound combo select every store of the user. For
            ' example, stores S1 and S2 give "S1,S2,", which is trimmed to "S1,S2"; with no stores
            ' the string stays empty.
            If cboStore.SelectedValue & String.Empty = String.Empty Then
                For Each tmpObj As StoreEntity In StoreBus.ListByUserID(mUserID)
                    strStoreID &= tmpObj.ID & ","
                Next
                If strStoreID.Length > 1 Then strStoreID = strStoreID.Substring(0, strStoreID.Length - 1)
            Else
                strStoreID = cboStore.SelectedValue & String.Empty
            End If

            ' Each table is copied, so the new dataset can hold it even if the original already
            ' belongs to another DataSet.
            dtsReports.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            dtsReports.Tables.Add(ReportBus.TableRpt_IncomeStatement_Date(datToDate.Value, datToDate.Value, strStoreID).Copy)

            strReportFileName = "rptGARDENOR_IncomeStatement_Date_Entry.rpt"

            rptDocument.Load(mStrReportFolder & "\" & strReportFileName)
            rptDocument.SetDataSource(dtsReports)
            frmViewer.CrystalReportViewer1.ReportSource = rptDocument
            mShowReportViewer(rptDocument, strPrintType, frmViewer)
        Catch ex As Exception
            ' The viewer and document are released here only when something failed.
            If frmViewer IsNot Nothing Then frmViewer.Dispose()
            If rptDocument IsNot Nothing Then rptDocument.Close() : rptDocument.Dispose()
            mShowException(ex)
        Finally
            ' Runs on success and on failure, so the waiting form is hidden either way.
            If Not mFrmWaiting Is Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty string when no output option is checked.
    ''' </summary>
    Private Function GetPrintType() As String
        Dim strPrintType As String = String.Empty
        If radScreen.Checked = True Then
            strPrintType = mStrScreen
        ElseIf radPrinter.Checked = True Then
            strPrintType = mStrPrinter
        ElseIf radExcel.Checked = True Then
            strPrintType = mStrExcel
        ElseIf radWord.Checked = True Then
            strPrintType = mStrWord
        ElseIf radAcrobat.Checked = True Then
            strPrintType = mStrAcrobat
        End If
        Return strPrintType
    End Function
#End Region
#Region "Những thủ tục lấy danh sách cửa hàng"
    Private Sub DisplayDataStore()
        ' lay danh sach cac cua hang tu new
        Dim LtsObject As ArrayList = StoreBus.ListByUserID(mUserID)
        ' A user with no stores leaves the combo unbound and without the all-stores entry.
        If LtsObject.Count = 0 Then Exit Sub
        Dim blankEntity As New EntityTier.StoreEntity()
        blankEntity.ID = String.Empty
        blankEntity.Name = "Tất cả"
        ' The blank-ID entry at index 0 is what PrintReport reads as all stores.
        LtsObject.Insert(0, blankEntity)
        ' Bind du lieu vao cbostore
        cboStore.DataSource = LtsObject
        cboStore.DisplayMember = "Name"
        cboStore.ValueMember = "ID"
        cboStore.SelectedIndex = 0

    End Sub
#End Region

End Class
