' Shows a receivable summary table handed in by the caller, lets the user narrow it by customer
' name, totals the visible rows, opens a per-customer detail view and prints through Crystal
' Reports. tbSource holds the full result set and tbGrid is a copy of it that is bound to the
' grid. btnSearch_Click rebuilds tbGrid from tbSource, and getTotal then sums it. The form must be
' built with the parameterized constructor, because Load copies tbSource. Reload fetches tbSource
' again from ReportBus and then reapplies the current name filter.
Imports EntityTier
Imports BussinessTier
Imports SMmodule

Public Class frmReceivableSummaryBook_View
    Public retID As String = String.Empty
    ''' <summary>
    ''' Unfiltered rows, as passed to the constructor or as fetched again by btnReload_Click.
    ''' Filtering never changes this table.
    ''' </summary>
    Dim tbSource As DataTable
    ''' <summary>
    ''' Filtered copy of tbSource that is bound to dgResult. Because it comes from tbSource.Copy it
    ''' has the same schema, so ImportRow can move rows between the two tables.
    ''' </summary>
    Dim tbGrid As DataTable
    Dim tbList As DataTable = New DataTable
    ''' <summary>
    ''' Store/customer list loaded in Load. It is read only by the strName branches of
    ''' btnSearch_Click.
    ''' </summary>
    Dim tbStore As DataTable

    ''' <summary>
    ''' The grid's original selection colour, saved in Load so CurrentCellChanged can restore it.
    ''' </summary>
    Dim oldColor As System.Drawing.Color
    Dim strDate As String = gc_StringTextEdit
    Dim strUnitPrice As String = gc_StringValueEdit
    Dim strIntTextEdit As String = gc_StringIntEdit
    Dim strFloatTextEdit As String = gc_StringFloatEdit
    Dim strTextEdit5 As String = String.Empty
    Dim strTextEdit6 As String = String.Empty
    Dim strTextEdit7 As String = String.Empty

    Dim bolListInvalid As Boolean = False
    Dim bolIsClose As Boolean = False

    Private strReportType As String = String.Empty
    Private strDepartment As String = String.Empty
    Private dtmDate_From As Date
    Private dtmdate_To As Date

    Private strlang As String = String.Empty
    Private strAll_Some As String = String.Empty
    Private strObjectID As String = String.Empty
    Private strStore As String = String.Empty

    ''' <summary>
    ''' Public so the caller can set it after construction. It is passed to the reload query and to
    ''' the detail form.
    ''' </summary>
    Public strStoreID As String = String.Empty


    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        ' Set ESC key for Close Form
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Only stores its arguments. No data is fetched or bound until Load runs.
    ''' </summary>
    Public Sub New(ByVal _tb As DataTable, ByVal _fromDate As Date, ByVal _toDate As Date, ByVal _type As String, ByVal _lang As String, ByVal _strObjectID As String, ByVal _all_some As String)

        MyBase.New()
        Me.InitializeComponent()
        ' Set ESC key for Close Form
        mCloseOnEscape(Me)
        tbSource = _tb
        dtmDate_From = _fromDate
        dtmdate_To = _toDate

        strReportType = _type
        strlang = _lang
        strObjectID = _strObjectID
        strAll_Some = _all_some
    End Sub

    Private Sub frmReceivableSummaryBook_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, strStore)
        ' Set Language
        mFillTitleControl(Me, mStrLang)
        ' Set gridview style
        oldColor = dgResult.DefaultCellStyle.SelectionBackColor
        dgResult.ReadOnly = True
        ' Set Default Value
        lblFromDate_value.Text = dtmDate_From.ToString(c_FormatDate)
        lblToDate_value.Text = dtmdate_To.ToString(c_FormatDate)

        tbStore = Customer_StoreBus.GetListTable()
        ' Binding a copy means clearing and refilling the grid never removes rows from tbSource.
        tbGrid = tbSource.Copy
        dgResult.AutoGenerateColumns = False
        dgResult.DataSource = tbGrid

        ' Fills the autocomplete source of txtObjectName with the current user's customer names.
        Call cboCustomer_SelectedValueChanged()
        txtObjectName_SelectedValueChanged()
        ' Totals are shown right away for the unfiltered table.
        getTotal()
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub
    ''' <summary>
    ''' Drill-down: a click in the Object column of a data row opens the detail book for that
    ''' customer. RowIndex &gt;= 0 excludes the header row.
    ''' </summary>
    Private Sub dgResult_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgResult.CellContentClick
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' DoEvents lets the waiting form paint before the blocking report query. The Finally
            ' block hides it even when the query throws.
            Application.DoEvents()

            Dim strCol As String = dgResult.Columns(e.ColumnIndex).Name
            Dim strReportType As String = String.Empty

            If strCol.ToLower = colObject.Name.ToLower AndAlso e.RowIndex >= 0 Then
                'Show History
                Dim tb As DataTable = dgResult.DataSource
                ' The row is taken from DataBoundItem, so it is the filtered tbGrid row actually
                ' shown, whatever row number it had in tbSource.
                Dim dr As DataRow = CType(dgResult.Rows(e.RowIndex).DataBoundItem, DataRowView).Row

                Dim strMaterialID As String = dr("Object") & String.Empty
                Dim tb2 As New DataTable

                ' co xem theo khach hang

                tb2 = ReportBus.TableRpt_ReceivableDetailBook_Some(dtmDate_From, dtmdate_To, strMaterialID, mUserID, strAll_Some)

                ' The detail form gets the same date range, language and store id as this form,
                ' plus the clicked customer's Object value.
                Dim frm As New frmReceivableDetailBook_View(tb2, dtmDate_From, dtmdate_To, String.Empty, strlang, strMaterialID, strStoreID)
                mShowMDI(frm, Me.ParentForm)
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
    ''' Selection turns light grey only while the current cell is in the column named babo; any
    ''' other column restores oldColor.
    ''' </summary>
    Private Sub dgResult_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgResult.CurrentCellChanged
        If dgResult.CurrentCell Is Nothing Then
            Return
        End If
        Dim strCOL As String = dgResult.Columns(dgResult.CurrentCell.ColumnIndex).Name
        If strCOL.ToLower = "babo" Then
            dgResult.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightGray
        Else
            dgResult.DefaultCellStyle.SelectionBackColor = oldColor
        End If
    End Sub
    ''' <summary>
    ''' Sums six numeric columns over the rows currently in tbGrid, so the totals follow the active
    ''' filter. Each of these columns needs a value in every row, because CDbl on DBNull throws.
    ''' Example: two rows with Debit 100 and 250 give 350 in lblArisingDebit_value, formatted with 0
    ''' decimals.
    ''' </summary>
    Private Sub getTotal()
        If tbGrid Is Nothing Then
            Exit Sub
        End If
        Dim rowTotal As DataRow

        Dim total1, total2, total3, total4, total5, total6 As Double
        total1 = 0
        total2 = 0
        total3 = 0
        total4 = 0
        total5 = 0
        total6 = 0

        For Each rowTotal In tbGrid.Rows
            total1 += CDbl(rowTotal("OpenDebit"))
            total2 += CDbl(rowTotal("OpenCredit"))
            total3 += CDbl(rowTotal("Debit"))
            total4 += CDbl(rowTotal("Credit"))
            total5 += CDbl(rowTotal("CloseDebit"))
            total6 += CDbl(rowTotal("CloseCredit"))
        Next

        ' OpenDebit/OpenCredit, Debit/Credit and CloseDebit/CloseCredit fill the Open, Arising and
        ' Close label pairs in that order.
        lblOpenDebit_value.Text = mFormatNumber(total1, 0)
        lblOpenCredit_value.Text = mFormatNumber(total2, 0)
        lblArisingDebit_value.Text = mFormatNumber(total3, 0)
        lblArisingCredit_value.Text = mFormatNumber(total4, 0)
        lblCloseDebit_value.Text = mFormatNumber(total5, 0)
        lblCloseCredit_value.Text = mFormatNumber(total6, 0)
    End Sub
    ''' <summary>
    ''' On every paint, a merged caption is drawn across column pairs 3-4, 5-6 and 7-8. Exceptions
    ''' are shown in a message rather than thrown out of the paint handler.
    ''' </summary>
    Private Sub dgResult_paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgResult.Paint
        Try
            mMergeHeader(dgResult, sender, e, 3, 4, mGetStringByLang("lang3387", "lang248"), Color.FromArgb(236, 231, 191), Color.FromArgb(13, 133, 172), True)
            mMergeHeader(dgResult, sender, e, 5, 6, mGetStringByLang("lang3386", "lang3385"), Color.FromArgb(236, 231, 191), Color.FromArgb(13, 133, 172), True)
            mMergeHeader(dgResult, sender, e, 7, 8, mGetStringByLang("lang573", "lang572"), Color.FromArgb(236, 231, 191), Color.FromArgb(13, 133, 172), True)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        btnPrint_Click()
    End Sub
    ''' <summary>
    ''' The dataset holds copies of the company info table and tbGrid, so the printout matches the
    ''' filtered rows on screen.
    ''' </summary>
    Private Sub btnPrint_Click()
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim frmView As frmReportViewer = Nothing
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            Dim dsData As DataSet
            Dim strReportMaterial As String = "lang307"
            Dim strReportName As String
            rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            frmView = New frmReportViewer
            dsData = New DataSet
            strReportName = String.Empty

            dsData.Tables.Add(mTable_CompanyInfo.Copy)
            dsData.Tables.Add(tbGrid.Copy)

            strReportName = "ReportReceive.rpt"

            rpt.Load(mStrReportFolder & "\" & strReportName)
            rpt.SetDataSource(dsData)
            frmView.CrystalReportViewer1.ReportSource = rpt
            mShowReportViewer(rpt, "screen", frmView)
        Catch ex As Exception
            ' The viewer and report are disposed only on failure. On success they stay alive for
            ' mShowReportViewer.
            If frmView IsNot Nothing Then frmView.Dispose()
            If rpt IsNot Nothing Then rpt.Close() : rpt.Dispose()
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Fetches all customers for the stored date range and strStoreID into tbSource. It does not
    ''' touch the grid.
    ''' </summary>
    Private Sub btnReload_Click()
        tbSource = ReportBus.TableRpt_ReceivableSummaryBook(dtmDate_From, dtmdate_To, c_StringAll, mUserID, strStoreID)
    End Sub
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            ' Order matters: tbSource is replaced first, then btnSearch_Click rebuilds tbGrid and
            ' the totals from the new data.
            btnReload_Click()
            btnSearch_Click()
        Catch ex As Exception
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Each customer's Name is used as both the display text and the value of its list entry.
    ''' </summary>
    Private Sub cboCustomer_SelectedValueChanged()
        Try
            Dim lst As ArrayList = CustomerBus.GetListArrByUserID(mUserID)
            Dim lstMain As New ArrayList
            Dim lstSecond As New ArrayList
            Dim e As CustomerEntity
            For Each e In lst
                Dim obj As New UserCtr.ObjectForListBox(e.Name, e.Name)
                lstSecond.Add(obj)
            Next
            Me.txtObjectName.SetArrSoucre = lstSecond
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ' Thay đổi nhanh khi nhập đồng bộ
    Private Sub txtObjectName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObjectName.KeyDown
        ' Enter applies the name filter without pressing the search button.
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click()
        End If
    End Sub
    ''' <summary>
    ''' strName stays empty in this method, so every matched row is imported directly and the
    ''' tbStore lookup branches are not reached.
    ''' </summary>
    Private Sub btnSearch_Click()
        Dim strName As String = String.Empty
        If txtObjectName.Text <> String.Empty Then
            ' Clear removes the rows but keeps tbGrid's columns, so ImportRow keeps the schema and
            ' the grid binding stays valid.
            tbGrid.Clear()
            ' Single quotes are doubled and LIKE wildcard characters are bracketed for the
            ' DataTable.Select expression. The % on both sides
            ' makes this a substring match on the customer name.
            Dim tbRowPresent() As DataRow = tbSource.Select("Object LIKE '%" & mEscapeLikeText(txtObjectName.Text.Replace("'", "''")) & "%'")
            Dim tbRow As DataRow
            For Each tbRow In tbRowPresent
                If strName = String.Empty Then
                    tbGrid.ImportRow(tbRow)
                Else
                    Dim tbRowPresent2() As DataRow = tbStore.Select("Name = '" + tbRow("Object") + "' AND Description = '" + strName + "'")
                    If tbRowPresent2.Length > 0 Then
                        tbGrid.ImportRow(tbRow)
                    End If
                End If
            Next
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = tbGrid
        Else
            tbGrid.Clear()
            ' Select() with no filter returns every row, so an empty text box restores the full
            ' list.
            Dim tbRowPresent() As DataRow = tbSource.Select()
            Dim tbRow As DataRow
            For Each tbRow In tbRowPresent
                If strName = String.Empty Then
                    tbGrid.ImportRow(tbRow)
                Else
                    Dim tbRowPresent2() As DataRow = tbStore.Select("Name = '" + tbRow("Object") + "' AND Description = '" + strName + "'")
                    If tbRowPresent2.Length > 0 Then
                        tbGrid.ImportRow(tbRow)
                    End If
                End If
            Next
            dgResult.AutoGenerateColumns = False
            dgResult.DataSource = tbGrid

        End If
        ' Recomputed after every refill, so the labels always match the grid.
        getTotal()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        btnSearch_Click()
    End Sub

    Private Sub txtObjectName_SelectedValueChanged()
    End Sub

    ''' <summary>
    ''' Wired to cboStore, not txtObjectName. Changing the store reruns the filter, but
    ''' btnSearch_Click reads only txtObjectName, so the store value itself does not change which
    ''' rows appear.
    ''' </summary>
    Private Sub txtObjectName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.SelectedValueChanged
        btnSearch_Click()
    End Sub


End Class
