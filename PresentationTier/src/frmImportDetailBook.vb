' Windows form that builds an import detail report for a chosen date range, grouped by vendor and
' product, vendor, product, store or category. Clicking the "some" option opens a choice dialog
' for the current grouping and keeps the returned IDs in form fields. print_report reads those
' fields and the radio selections, builds a DataSet, loads the matching .rpt file from the
' Inventory report folder and sends it to the shared viewer with an output target. The date range
' is read from shared variables on load and written back on closing, so it carries over between
' openings.
Imports DataAccessTier
Imports EntityTier
Imports SMmodule
Imports BussinessTier
Public Class frmImportDetailBook

    ''' <summary>
    ''' Filter IDs filled by radSome_Click. They keep their values for the form's lifetime, and only
    ''' print_report clears some of them, so a choice made under one grouping is still set after
    ''' switching to another.
    ''' </summary>
    Dim mVendorID As String = String.Empty
    Dim mVendorName As String = String.Empty
    Dim mProductID As String = String.Empty
    Dim mStoreID As String = String.Empty
    Dim mCategoriesID As String = String.Empty
    ''' <summary>
    ''' Set only by the second constructor; with the parameterless one it stays Nothing when passed
    ''' to mSetRightForm on load.
    ''' </summary>
    Dim mMenuItemID As String

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _menuItemID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Save MenuItemID
        mMenuItemID = _menuItemID
    End Sub

    ''' <summary>
    ''' Copies the pickers back into the shared date variables, so the next form that loads starts
    ''' from this range.
    ''' </summary>
    Private Sub frmImportDetailBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = Me.datFromDate.Value
        mToDateReport = Me.datToDate.Value
    End Sub

    ''' <summary>
    ''' Applies rights and localized titles first, then restores the saved date range into the
    ''' pickers.
    ''' </summary>
    Private Sub frmImportDetailBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Check right form
        mSetRightForm(Me, mMenuItemID)
        mFillTitleControl(Me, mStrLang)
        Me.datFromDate.Value = mFromDateReport
        Me.datToDate.Value = mToDateReport
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        print_report()
    End Sub

    ''' <summary>
    ''' Company info goes in first, then exactly one report table chosen by the grouping radio, and
    ''' that branch also picks the .rpt file name. If no grouping radio is checked, mRptDesc stays
    ''' empty and only the folder path is passed to Load.
    ''' </summary>
    Private Sub print_report()
        Dim myReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim myReport As frmReportViewer = Nothing
        Try
            ' The waiting form is shared and reused. DoEvents lets it paint before the slow query
            ' and report load block the UI thread.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            Dim mRptDesc As String = String.Empty
            Dim mOutputPrint As String = Get_OutputPrint() 'print to
            myReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            myReport = New frmReportViewer
            Dim myDataSet As New DataSet

            myDataSet.Tables.Add(mInitTable_CompanyInfo(Me.datFromDate.Value, Me.datToDate.Value).Copy)
            If radVendor_product.Checked = True Then 'vendor & product
                ' Only this branch clears mStoreID. The vendor, product and category branches pass
                ' whatever store was last chosen.
                mStoreID = String.Empty
                If radAll.Checked = True Then
                    myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Vendor_Product(Me.datFromDate.Value, Me.datToDate.Value, String.Empty, String.Empty, mStoreID).Copy)
                    mRptDesc = "ReportImportDetail.rpt"
                Else
                    myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Vendor_Product(Me.datFromDate.Value, Me.datToDate.Value, mVendorID, mProductID, mStoreID).Copy)
                    mRptDesc = "ReportImportDetail.rpt"
                End If
            ElseIf radByVendor.Checked = True Then 'vendor
                If radAll.Checked = True Then
                    myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Vendor(Me.datFromDate.Value, Me.datToDate.Value, String.Empty, mStoreID).Copy)
                    mRptDesc = "ReportImportDetail_Vendor.rpt"
                Else
                    myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Vendor(Me.datFromDate.Value, Me.datToDate.Value, mVendorID, mStoreID).Copy)
                    mRptDesc = "ReportImportDetail_Vendor.rpt"
                End If
            ElseIf radProduct.Checked = True Then 'product
                If radAll.Checked = True Then
                    myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Product(Me.datFromDate.Value, Me.datToDate.Value, String.Empty, mStoreID).Copy)
                    mRptDesc = "ReportImportDetail_Product.rpt"
                Else
                    myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Product(Me.datFromDate.Value, Me.datToDate.Value, mProductID, mStoreID).Copy)
                    mRptDesc = "ReportImportDetail_Product.rpt"
                End If
    
            ElseIf radStore.Checked = True Then 'store
                If radAll.Checked = True Then
                    ' Both store calls are identical, so radAll does not clear a previously chosen
                    ' store here.
                    myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Store(Me.datFromDate.Value, Me.datToDate.Value, mStoreID).Copy)
                    mRptDesc = "ReportImportDetail_Store.rpt"
                Else
                    myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Store(Me.datFromDate.Value, Me.datToDate.Value, mStoreID).Copy)
                    mRptDesc = "ReportImportDetail_Store.rpt"
                End If
            ElseIf radCategory.Checked = True Then
                ' With All checked the category filter is cleared first, so the single call below
                ' covers both cases.
                If radAll.Checked = True Then
                    mCategoriesID = String.Empty
                End If
                myDataSet.Tables.Add(ReportBus.TableRpt_ImportDetailBook_Categories(Me.datFromDate.Value, Me.datToDate.Value, mCategoriesID, mStoreID).Copy)
                mRptDesc = "ReportImportDetailBook_Categories.rpt"
            End If
            
            'Call Report
            myReportDocument.Load(mStrReportFolder & "\Inventory\" & mRptDesc)
            ' The DataSet carries the company info table and the report table, which the loaded
            ' report reads.
            myReportDocument.SetDataSource(myDataSet)
            myReport.CrystalReportViewer1.ReportSource = myReportDocument
            mShowReportViewer(myReportDocument, mOutputPrint, myReport)
        Catch ex As Exception
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
            If myReport IsNot Nothing Then myReport.Dispose()
            ' On a single-line If, both statements after the colon run only when the document
            ' exists, so Close always precedes Dispose.
            If myReportDocument IsNot Nothing Then myReportDocument.Close() : myReportDocument.Dispose()
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the radios in a fixed order, and the first checked one wins. If none is checked it
    ''' returns an empty string.
    ''' </summary>
    Private Function Get_OutputPrint() As String
        Dim strOutputPrint As String = String.Empty
        If Me.radScreen.Checked = True Then
            strOutputPrint = "Screen"
        ElseIf radPrinter.Checked Then
            strOutputPrint = "Printer"
        ElseIf radExcel.Checked Then
            strOutputPrint = "Excel"
        ElseIf radWord.Checked Then
            strOutputPrint = "Word"
        ElseIf radAcrobat.Checked Then
            strOutputPrint = "Acrobat"
        End If
        Return strOutputPrint
    End Function

    ''' <summary>
    ''' Opens the dialog that matches the current grouping and overwrites only that grouping's ID
    ''' fields with the dialog's return values. The vendor and product dialog gets the date parts of
    ''' the range, without time.
    ''' </summary>
    Private Sub radSome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSome.Click
        If radVendor_product.Checked = True Then
            Dim frmVP As New frmVendor_ProductChoice("txtChoiceMode", Me.datFromDate.Value.Date, Me.datToDate.Value.Date)
            mShowFromDialog(frmVP)
            mVendorID = frmVP.retVendorID
            mProductID = frmVP.retProductID
        ElseIf Me.radByVendor.Checked Then
            Dim frmV As New frmVendorChoice("txtChoiceMode")
            mShowFromDialog(frmV)
            mVendorID = frmV.retVendorID
        ElseIf radProduct.Checked = True Then
            Dim frmP As New frmProductChoice("")
            mShowFromDialog(frmP)
            mProductID = frmP.retProductID
        ElseIf radStore.Checked = True Then
            Dim frmSt As New frmStoreChoice("txtChoiceMode")
            mShowFromDialog(frmSt)
            mStoreID = frmSt.retStoreID
        ElseIf radCategory.Checked = True Then
            Dim frmCs As New frmCategoriesChoice("")
            mShowFromDialog(frmCs)
            mCategoriesID = frmCs.retCategoriesID
        End If
        ' Moves focus to Print so the user can run the report straight after choosing.
        Me.btnPrint.Focus()
    End Sub


End Class
