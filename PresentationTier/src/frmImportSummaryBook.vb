' Builds an import summary report for a date range, grouped by vendor and product, vendor,
' product, store or category, and shows it through a Crystal Reports document. The load handler
' restores shared report dates and the closing handler writes them back, so the range carries over
' between openings. radSome_Click opens a picker for the current grouping and keeps the returned
' IDs in the form's fields, which Print reads later. Print builds a DataSet, loads the matching
' report file and hands it, with the output mode from GetDateTimeSelected, to mShowReportViewer.
Imports SMmodule
Imports BussinessTier

Public Class frmImportSummaryBook
    ''' <summary>
    ''' These IDs are set only by the picker dialogs in radSome_Click and persist between prints, so
    ''' a later print reuses the last choice until a new pick replaces it.
    ''' </summary>
    Private strVendorID As String = String.Empty
    Private strVendor_ProductID As String = String.Empty
    Private strProductID As String = String.Empty
    ''' <summary>
    ''' Passed to every report query, including when radAll is checked.
    ''' </summary>
    Private strStoreID As String = String.Empty
    Private strCategoryID As String = String.Empty
    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used.
    ''' </summary>
    Private strMenuItemID As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal _menuItemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.strMenuItemID = _menuItemID
    End Sub

    ''' <summary>
    ''' Saving the dates into the shared module values lets the next report form open with the same
    ''' range.
    ''' </summary>
    Private Sub frmImportSummaryBook_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mFromDateReport = Me.datFromDate.Value
        mToDateReport = Me.datToDate.Value
    End Sub

    Private Sub frmImportSummaryBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, Me.strMenuItemID)
        mFillTitleControl(Me, mStrLang)

        ' Runs after rights and titles are applied, overwriting whatever dates the designer set.
        Me.datFromDate.Value = mFromDateReport
        Me.datToDate.Value = mToDateReport

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Print()
    End Sub

    Private Sub Print()
        Dim strDateTime As String
        Dim strReportName As String = String.Empty
        Dim crpDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frmView As frmReportViewer = Nothing
        Dim dstData As DataSet
        Try
            ' The waiting form is shared, so an existing one is shown again rather than recreated.
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the data queries block the UI thread.
            Application.DoEvents()

            strDateTime = GetDateTimeSelected()
            crpDoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frmView = New frmReportViewer
            dstData = New DataSet
            ' Each table is added as a copy so the set never holds a table that already belongs to
            ' another DataSet; the company info table always comes first.
            dstData.Tables.Add(mInitTable_CompanyInfo(Me.datFromDate.Value, Me.datToDate.Value).Copy)

            If Me.radVendor_product.Checked = True Then
                ' With radAll checked, empty vendor and product IDs are passed instead of the
                ' stored picks, while the store ID is still applied.
                If Me.radAll.Checked = True Then
                    dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Vendor_Product(Me.datFromDate.Value, Me.datToDate.Value, String.Empty, String.Empty, strStoreID).Copy)
                    strReportName = "rptImport_Summary_Book_Vendor_Product.rpt"
                Else
                    dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Vendor_Product(Me.datFromDate.Value, Me.datToDate.Value, strVendorID, strProductID, strStoreID).Copy)
                    strReportName = "rptImport_Summary_Book_Vendor_Product.rpt"
                End If

            ElseIf Me.radByVendor.Checked = True Then
                If Me.radAll.Checked = True Then
                    dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Vendor(Me.datFromDate.Value, Me.datToDate.Value, String.Empty, strStoreID).Copy)
                    strReportName = "rptImport_Summary_Book_Vendor.rpt"
                Else
                    dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Vendor(Me.datFromDate.Value, Me.datToDate.Value, strVendorID, strStoreID).Copy)
                    strReportName = "rptImport_Summary_Book_Vendor.rpt"
                End If

            ElseIf Me.radProduct.Checked = True Then
                If Me.radAll.Checked = True Then
                    dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Product(Me.datFromDate.Value, Me.datToDate.Value, String.Empty, strStoreID).Copy)
                    strReportName = "rptImport_Summary_Book_Product.rpt"
                Else
                    dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Product(Me.datFromDate.Value, Me.datToDate.Value, strProductID, strStoreID).Copy)
                    strReportName = "rptImport_Summary_Book_Product.rpt"
                End If

            ElseIf Me.radStore.Checked = True Then
                ' Store grouping passes strStoreID on both branches, so radAll does not clear the
                ' store filter.
                If Me.radAll.Checked = True Then
                    dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Store(Me.datFromDate.Value, Me.datToDate.Value, strStoreID).Copy)
                    strReportName = "rptImport_Summary_Book_Store.rpt"
                Else
                    dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Store(Me.datFromDate.Value, Me.datToDate.Value, strStoreID).Copy)
                    strReportName = "rptImport_Summary_Book_Store.rpt"
                End If
            ElseIf Me.radCategory.Checked = True Then
                ' Unlike the other groupings, this clears the stored category pick itself, so
                ' choosing some categories later needs a new pick.
                If Me.radAll.Checked = True Then strCategoryID = ""

                dstData.Tables.Add(ReportBus.TableRpt_ImportSummaryBook_Categories(Me.datFromDate.Value, Me.datToDate.Value, strCategoryID, strStoreID).Copy)
                strReportName = "rptImport_Summary_Book_Categories.rpt"

            End If

            ' The report file is always taken from the Vietnamese subfolder of mStrReportFolder.
            crpDoc.Load((mStrReportFolder & "\Vietnamese\") & strReportName)
            crpDoc.SetDataSource(dstData)

            ' The viewer gets its source before mShowReportViewer receives the document, output
            ' mode and viewer.
            frmView.CrystalReportViewer1.ReportSource = crpDoc
            Call mShowReportViewer(crpDoc, strDateTime, frmView)
        Catch ex As Exception
            ' On failure the waiting form is hidden and the document and viewer are released here;
            ' on success this method neither closes nor disposes them.
            If Not (mFrmWaiting Is Nothing) Then
                mFrmWaiting.Hide()
            End If
            If crpDoc IsNot Nothing Then
                crpDoc.Close()
                crpDoc.Dispose()
            End If
            If frmView IsNot Nothing Then
                frmView.Dispose()
            End If
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the output destination keyword for the checked option, or an empty string if none is
    ''' checked.
    ''' </summary>
    Private Function GetDateTimeSelected() As String
        Dim strDateTime As String = String.Empty

        If Me.radScreen.Checked = True Then
            strDateTime = "screen"
        ElseIf Me.radPrinter.Checked = True Then
            strDateTime = "printer"
        ElseIf Me.radExcel.Checked = True Then
            strDateTime = "excel"
        ElseIf Me.radWord.Checked = True Then
            strDateTime = "word"
        ElseIf Me.radAcrobat.Checked = True Then
            strDateTime = "pdf"
        End If

        Return strDateTime
    End Function
    ''' <summary>
    ''' Each grouping opens its own picker, and the picked IDs are read once mShowFromDialog
    ''' returns.
    ''' </summary>
    Private Sub radSome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSome.Click

        If Me.radVendor_product.Checked = True Then
            ' Only the date parts of the range are passed, so the time of day does not affect this
            ' picker.
            Dim frmVp As New frmVendor_ProductChoice("", Me.datFromDate.Value.Date, Me.datToDate.Value.Date)
            mShowFromDialog(frmVp)

            Me.strVendorID = frmVp.retVendorID
            Me.strProductID = frmVp.retProductID
        ElseIf Me.radByVendor.Checked = True Then
            Dim frmSp As New frmVendorChoice("")
            mShowFromDialog(frmSp)
            Me.strVendorID = frmSp.retVendorID
        ElseIf Me.radProduct.Checked = True Then
            Dim frmProduct As New frmProductChoice("")
            mShowFromDialog(frmProduct)
            Me.strProductID = frmProduct.retProductID
        ElseIf Me.radStore.Checked = True Then
            Dim frmStore As New frmStoreChoice("")
            mShowFromDialog(frmStore)
            Me.strStoreID = frmStore.retStoreID
        ElseIf Me.radCategory.Checked = True Then
            Dim frmCategories As New frmCategoriesChoice("")
            mShowFromDialog(frmCategories)
            Me.strCategoryID = frmCategories.retCategoriesID
        End If
        ' Moves focus to Print so the user can print right after picking.
        Me.btnPrint.Focus()
    End Sub


End Class
