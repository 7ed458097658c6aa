' Shows a payables summary table handed to the constructor, lets the user filter it by object name
' and store, totals its six balance columns into labels, and prints the visible rows through a
' Crystal Report. The constructor stores the full table and the period. Load copies the table into
' mDTShow, and the grid, the totals and the printout all read from mDTShow. DataShow_Bind rebuilds
' mDTShow from mDTAll_ReportData whenever a search, the Enter key, a store change or a reload
' happens, and a reload first fetches the full table again. Clicking the object column opens the
' detail book for that row's VendorID.
Imports DataAccessTier
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports System.Data.SqlClient

Public Class frmPayableSummaryBook_View
    Public retID As String = String.Empty
#Region " Private Member Variables"
    'Chua du lieu report
    Private mDTAll_ReportData As System.Data.DataTable
    'Chua du lieu table hien thi
    Private mDTShow As System.Data.DataTable
    'Chua du lieu tra ve t SqlServer
    Private mTable_ReportData As New DataTable

    ''' <summary>
    ''' Vendor-to-store link table, loaded once in Load; DataShow_Bind keeps a report row only when
    ''' its VendorID is linked here to the selected store.
    ''' </summary>
    Private mDTVendor_Store As DataTable
    'Luu mau nen cua 1 cell khi duoc selected
    Private mDefautBackColor_CellSelectedColor As System.Drawing.Color

    'Merge Header
    Private mHeader_Text2 As String = String.Empty
    Private mHeader_Text3 As String = gc_HeaderText_DebitCredit
    Private mHeader_Text4 As String = gc_HeaderText_Accounts
    Private mHeader_Text5 As String = gc_HeaderText_CorrespondingAccount
    Private mHeader_Text6 As String = gc_HeaderText_OpeningBalance
    Private mHeader_Text7 As String = gc_HeaderText_ArisingDuringPeriod
    Private mHeader_Text8 As String = gc_HeaderText_OpeningBalance
    Private mSelectedAllCorresponding As Boolean = False
    Private mHasLoad As Boolean = False

    Private mTypeVendor_Customer As String = String.Empty
    'Loai Popup Xac dinh control nao dang mo (tuong ung voi ma loai id)
    Private mPopupType As String = String.Empty
    'Tu ngay
    Private mFromDate As Date
    'Den ngay
    Private mToDate As Date

#End Region
    Public Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Only stores the arguments and runs no query, so _tb must already hold the summary rows.
    ''' _strObjectID goes into mStrVVendor_VendorName and _all_some goes into mType.
    ''' </summary>
    Public Sub New(ByVal _tb As DataTable, ByVal _fromDate As Date, ByVal _toDate As Date, ByVal _type As String, ByVal _lang As String, ByVal _strObjectID As String, ByVal _all_some As String)
        InitializeComponent()
        mCloseOnEscape(Me)
        mDTAll_ReportData = _tb
        mFromDate = _fromDate
        mToDate = _toDate
        mTypeVendor_Customer = _type
        mReportLang = _lang
        mStrVVendor_VendorName = _strObjectID
        mType = _all_some
    End Sub
    ''' <summary>
    ''' These initializers sit below the constructor in the source, but VB runs field initializers
    ''' before the constructor body, so the assignments made in New are not reset to empty.
    ''' </summary>
    Private mReportLang As String = String.Empty
    Private mType As String = String.Empty
    Private mStrVVendor_VendorName As String = String.Empty
    Private mStrRightCode As String = String.Empty
    Private mHasCancel As Boolean = False
    ''' <summary>
    ''' Set by the opener and passed to the reload and detail queries; the store combo does not
    ''' change it, because the combo only filters rows already loaded.
    ''' </summary>
    Public strStoreID As String = String.Empty
#Region " EVENT"
    ''' <summary>
    ''' Order matters here: mDTShow and mDTVendor_Store must exist before cboStorebind, because
    ''' setting the combo's index raises SelectedValueChanged, which runs DataShow_Bind and
    ''' mCalculateSum against both tables.
    ''' </summary>
    Private Sub frmPayableSummaryBook_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--Populate control
        mSetRightForm(Me, mStrRightCode)
        '--Populate control
        mFillTitleControl(Me, mStrLang)
        ''-- Luu mau nen cua 1 cell khi duoc selected
        mDefautBackColor_CellSelectedColor = dgResult.DefaultCellStyle.SelectionBackColor
        dgResult.ReadOnly = True
        lblFromDate_value.Text = mFromDate.ToString("dd/MM/yyyy")
        lblToDate_value.Text = mToDate.ToString("dd/MM/yyyy")
        '--LIST VENDOR STORE_TABLE>>
        mDTVendor_Store = Vendor_StoreBus.GetListTable
        '<<-

        mDTShow = mDTAll_ReportData.Copy
        ' Only the columns defined on the grid are shown, so the names and order of report columns
        ' that the header merge depends on stay fixed.
        dgResult.AutoGenerateColumns = False
        dgResult.DataSource = mDTShow
        Call txtObjectName_Bind()
        Call cboStorebind()
        Call mCalculateSum()
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub


    ''' <summary>
    ''' Opens the detail book for the clicked row; a click on any other column only shows and hides
    ''' the shared waiting form.
    ''' </summary>
    Private Sub dgResult_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgResult.CellContentClick
        Try
            '--Wating --
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the possibly slow detail query blocks the UI
            ' thread.
            Windows.Forms.Application.DoEvents()

            '-- NOT Wating --.
            Dim strColumnName As String = dgResult.Columns(e.ColumnIndex).Name
            Dim strObjectID As String = String.Empty

            ' RowIndex is -1 for the header row, so header clicks are ignored.
            If strColumnName.ToLower = colObject.Name.ToLower AndAlso e.RowIndex >= 0 Then
                'OBJECT  ID

                Dim r As DataRow
                ' Reads the bound DataRow rather than the cell text, so the correct VendorID is
                ' used even after mDTShow has been filtered.
                r = CType(dgResult.Rows(e.RowIndex).DataBoundItem, DataRowView).Row

                Dim strObjectID_Link As String
                ' Appending String.Empty turns a DBNull VendorID into an empty string instead of
                ' raising an error.
                strObjectID_Link = r.Item("VendorID") & String.Empty

                '--DetailFrom
                Dim dtDetail As New DataTable
                ' The detail is queried for the same period and the same strStoreID as the
                ' summary, not for the store picked in the combo.
                dtDetail = BussinessTier.ReportBus.TableRpt_PayableDetailBook_Some(mFromDate, mToDate, strObjectID_Link, mUserID, strStoreID)
                Dim frmDetail As New frmPayableDetailBook_View(dtDetail, mFromDate, mToDate, _
                                                        String.Empty, mReportLang, strObjectID_Link, strStoreID)
                mShowMDI(frmDetail, ParentForm)

            End If
        Catch ex As Exception
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try


    End Sub


    ''' <summary>
    ''' Greys the selection only while the current cell is in the code column. mColumnName_Code is
    ''' compared to a lowercased name, so it matches only if it is itself lowercase.
    ''' </summary>
    Private Sub dgResult_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgResult.CurrentCellChanged
        If dgResult.CurrentCell Is Nothing Then Exit Sub
        '-- Bo mau nen cua cell code
        Dim strColumnName As String = dgResult.Columns(dgResult.CurrentCell.ColumnIndex).Name
        If strColumnName.ToLower = mColumnName_Code Then
            dgResult.DefaultCellStyle.SelectionBackColor = Color.LightGray
        Else
            dgResult.DefaultCellStyle.SelectionBackColor = mDefautBackColor_CellSelectedColor
        End If
    End Sub

    ''' <summary>
    ''' Runs on every repaint and draws one group header over each column pair: 3–4 opening balance,
    ''' 5–6 arising in the period, 7–8 closing balance. The indexes must follow the designer's
    ''' column order.
    ''' </summary>
    Private Sub dgResult_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgResult.Paint
        Try
            'Header
            mMergeHeader(dgResult, sender, e, 3, 4, CStr(mGetStringByLang(gc_HeaderText_OpeningBalance)), _
                         Color.FromArgb(236, 231, 191), _
                         Color.FromArgb(13, 133, 172), _
                         True)
            mMergeHeader(dgResult, sender, e, 5, 6, CStr(mGetStringByLang(gc_HeaderText_ArisingDuringPeriod)), _
                         Color.FromArgb(236, 231, 191), _
                         Color.FromArgb(13, 133, 172), _
                         True)
            mMergeHeader(dgResult, sender, e, 7, 8, CStr(mGetStringByLang(gc_HeaderText_ClosingBalance)), _
                         Color.FromArgb(236, 231, 191), _
                         Color.FromArgb(13, 133, 172), _
                         True)

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call RPT()
    End Sub

    ''' <summary>
    ''' Builds a dataset from the company info table and a copy of mDTShow, so the printout contains
    ''' exactly the rows and filter currently on screen.
    ''' </summary>
    Private Sub RPT()
        Dim _rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim _frm As frmReportViewer = Nothing
        Try
            '--Wating --
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Windows.Forms.Application.DoEvents()
            Dim strReportName As String = "ReportTitle_VI_EN.rpt"
            '-- Khai bao 1 bien Crystal Report
            _rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            _frm = New frmReportViewer

            '-- Khai bao 1 dataset
            Dim _ds As System.Data.DataSet
            '-- Khoi tao gia tri
            _ds = New System.Data.DataSet
            '-- Xac dinh file report
            Dim strTypeExp As String = String.Empty
            '-- Load report
            _ds.Tables.Add(mTable_CompanyInfo.Copy)
            _ds.Tables.Add(mDTShow.Copy)
            strTypeExp = "Report_PayableSummaryBook.rpt"
            '--Load  report
            _rpt.Load(mStrReportFolder & "\" & strTypeExp)

            _rpt.SetDataSource(_ds)
            _frm.CrystalReportViewer1.ReportSource = _rpt
            mShowReportViewer(_rpt, "screen", _frm)

        Catch ex As Exception
            ' On failure the report and its viewer are released here. On success they are handed
            ' to mShowReportViewer and are not disposed in this method.
            If _frm IsNot Nothing Then _frm.Dispose()
            If _rpt IsNot Nothing Then _rpt.Close() : _rpt.Dispose()
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Replaces only the full table. mDTShow keeps its columns from the first copy, and the
    ''' following DataShow_Bind refills it; ImportRow matches the new rows to those columns by name.
    ''' </summary>
    Private Sub RPT1()
        mDTAll_ReportData = ReportBus.TableRpt_PayableSummaryBook(mFromDate, mToDate, mUserID, strStoreID)
    End Sub

#End Region

    ''' <summary>
    ''' Re-queries and then reapplies the current name and store filters, so the user's filter
    ''' choices survive a reload.
    ''' </summary>
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Try
            '--Wating --
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting()
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Windows.Forms.Application.DoEvents()
            RPT1()
            DataShow_Bind()
        Catch ex As Exception
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
        '--
    End Sub


    '--Search and locate
    Private Sub DataShow_Bind()
        ' An empty value means no store filter; "0" is the All entry that cboStorebind inserts at
        ' the top.
        Dim strObjectVendor_ID As String = String.Empty 'Luu gia tri hien tai cua NPP tranh viec lap lai du lieu
        If cboStore.SelectedValue IsNot Nothing AndAlso Convert.ToString(cboStore.SelectedValue) <> "0" Then
            strObjectVendor_ID = Convert.ToString(cboStore.SelectedValue)
        End If

        If txtObjectName.Text <> String.Empty Then
            ' Clear removes the rows but keeps the columns, so the grid binding and ImportRow
            ' continue to work.
            mDTShow.Clear()
            ' Single quotes are doubled and LIKE wildcard characters are bracketed so a name with
            ' an apostrophe or a bracket does not break the filter expression. No wildcard is
            ' added, so the text must match a whole name.
            Dim strRowFinds As DataRow() = mDTAll_ReportData.Select("Name like '" & mEscapeLikeText(txtObjectName.Text.Replace("'", "''")) & "'")

            Dim dr As DataRow
            For Each dr In strRowFinds

                'Kiem tra neu NPP do in ra roi thi ko in nua, ko in doi voi quan tri
                If strObjectVendor_ID = String.Empty Then
                    mDTShow.ImportRow(dr)
                Else
                    ' A row is kept only if the link table pairs its vendor with the chosen store.
                    ' For example, with store S1 chosen, a row for vendor V7 is imported only if a
                    ' row with VendorID V7 and StoreID S1 exists.
                    Dim drPrintCol() As DataRow = mDTVendor_Store.Select("VendorID = '" + dr("VendorID") + "' AND StoreID = '" + strObjectVendor_ID + "'")
                    If drPrintCol.Length > 0 Then
                        'Luu gia tri hien tai cua NPP trong vong for
                        mDTShow.ImportRow(dr)
                    End If

                End If

            Next
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = mDTShow
        Else
            mDTShow.Clear()
            ' Select with no filter returns every row of the full table, so only the store check
            ' below narrows the result.
            Dim strRowFinds() As DataRow = mDTAll_ReportData.Select()
            Dim dr As DataRow
            For Each dr In strRowFinds

                'Kiem tra neu NPP do in ra roi thi ko in nua, ko in doi voi quan tri
                If strObjectVendor_ID = String.Empty Then
                    mDTShow.ImportRow(dr)
                Else
                    Dim drPrintCol() As DataRow = mDTVendor_Store.Select("VendorID = '" + dr("VendorID") + "' AND StoreID = '" + strObjectVendor_ID + "'")
                    If drPrintCol.Length > 0 Then
                        'Luu gia tri hien tai cua NPP trong vong for
                        mDTShow.ImportRow(dr)
                    End If

                End If

            Next
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = mDTShow
        End If


        ' The totals are recomputed from the filtered rows, so the labels always match what the
        ' grid shows.
        Call mCalculateSum()
    End Sub

    ''' <summary>
    ''' Fills txtObjectName's suggestion list with the names of the vendors this user may see. The
    ''' display text and the value are both the name, matching the Name LIKE filter in
    ''' DataShow_Bind.
    ''' </summary>
    Private Sub txtObjectName_Bind()
        Dim objVendors As ArrayList
        Dim objVendor As VendorEntity
        Dim objTemp As UserCtr.ObjectForListBox
        Try
            objVendors = VendorBus.GetListArrByUserID(mUserID)

            Dim arrAllNotePad As New ArrayList
            Dim arrOfAll As New ArrayList

            For Each objVendor In objVendors
                objTemp = New UserCtr.ObjectForListBox(objVendor.Name, objVendor.Name)
                arrAllNotePad.Add(objTemp)
            Next
            txtObjectName.SetArrSoucre = arrAllNotePad


        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub txtObjectName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObjectName.KeyDown
        If e.KeyCode = Keys.Enter Then
            DataShow_Bind()
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call DataShow_Bind()
    End Sub

    ''' <summary>
    ''' Lists the user's stores below an All entry with ID "0", whose label is translated and whose
    ''' Name2 keeps the raw constant.
    ''' </summary>
    Private Sub cboStorebind()
        '-- #+1: LOAD STORE
        Dim objStores As ArrayList

        objStores = StoreBus.ListByUserID(mUserID)
        '--OPTION STORE
        Dim objStoreALL As New StoreEntity
        objStoreALL.ID = "0"
        objStoreALL.Name = mGetStringByLang(gc_Options_ALL, mStrLang)
        objStoreALL.Name2 = gc_Options_ALL
        objStores.Insert(0, objStoreALL)
        '<<-

        '--COMBO STORE
        mLoadComboBox(cboStore, objStores, "ID", "Name", "Name2")
        ' Going from -1 to 0 makes sure a change event fires even if index 0 was already selected,
        ' so DataShow_Bind runs once with no store filter.
        cboStore.SelectedIndex = -1
        cboStore.SelectedIndex = 0
        mHasCancel = False
        '<<-
    End Sub

    ''' <summary>
    ''' Fires for every selection change, including the two made by cboStorebind during Load.
    ''' </summary>
    Private Sub Store_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.SelectedValueChanged
        Call DataShow_Bind()
    End Sub

    'Tinh tong cac cot
    Private Sub mCalculateSum()
        ' Exits early while mDTShow has not been created yet.
        If mDTShow Is Nothing Then Exit Sub
        Dim dblSumOpenCredit As Double = 0
        Dim dblSumOpenDebit As Double = 0
        Dim dblSumDebit As Double = 0
        Dim dblSumCredit As Double = 0
        Dim dblSumCloseCredit As Double = 0
        Dim dblSumCloseDebit As Double = 0

        Dim dr As DataRow
        For Each dr In mDTShow.Rows
            ' Each Item is an Object and is converted to Double when added. For example, Debit
            ' values of 100 and 250 on two rows give 350 in lblArisingDebit_value.
            dblSumOpenDebit += dr.Item(c_OpenDebit)
            dblSumOpenCredit += dr.Item(c_OpenCredit)
            dblSumDebit += dr.Item(c_Debit)
            dblSumCredit += dr.Item(c_Credit)
            dblSumCloseDebit += dr.Item(c_CloseDebit)
            dblSumCloseCredit += dr.Item(c_CloseCredit)
        Next

        ' Formatted with 0 decimal places, so fractional amounts are rounded for display.
        lblOpenDebit_value.Text = mFormatNumber(dblSumOpenDebit, 0)
        lblOpenCredit_value.Text = mFormatNumber(dblSumOpenCredit, 0)
        lblArisingDebit_value.Text = mFormatNumber(dblSumDebit, 0)
        lblArisingCredit_value.Text = mFormatNumber(dblSumCredit, 0)
        lblCloseDebit_value.Text = mFormatNumber(dblSumCloseDebit, 0)
        lblCloseCredit_value.Text = mFormatNumber(dblSumCloseCredit, 0)
    End Sub
End Class
