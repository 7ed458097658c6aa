' A form for choosing a date range, store, grouping and output target, then building the
' receivable summary book report from that choice. Load restores the last dates and fills the
' store list, and Closing saves the dates again. The print button runs showReport, which gathers
' the company-info table and one report table into a dataset. It then opens that data either in a
' grid view form or in a Crystal report shown or exported by ExportValue's target.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Public Class frmReceivableSummaryBook


#Region "Members"
    Private mMarGroup As String
    ''' <summary>
    ''' Set only by the second constructor; Load passes it to mSetRightForm, and the parameterless
    ''' constructor leaves it empty.
    ''' </summary>
    Private mMenuItemID As String = String.Empty


#End Region

#Region "Constructor"

    Sub New()
        MyBase.new()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    Sub New(ByVal _menuItemID As String)
        MyBase.new()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mMenuItemID = _menuItemID
    End Sub


#End Region

#Region "Private procedure"

    ''' <summary>
    ''' Writes the dates into shared values that Load reads back, so the next opening of this form
    ''' starts with the same range.
    ''' </summary>
    Private Sub frmReceivableSummaryBook_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        mFromDateReport = datFromDate.Value
        mToDateReport = datToDate.Value
    End Sub

    Private Sub frmReceivableSummaryBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, mMenuItemID)
        mFillTitleControl(Me, mStrLang)
        datFromDate.Value = mFromDateReport
        datToDate.Value = mToDateReport
        ' Binding the combo here makes index 0, the "All store" entry with an empty ID, the
        ' default choice.
        Call FillComboboxStore()

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        showReport()
    End Sub

    Private Sub showReport()
        Dim objReportDocument As ReportDocument = Nothing
        Dim objReportViewer As frmReportViewer = Nothing
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If

            ' Pumps pending messages so the waiting form can paint before the long report work
            ' blocks the UI thread.
            Application.DoEvents()

            ' Runs with the month and year of the end date before any report data is read.
            GlobalBus.UpdateCloseReceivable(datToDate.Value.Month, datToDate.Value.Year)

            Dim strTypeExport As String = ExportValue()
            objReportDocument = New ReportDocument
            objReportViewer = New frmReportViewer
            Dim objDataset As New DataSet
            Dim strReportFileName As String = String.Empty
            Dim strStoreIDList As String = String.Empty

            Dim strStore As String = String.Empty

            strStore = "All store"
            mMarGroup = String.Empty
            objDataset.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy)
            ' An empty or Nothing selection, which is "All store" or an unbound combo, means every
            ' store of the user. The store IDs are then joined as a quoted list body, so stores A
            ' and B give "A','B','", and cutting the last three characters leaves "A','B". With no
            ' stores the list stays empty.
            If cboStore.SelectedValue & String.Empty = String.Empty Then
                For Each objStore As StoreEntity In StoreBus.ListByUserID(mUserID)
                    strStoreIDList = strStoreIDList & objStore.ID & "','"
                Next
                If strStoreIDList.Length > 1 Then
                    strStoreIDList = strStoreIDList.Substring(0, strStoreIDList.Length - 3)
                End If
            Else
                strStoreIDList = cboStore.SelectedValue & String.Empty
            End If

            ' The customer option and the area option pass different quoted codes and use
            ' different .rpt layouts; the summary table becomes Tables(1) after the company-info
            ' table.
            If radCustomer.Checked Then
                objDataset.Tables.Add(ReportBus.TableRpt_ReceivableSummaryBook(datFromDate.Value, datToDate.Value, "'2002'", mUserID, strStoreIDList).Copy)
                strReportFileName = "frmReceivableSumaryBook.rpt"

            ElseIf radArea.Checked Then
                objDataset.Tables.Add(ReportBus.TableRpt_ReceivableSummaryBook(datFromDate.Value, datToDate.Value, "'2001'", mUserID, strStoreIDList).Copy)
                strReportFileName = "frmReceivableSumaryBookSummary.rpt"
            End If

            ' The grid view form receives the table directly. Every other target loads the .rpt
            ' file from the report folder and binds the whole dataset.
            If strTypeExport.ToLower = "formview" Then
                Dim objFormView As New frmReceivableSummaryBook_View(objDataset.Tables(1), datFromDate.Value.Date, datToDate.Value.Date, String.Empty, String.Empty, mMarGroup, strStoreIDList)
                objFormView.strStoreID = strStoreIDList
                mShowMDI(objFormView, Me.ParentForm)
            Else

                objReportDocument.Load(mStrReportFolder & "\" & strReportFileName)
                objReportDocument.SetDataSource(objDataset)

                objReportViewer.CrystalReportViewer1.ReportSource = objReportDocument

                mShowReportViewer(objReportDocument, strTypeExport, objReportViewer)
            End If
        Catch ex As Exception
            ' The viewer and document are disposed only on failure; on success they pass on to
            ' mShowReportViewer.
            If objReportViewer IsNot Nothing Then objReportViewer.Dispose()
            If objReportDocument IsNot Nothing Then objReportDocument.Close() : objReportDocument.Dispose()
            mShowException(ex)

        Finally
            ' Hides the waiting form after both success and failure; it stays for reuse on the
            ' next print.
            If Not (mFrmWaiting Is Nothing) Then mFrmWaiting.Hide()
        End Try

    End Sub

    ''' <summary>
    ''' Returns an empty string when no output option is checked; showReport lower-cases the value
    ''' only to test for "formview".
    ''' </summary>
    Private Function ExportValue() As String
        Dim strExportValue As String = String.Empty
        If radScreen.Checked Then
            strExportValue = "Screen"
        ElseIf radPrinter.Checked Then
            strExportValue = "Printer"
        ElseIf radExcel.Checked Then
            strExportValue = "Excel"
        ElseIf radWord.Checked Then
            strExportValue = "Word"
        ElseIf radAcrobat.Checked Then
            strExportValue = "acrobat"
        ElseIf radForm.Checked Then
            strExportValue = "formview"
        End If
        Return strExportValue
    End Function

    'cbo Store
    Private Sub FillComboboxStore()
        Dim colStore As System.Collections.ArrayList = BussinessTier.StoreBus.ListByUserID(mUserID)
        ' If the user has no stores, the combo stays unbound and showReport later builds an empty
        ' store list.
        If colStore.Count = 0 Then Exit Sub
        Dim objStore As New EntityTier.StoreEntity
        objStore.ID = String.Empty
        objStore.Name = "All store"
        colStore.Insert(0, objStore)
        cboStore.DataSource = colStore
        cboStore.DisplayMember = "Name"
        cboStore.ValueMember = "ID"
        cboStore.SelectedIndex = 0
    End Sub

#End Region

End Class
