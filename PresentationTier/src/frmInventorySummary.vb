' Builds an inventory summary Crystal report for the chosen date range, grouped by store, summary
' store, category, product or amount. Radio-button clicks open choice dialogs that save the
' selected IDs in form fields. Printing first refreshes closing inventories, then fills a DataSet
' with company info plus one business-layer query result. It then loads the matching .rpt file,
' binds the DataSet and shows the viewer. On load and on close, the date range is read from and
' written back to shared module values.
Imports DataAccessTier
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports SMcommon
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmInventorySummary
    ''' <summary>
    ''' Comma-joined store IDs passed to every report query. The store choice dialogs set it, and
    ''' several print branches rebuild it from all of the user's stores, which overwrites any
    ''' earlier dialog choice.
    ''' </summary>
    Private mStoreID As String = String.Empty

#Region "Code"
    ''' <summary>
    ''' Set only by the category choice dialog and read only by the category "some" query.
    ''' </summary>
    Private mCategoriesID As String = String.Empty
    Private mProductID As String = String.Empty
#End Region
#Region "Form implement"
#Region "Constructor"
    '---------------------------------------------------------------------------------------
    ' Method name   : New
    ' Purpose       : Initial a new instance of the class
    '--------------------------------------------------------------------------------------
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Keeps the menu item ID so that Load can apply that menu item's rights to the form.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)
        InitializeComponent()
        mMenuItemID = _menuItemID
    End Sub
#End Region
#Region "Form control support function"
    '---------------------------------------------------------------------------------------
    ' Method name   : Form Event
    ' Purpose       : All form event action will be implement and code in this
    '--------------------------------------------------------------------------------------
#Region "Form Even"
    ''' <summary>
    ''' Saves the chosen range into shared values, so the next time the form opens it starts from
    ''' the same dates.
    ''' </summary>
    Private Sub frmInventorySummary_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub
    ''' <summary>
    ''' Rights and titles are applied first, then the saved date range is restored into the pickers.
    ''' </summary>
    Private Sub frmInventorySummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''Set privileges 
        mSetRightForm(Me, mMenuItemID)
        ''Get language
        Call mFillTitleControl(Me, mStrLang)
        ' Set date Default

        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
    End Sub
#End Region
#End Region
#Region "Event"
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim mRpt As ReportDocument = Nothing
        Dim mFrmViewRpt As frmReportViewer = Nothing
        Try
            ' The waiting form is created once and reused. DoEvents lets it paint before the slow
            ' queries block the UI thread.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            System.Windows.Forms.Application.DoEvents()
            ' Runs before any report query so the data reflects closed inventories for the
            ' to-date's month. A to-date in month 3 passes 3 and that date's year.
            GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)
            ''Init variable
            Dim mReportRecord As DataTable
            Dim myDataSet As New DataSet
            mRpt = New ReportDocument
            mFrmViewRpt = New frmReportViewer
            Dim mReportHeader As String = String.Empty
            Dim mReportCaption As String = String.Empty
            ' Fill Data

            mReportCaption = GenerateParaReportCaption()
            '' Fill data for report
            Dim mReportInfor As DataTable = mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value)
            ' Copy adds a detached duplicate, because a DataTable that already belongs to another
            ' DataSet cannot be added. The company info table always goes in first, ahead of the
            ' report data.
            myDataSet.Tables.Add(mReportInfor.Copy)
            ' Print by store
            If radStock.Checked Then
                If radAll.Checked Then
                    mStoreID = String.Empty
                    ' Appends each store ID plus a separator. Stores 4 and 7 give "4,7," and the
                    ' trim below gives "4,7". With no stores the string stays empty and nothing is
                    ' trimmed.
                    For Each mStore As StoreEntity In StoreBus.ListByUserID(SMmodule.mUserID)
                        mStoreID &= mStore.ID & Comma
                    Next
                    If mStoreID.Length > 1 Then mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                    mReportRecord = ReportBus.TableRpt_InventorySummary_Store_Some(datFromDate.Value, datToDate.Value, mStoreID)
                    myDataSet.Tables.Add(mReportRecord.Copy)
                ElseIf radSome.Checked Then
                    ' Uses mStoreID as the store dialog left it. If the dialog was never opened,
                    ' this is the initial empty string or the value left by an earlier print.
                    myDataSet.Tables.Add(ReportBus.TableRpt_InventorySummary_Store_Some(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                End If
                mReportHeader = "Rpt_Inventory_Summary_Store"
            Else
                ' Print by summary store
                If radSummaryStore.Checked Then
                    ' Relies on mStoreID from the summary-store dialog, or on whatever an earlier
                    ' print branch left in it.
                    myDataSet.Tables.Add(ReportBus.TableRpt_InventorySummary_SummaryStore(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    mReportHeader = "Rpt_Inventory_Summary_Store"
                ElseIf radCategory.Checked Then
                    ' Print by cagetory
                    mStoreID = String.Empty
                    ' Category reports always use all of the user's stores, even after a store
                    ' dialog choice.
                    For Each mStore As StoreEntity In StoreBus.ListByUserID(SMmodule.mUserID)
                        mStoreID &= mStore.ID & Comma
                    Next
                    If mStoreID.Length > 1 Then mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                    If radAll.Checked Then
                        myDataSet.Tables.Add(ReportBus.TableRpt_InventorySummary_Category_All(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    ElseIf radSome.Checked Then
                        myDataSet.Tables.Add(ReportBus.TableRpt_InventorySummary_Category_Some(datFromDate.Value, datToDate.Value, mCategoriesID, mStoreID).Copy)
                    End If
                    mReportHeader = "Rpt_Inventory_Summary_Cate"
                ElseIf radProduct.Checked Then
                    ' Print by product
                    If Not radSome.Checked Then
                        mStoreID = String.Empty
                        For Each mStore As StoreEntity In StoreBus.ListByUserID(SMmodule.mUserID)
                            mStoreID &= mStore.ID & Comma
                        Next
                        If mStoreID.Length > 1 Then mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                    End If
                    If radAll.Checked Then
                        myDataSet.Tables.Add(ReportBus.TableRpt_InventorySummary_Product_All(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    ElseIf radSome.Checked Then
                        myDataSet.Tables.Add(ReportBus.TableRpt_InventorySummary_Product_Some(datFromDate.Value, datToDate.Value, mProductID, mStoreID).Copy)
                    End If

                    mReportHeader = "Rpt_Inventory_Summary_Product"
                ElseIf radProduct_amount.Checked Then
                    ' Print by amount
                    If radAll.Checked Then
                        mStoreID = String.Empty
                        For Each mStore As StoreEntity In StoreBus.ListByUserID(SMmodule.mUserID)
                            mStoreID &= mStore.ID & Comma
                        Next
                        If mStoreID.Length > 1 Then mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                        ' The amount grouping runs the same store query and uses the same report
                        ' file as the stock grouping.
                        myDataSet.Tables.Add(ReportBus.TableRpt_InventorySummary_Store_Some(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    ElseIf radSome.Checked Then
                        myDataSet.Tables.Add(ReportBus.TableRpt_InventorySummary_Store_Some(datFromDate.Value, datToDate.Value, mStoreID).Copy)
                    End If
                    mReportHeader = "Rpt_Inventory_Summary_Store"
                End If
            End If
            ' Both branches use the same file name, for example Rpt_Inventory_Summary_Cate.rpt.
            ' Hiding import price loads it from the report folder itself, and showing it loads the
            ' copy in the ShowImportPrice subfolder.
            If mIsHideImportPrice Then
                mRpt.Load(mStrReportFolder & "\" & mReportHeader & ".rpt")
            Else
                mRpt.Load(mStrReportFolder & "\ShowImportPrice\" & mReportHeader & ".rpt")
            End If
            ' The report reads its tables in the order they were added: company info first, then
            ' the chosen query result.
            mRpt.SetDataSource(myDataSet)
            mFrmViewRpt.CrystalReportViewer1.ReportSource = mRpt
            mShowReportViewer(mRpt, mReportCaption, mFrmViewRpt)
        Catch ex As Exception
            ' On failure the waiting form is hidden, and the viewer and report are released before
            ' the error is shown.
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
            If mFrmViewRpt IsNot Nothing Then mFrmViewRpt.Dispose()
            If mRpt IsNot Nothing Then mRpt.Close() : mRpt.Dispose()
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Maps the checked output radio to the keyword that mShowReportViewer receives. The result
    ''' stays empty if none of them is checked.
    ''' </summary>
    Private Function GenerateParaReportCaption() As String
        Dim OutReportCaption As String = String.Empty
        If radScreen.Checked Then
            OutReportCaption = "screen"
        ElseIf radPrinter.Checked Then
            OutReportCaption = "printer"
        ElseIf radExcel.Checked Then
            OutReportCaption = "excel"
        ElseIf radWord.Checked Then
            OutReportCaption = "word"
        ElseIf radAcrobat.Checked Then
            OutReportCaption = "acrobat"
        End If
        Return OutReportCaption
    End Function
    ''' <summary>
    ''' Handles clicks on radSome. Stock, product and amount groupings open the store dialog, and
    ''' category opens the category dialog. For summary store, this click does nothing.
    ''' </summary>
    Private Sub btnDoChooseCategoryOrStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        If radStock.Checked Then
            Dim mfrm As New frmStoreChoice(CstChoose)
            mShowFromDialog(mfrm)
            mStoreID = mfrm.retStoreID
        Else
            If radCategory.Checked Then
                Dim mfrm As New frmCategoriesChoice(CstChoose)
                mShowFromDialog(mfrm)
                mCategoriesID = mfrm.retCategoriesID
            ElseIf radProduct.Checked Or radProduct_amount.Checked Then
                Dim mfrm As New frmStoreChoice(CstChoose)
                mShowFromDialog(mfrm)
                mStoreID = mfrm.retStoreID
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles clicks on radSummaryStore and opens the store dialog every time, replacing mStoreID
    ''' with the new choice.
    ''' </summary>
    Private Sub radSome_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSummaryStore.Click
        
        Dim mfrm As New frmStoreChoice(CstChoose)
        mShowFromDialog(mfrm)
        mStoreID = mfrm.retStoreID
    End Sub
#End Region
#Region "local variable"
    ''' <summary>
    ''' Set only by the constructor that takes a menu item ID. The parameterless constructor leaves
    ''' it Nothing.
    ''' </summary>
    Private mMenuItemID As String
#End Region
#Region "Local Procedure"
#End Region
#End Region

End Class
