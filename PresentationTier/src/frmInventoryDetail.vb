' Builds inventory detail reports. The user picks a date range, a grouping (store, category,
' product or product code), an All or Some scope and an output target, then Print runs
' mTake_Report. It refreshes inventory closing for the end month, fills a DataSet with company
' info plus one detail table, loads the matching .rpt file and passes it to
' SMmodule.mShowReportViewer. Clicking Some opens a chooser that stores the picked IDs in form
' fields, so it must come before Print. The date range is read from SMmodule on load and written
' back on close, so it carries over between report forms.
Imports CrystalDecisions.CrystalReports.Engine
Imports VELRIVIA.UserCtr
Public Class frmInventoryDetail
    ''' <summary>
    ''' Holds the store chooser's result for Stock+Some. Every other report branch overwrites it
    ''' with the user's full store list, and the Stock+Some branch then reuses whatever value is
    ''' left.
    ''' </summary>
    Private mStoreID As String = String.Empty
    Private mCategoryID As String = String.Empty
    Private mProductID As String = String.Empty
    ''' <summary>
    ''' Passed to mSetRightForm on load. It stays Nothing when the parameterless constructor is
    ''' used.
    ''' </summary>
    Private mMenuItemID As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()
        InitializeComponent()
        mMenuItemID = _menuItemID
    End Sub


    Private Sub frmInventoryDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Writes the chosen range back to the shared fields, so the next report form opens with
        ' the same dates.
        SMmodule.mFromDateReport = datFromDate.Value
        SMmodule.mToDateReport = datToDate.Value
    End Sub
    Private Sub frmInventoryDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SMmodule.mSetRightForm(Me, mMenuItemID)
        Call SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)

        'Set Date
        datFromDate.Value = SMmodule.mFromDateReport
        datToDate.Value = SMmodule.mToDateReport

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        mTake_Report()
    End Sub

    Private Sub mTake_Report()
        Dim mReport As ReportDocument = Nothing
        Dim frmReportViewer As frmReportViewer = Nothing
        Try
            If SMmodule.mFrmWaiting Is Nothing Then
                SMmodule.mFrmWaiting = New frmWaiting()
                SMmodule.mFrmWaiting.Show()
            Else
                SMmodule.mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the blocking closing update and queries. The
            ' closing update uses only the To date's month and year.
            Application.DoEvents()
            'Update Close
            BussinessTier.GlobalBus.UpdateCloseInventories(datToDate.Value.Month, datToDate.Value.Year)

            Dim mReportName As String = String.Empty
            ' Output target text from the radio buttons, passed to mShowReportViewer. It is empty
            ' when no target is checked.
            Dim mDetailLine As String = mTime_Of_Report()
            mReport = New ReportDocument
            frmReportViewer = New frmReportViewer
            Dim ds As New DataSet
            ' The company info table goes in first. Copy gives this DataSet its own table, since a
            ' DataTable can belong to only one DataSet.
            ds.Tables.Add(SMmodule.mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)


            ' If neither All nor Some is checked, no detail table is added, but the report name is
            ' still set and the report still loads.
            If radStock.Checked Then
                If radAll.Checked Then
                    mStoreID = String.Empty
                    ' Joins the IDs of the user's stores with commas, e.g. S1 and S2 give "S1,S2,"
                    ' and the trim below makes "S1,S2".
                    For Each objStore As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID)
                        mStoreID = mStoreID + objStore.ID + ","
                    Next
                    ' An empty store list leaves an empty string, so there is no trailing comma to
                    ' trim.
                    If mStoreID.Length > 1 Then
                        mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                    End If
                    ' Stock All and Stock Some both use the Store_Some query. They differ only in
                    ' the store list passed in.
                    ds.Tables.Add(BussinessTier.ReportBus.TableRpt_InventoryDetail_Store_Some( _
                                   datFromDate.Value, datToDate.Value, mStoreID).Copy)


                ElseIf radSome.Checked Then
                    ds.Tables.Add(BussinessTier.ReportBus.TableRpt_InventoryDetail_Store_Some( _
                                   datFromDate.Value, datToDate.Value, mStoreID).Copy)
                End If
                ' The report name is only the base part. The folder and prefix are added at load
                ' time below.
                mReportName = "InventoryDetail_Store.rpt"

            ElseIf radCategory.Checked Then
                mStoreID = String.Empty
                For Each objStore As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID)
                    mStoreID = mStoreID + objStore.ID + ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If
                If radAll.Checked Then
                    ds.Tables.Add(BussinessTier.ReportBus.TableRpt_InventoryDetail_Category_All( _
                                    datFromDate.Value, datToDate.Value, mStoreID).Copy)

                ElseIf radSome.Checked Then
                    ' Filters by the category IDs from the chooser, within the user's stores.
                    ds.Tables.Add(BussinessTier.ReportBus.TableRpt_InventoryDetail_Category_Some( _
                                  datFromDate.Value, datToDate.Value, mCategoryID, mStoreID).Copy)
                End If
                mReportName = "InventoryDetail_Category.rpt"

            ElseIf radProduct.Checked Then
                mStoreID = String.Empty
                For Each objStore As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID)
                    mStoreID = mStoreID + objStore.ID + ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If
                If radAll.Checked Then
                    ds.Tables.Add(BussinessTier.ReportBus.TableRpt_InventoryDetail_Product_All( _
                                       datFromDate.Value, datToDate.Value, mStoreID).Copy)

                ElseIf radSome.Checked Then
                    ' mProductID is shared with the product code branch, because both use the same
                    ' chooser.
                    ds.Tables.Add(BussinessTier.ReportBus.TableRpt_InventoryDetail_Product_Some( _
                                 datFromDate.Value, datToDate.Value, mProductID, mStoreID).Copy)
                End If
                mReportName = "InventoryDetail_Product.rpt"
            ElseIf radProduct_Code.Checked Then
                mStoreID = String.Empty
                For Each objStore As EntityTier.StoreEntity In BussinessTier.StoreBus.ListByUserID(SMmodule.mUserID)
                    mStoreID = mStoreID + objStore.ID + ","
                Next
                If mStoreID.Length > 1 Then
                    mStoreID = mStoreID.Substring(0, mStoreID.Length - 1)
                End If
                If radAll.Checked Then
                    ds.Tables.Add(BussinessTier.ReportBus.TableRpt_InventoryDetail_Product_Code_All( _
                                     datFromDate.Value, datToDate.Value, mStoreID).Copy)

                ElseIf radSome.Checked Then
                    ds.Tables.Add(BussinessTier.ReportBus.TableRpt_InventoryDetail_Product_Code_Some( _
                                   datFromDate.Value, datToDate.Value, mProductID, mStoreID).Copy)
                End If
                mReportName = "InventoryDetail_Product_Code.rpt"
            End If

            If SMmodule.mIsHideImportPrice Then
                ' The file loaded is the report folder plus "\Inv_" plus the name, for example
                ' Inv_InventoryDetail_Product.rpt; with import prices shown, the same name from the
                ' ShowImportPrice subfolder, as frmInventorySummary does.
                mReport.Load(SMmodule.mStrReportFolder & "\Inv_" & mReportName)
            Else
                mReport.Load(SMmodule.mStrReportFolder & "\ShowImportPrice\Inv_" & mReportName)
            End If

            ' The DataSet must be complete before it is bound, because the report reads its tables
            ' at this point.
            mReport.SetDataSource(ds)
            frmReportViewer.CrystalReportViewer1.ReportSource = mReport
            SMmodule.mShowReportViewer(mReport, mDetailLine, frmReportViewer)
        Catch ex As Exception
            ' Only the failure path releases the viewer and the report. On success they stay alive
            ' for mShowReportViewer.
            If frmReportViewer IsNot Nothing Then frmReportViewer.Dispose()
            If mReport IsNot Nothing Then mReport.Close() : mReport.Dispose()
            SMmodule.mShowException(ex)

        Finally
            ' The shared waiting form is hidden, not disposed, so the next run reuses it through
            ' the Else branch above.
            If Not SMmodule.mFrmWaiting Is Nothing Then
                SMmodule.mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Maps the checked output radio button to its SMmodule text. It returns an empty string when
    ''' none is checked.
    ''' </summary>
    Private Function mTime_Of_Report() As String
        Dim mDetailLine As String = String.Empty

        If radScreen.Checked Then
            mDetailLine = mStr_Screen
        ElseIf radPrinter.Checked Then
            mDetailLine = mStr_Printer
        ElseIf radExcel.Checked Then
            mDetailLine = mStr_Excel
        ElseIf radWord.Checked Then
            mDetailLine = mStr_Word
        ElseIf radAcrobat.Checked Then
            mDetailLine = mStr_Acrobat

        End If
        Return mDetailLine

    End Function
    ''' <summary>
    ''' Opens the chooser that matches the current grouping and keeps its returned IDs for
    ''' mTake_Report. Switching the grouping later does not clear IDs from an earlier choice.
    ''' </summary>
    Private Sub radSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click
        If radStock.Checked Then
            Dim objStoreChoice As New frmStoreChoice(SMmodule.mStr_FormLoadSome)
            SMmodule.mShowFromDialog(objStoreChoice)
            mStoreID = objStoreChoice.retStoreID
        ElseIf radCategory.Checked Then
            Dim ObjCategoriesChoice As New frmCategoriesChoice(SMmodule.mStr_FormLoadSome)
            SMmodule.mShowFromDialog(ObjCategoriesChoice)
            mCategoryID = ObjCategoriesChoice.retCategoriesID
        ElseIf radProduct.Checked Or radProduct_Code.Checked Then
            Dim objProductChoice As New frmProductChoice(SMmodule.mStr_FormLoadSome)
            SMmodule.mShowFromDialog(objProductChoice)
            mProductID = objProductChoice.retProductID

        End If
        ' Moves focus to Print, so the next step after choosing is printing.
        btnPrint.Focus()
    End Sub
End Class
