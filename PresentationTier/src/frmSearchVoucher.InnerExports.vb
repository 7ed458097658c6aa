' Runs voucher searches for this form and fills its month and year pickers. mSearchVoucher and
' mSearchAdjustInventory both read the search key from cboSearch and call the matching
' InnerExportBus or AdjustInventoryBus method for the period in intMonth and intYear, passing
' mUserID. Each binds its result to dgResult through the shared dtbVoucher field. An empty visible
' search box sends either method straight to the unfiltered period list. mLoadCboMonthList and
' mLoadCboYearList fill cboMonth and cboYear while their blnLoad flags are False; after that, the
' selection handlers copy each new choice into intMonth or intYear and rerun btnSearch_Click.
Imports SMmodule.SMmodule
Imports BussinessTier.CisternCardBus
Imports BussinessTier.SalePriceDetailBus
Imports BussinessTier.ReceiptMoneyBus
Imports BussinessTier
Imports System.Data.SqlClient
Imports DataAccessTier.UserBUSLayer
Imports EntityTier
Imports VELRIVIA.Protect

Partial Public Class frmSearchVoucher
    Inherits System.Windows.Forms.Form

#Region "Member variables"
    ''' <summary>
    ''' Table bound to dgResult after each successful search. The filtered paths in mSearchVoucher
    ''' clear it and refill it in place, so it must already hold a table whose columns match the bus
    ''' results before such a search runs.
    ''' </summary>
    Private dtbVoucher As DataTable
    ''' <summary>
    ''' Holds the whole bus result in mSearchVoucher before an in-memory filter copies the matching
    ''' rows into dtbVoucher. Each filtered search overwrites it.
    ''' </summary>
    Private dtbAll As DataTable

    ''' <summary>
    ''' These are the keys compared with the selected value of cboSearch to pick a search mode.
    ''' </summary>
    Private strVoucherNumber As String
    Private strReceiptDate As String
    Private strTotalAmount As String
    Private strDetailAmount As String
    Private strDetailDescription As String
    ''' <summary>
    ''' These flags stay False while cboMonth and cboYear are being filled, so the selection-change
    ''' handlers do not search against a half-built list.
    ''' </summary>
    Private blnLoadMonth As Boolean
    Private blnLoadYear As Boolean

#End Region

#Region "Method"
    ''' <summary>
    ''' Searches inner export vouchers for the selected period. The server call picks rows by the
    ''' search key, and an optional voucher type chosen in cboDeliveryStatus is then applied in
    ''' memory with DataTable.Select.
    ''' </summary>
    Private Sub mSearchVoucher()
        Dim rowData, rowSearch() As DataRow
        Dim strVoucherTypeID As String
        Dim strSearchType As String
        Try
            strVoucherTypeID = String.Empty
            ' The first entry of cboDeliveryStatus means no type filter, and an empty
            ' strVoucherTypeID is what every later branch tests for that.
            If cboDeliveryStatus.SelectedIndex = 0 Then
                strVoucherTypeID = String.Empty
            Else
                ' Concatenating String.Empty turns a Nothing SelectedValue into an empty string,
                ' so a missing value also means no type filter.
                strVoucherTypeID = cboDeliveryStatus.SelectedValue & String.Empty
            End If

            ' The same concatenation gives an empty key when cboSearch has no selection. An empty
            ' key then matches a Case only if one of the key fields is also empty.
            strSearchType = cboSearch.SelectedValue & String.Empty
            ' Whichever of the three search boxes is visible, leaving it empty lists the whole
            ' period. The three checks run in this order and the first that matches exits, so the
            ' Select Case below only runs with non-empty input in the visible box. And evaluates
            ' both sides, unlike AndAlso.
            If txtSearch.Visible = True And txtSearch.Text.Trim = String.Empty Then
                If strVoucherTypeID = String.Empty Then
                    dtbVoucher = InnerExportBus.SearchAll(intMonth, intYear, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Else
                    dtbAll = InnerExportBus.SearchAll(intMonth, intYear, mUserID)
                    ' The type ID is wrapped in StringTable text to form a Select filter. The bus
                    ' call returns the whole period and the narrowing happens on the client.
                    rowSearch = dtbAll.Select(StringTable.GetText(736365545) + strVoucherTypeID + StringTable.GetText(736414343))
                    ' Clear drops the rows but keeps the columns of dtbVoucher. ImportRow then
                    ' copies each matched row, so the grid shows copies rather than rows that
                    ' belong to dtbAll.
                    dtbVoucher.Clear()
                    For Each rowData In rowSearch
                        dtbVoucher.ImportRow(rowData)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                End If
                Exit Sub
            End If

            ' Same fallback as above for the amount box, which is the visible one for the total
            ' and detail amount keys.
            If txtSearchAmount.Visible = True And txtSearchAmount.Text.Trim = String.Empty Then
                If strVoucherTypeID = String.Empty Then
                    dtbVoucher = InnerExportBus.SearchAll(intMonth, intYear, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Else
                    dtbAll = InnerExportBus.SearchAll(intMonth, intYear, mUserID)
                    rowSearch = dtbAll.Select(StringTable.GetText(736365545) + strVoucherTypeID + StringTable.GetText(736414343))
                    dtbVoucher.Clear()
                    For Each rowData In rowSearch
                        dtbVoucher.ImportRow(rowData)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                End If
                Exit Sub
            End If

            ' Same fallback for the date box, used by the receipt date key.
            If txtSearchDate.Visible = True And txtSearchDate.Text.Trim = String.Empty Then
                If strVoucherTypeID = String.Empty Then
                    dtbVoucher = InnerExportBus.SearchAll(intMonth, intYear, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Else
                    dtbAll = InnerExportBus.SearchAll(intMonth, intYear, mUserID)
                    rowSearch = dtbAll.Select(StringTable.GetText(736365545) + strVoucherTypeID + StringTable.GetText(736414343))
                    dtbVoucher.Clear()
                    For Each rowData In rowSearch
                        dtbVoucher.ImportRow(rowData)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                End If
                Exit Sub
            End If


            ' A key that matches none of these Cases leaves dtbVoucher and the grid unchanged.
            Select Case strSearchType
                Case strVoucherNumber
                    If strVoucherTypeID = String.Empty Then
                        dtbAll = InnerExportBus.SearchAll(intMonth, intYear, mUserID)
                        dtbVoucher.Clear()
                        ' No bus method searches by voucher number here. The whole period is
                        ' loaded and the trimmed text is spliced between two StringTable pieces to
                        ' form the filter.
                        rowSearch = dtbAll.Select(StringTable.GetText(736401281) & txtSearch.Text.Trim & StringTable.GetText(736425000))
                        For Each rowData In rowSearch
                            dtbVoucher.ImportRow(rowData)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher

                    Else
                        dtbAll = InnerExportBus.SearchAll(intMonth, intYear, mUserID)
                        dtbVoucher.Clear()
                        ' With a type chosen, the number condition and the type condition are
                        ' joined into one filter expression, not applied one after the other.
                        rowSearch = dtbAll.Select(StringTable.GetText(736401281) & txtSearch.Text.Trim & StringTable.GetText(736365531) & strVoucherTypeID & StringTable.GetText(736414343))
                        For Each rowData In rowSearch
                            dtbVoucher.ImportRow(rowData)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    End If

                Case strReceiptDate
                    ' Text that IsDate rejects skips the query entirely, so the previous result
                    ' stays on screen and no message is shown.
                    If IsDate(txtSearchDate.Text) Then
                        If strVoucherTypeID = String.Empty Then
                            ' The date search reads txtSearchDate and converts it with
                            ' mGetDateSQL. The month and year are still passed with it.
                            dtbVoucher = InnerExportBus.SearchByDate(intMonth, intYear, mGetDateSQL(txtSearchDate.Text), mUserID)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        Else
                            dtbAll = InnerExportBus.SearchByDate(intMonth, intYear, mGetDateSQL(txtSearchDate.Text), mUserID)
                            rowSearch = dtbAll.Select(StringTable.GetText(736365545) & strVoucherTypeID & StringTable.GetText(736414343))
                            dtbVoucher.Clear()
                            For Each rowData In rowSearch
                                dtbVoucher.ImportRow(rowData)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        End If
                    End If
                ' This and the following Cases share one shape: the bus method filters by the key
                ' on the server, and the type, if any, is filtered afterwards in memory.
                Case strObjectName
                    If strVoucherTypeID = String.Empty Then
                        ' The name, description and detail description searches all read their
                        ' text from txtSearch.
                        dtbVoucher = InnerExportBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    Else
                        dtbAll = InnerExportBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        rowSearch = dtbAll.Select(StringTable.GetText(736365545) & strVoucherTypeID & StringTable.GetText(736414343))
                        dtbVoucher.Clear()
                        For Each rowData In rowSearch
                            dtbVoucher.ImportRow(rowData)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    End If
                Case strTotalAmount
                    If strVoucherTypeID = String.Empty Then
                        ' Both amount searches read from txtSearchAmount and pass the text
                        ' through mGetNumBerSQL before querying.
                        dtbVoucher = InnerExportBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    Else
                        dtbAll = InnerExportBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        rowSearch = dtbAll.Select(StringTable.GetText(736365545) & strVoucherTypeID & StringTable.GetText(736414343))
                        dtbVoucher.Clear()
                        For Each rowData In rowSearch
                            dtbVoucher.ImportRow(rowData)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    End If
                Case strDetailAmount
                    If strVoucherTypeID = String.Empty Then
                        dtbVoucher = InnerExportBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    Else
                        dtbAll = InnerExportBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        rowSearch = dtbAll.Select(StringTable.GetText(736365545) & strVoucherTypeID & StringTable.GetText(736414343))
                        dtbVoucher.Clear()
                        For Each rowData In rowSearch
                            dtbVoucher.ImportRow(rowData)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    End If
                Case strDescription
                    If strVoucherTypeID = String.Empty Then
                        dtbVoucher = InnerExportBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    Else
                        dtbAll = InnerExportBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        rowSearch = dtbAll.Select(StringTable.GetText(736365545) & strVoucherTypeID & StringTable.GetText(736414343))
                        dtbVoucher.Clear()
                        For Each rowData In rowSearch
                            dtbVoucher.ImportRow(rowData)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    End If

                Case strDetailDescription
                    If strVoucherTypeID = String.Empty Then
                        dtbVoucher = InnerExportBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    Else
                        dtbAll = InnerExportBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                        rowSearch = dtbAll.Select(StringTable.GetText(736365545) & strVoucherTypeID & StringTable.GetText(736414343))
                        dtbVoucher.Clear()
                        For Each rowData In rowSearch
                            dtbVoucher.ImportRow(rowData)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    End If
            End Select
        Catch ex As Exception
            ' Any failure in a query, a filter expression or the copying goes to mShowException.
            ' The grid keeps whatever was last bound to it.
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as mSearchVoucher but against AdjustInventoryBus and with no voucher
    ''' type filter. Each path that queries assigns a new table to dtbVoucher instead of refilling
    ''' the old one.
    ''' </summary>
    Private Sub mSearchAdjustInventory()
        Dim rowData As DataRow
        Dim rowSearch() As DataRow
        Dim strSearchType As String
        Dim dtbTemp As DataTable
        Try
            strSearchType = cboSearch.SelectedValue & String.Empty
            If txtSearch.Visible = True And txtSearch.Text.Trim = String.Empty Then
                dtbVoucher = AdjustInventoryBus.SearchAll(intMonth, intYear, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtbVoucher
                Exit Sub
            End If

            ' An empty amount box, when visible, lists the whole period just as an empty text box
            ' does.
            If txtSearchAmount.Visible = True And txtSearchAmount.Text.Trim = String.Empty Then
                dtbVoucher = AdjustInventoryBus.SearchAll(intMonth, intYear, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtbVoucher
                Exit Sub
            End If

            ' The same applies to an empty date box when it is the visible one.
            If txtSearchDate.Visible = True And txtSearchDate.Text.Trim = String.Empty Then
                dtbVoucher = AdjustInventoryBus.SearchAll(intMonth, intYear, mUserID)
                dgResult.AutoGenerateColumns = False
                dgResult.DataSource = dtbVoucher
                Exit Sub
            End If


            Select Case strSearchType
                Case strVoucherNumber
                    dtbTemp = AdjustInventoryBus.SearchAll(intMonth, intYear, mUserID)
                    ' Clone copies the columns without rows, so this path does not rely on what
                    ' dtbVoucher held before, unlike the voucher number search above.
                    dtbVoucher = dtbTemp.Clone
                    ' The voucher number is matched in memory with the same StringTable filter
                    ' pieces that mSearchVoucher uses.
                    rowSearch = dtbTemp.Select(StringTable.GetText(736401281) & txtSearch.Text.Trim & StringTable.GetText(736425000))
                    For Each rowData In rowSearch
                        dtbVoucher.ImportRow(rowData)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Case strReceiptDate
                    ' An unparseable date skips the search and keeps the grid as it was.
                    If IsDate(txtSearchDate.Text) Then
                        dtbVoucher = AdjustInventoryBus.SearchByDate(intMonth, intYear, mGetDateSQL(txtSearchDate.Text), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = dtbVoucher
                    End If
                Case strObjectName
                    dtbVoucher = AdjustInventoryBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Case strTotalAmount
                    dtbVoucher = AdjustInventoryBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Case strDetailAmount
                    dtbVoucher = AdjustInventoryBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Case strDescription
                    dtbVoucher = AdjustInventoryBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Case strDetailDescription
                    dtbVoucher = AdjustInventoryBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

#Region "Event"
    Private Sub cboVoucherType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub rdbSearchText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub rdbSearchID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtVoucherNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtPaymentVoucherNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtReceiptVoucherNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Changing the search key reruns the search at once through the button handler, so the grid
    ''' follows the new key without a click.
    ''' </summary>
    Private Sub cboSearchType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        btnSearch_Click(sender, e)
    End Sub
    Private Sub txtSearchText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' The menu item reuses the view button's handler, passing along its own sender and arguments.
    ''' </summary>
    Private Sub mnuView_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnView_Click(sender, e)
    End Sub
    Private Sub dgVoucher_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub dgVoucher_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Printing from the menu goes through the same path as the print button.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnPrint_Click(sender, e)
    End Sub
    Private Sub txtVoucherNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtPaymentVoucherNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtReceiptVoucherNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Refresh simply repeats the current search with the values now in the controls.
    ''' </summary>
    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnSearch_Click(sender, e)
    End Sub
    ''' <summary>
    ''' The flag keeps this handler from searching while mLoadCboMonthList fills the list. After
    ''' loading, the pick is stored in intMonth before searching, so the query uses the new month.
    ''' </summary>
    Private Sub cboCbbMonthList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        Try
            If blnLoadMonth = True Then
                ' SelectedValue is an Object and is converted implicitly to the integer field. A
                ' value that cannot convert raises an exception that the Catch reports.
                intMonth = cboMonth.SelectedValue
                btnSearch_Click(sender, e)
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' The flag here guards against searches during mLoadCboYearList in the same way, and each
    ''' later pick goes into intYear before the search runs.
    ''' </summary>
    Private Sub cboCbbYearList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        Try
            If blnLoadYear = True Then
                intYear = cboYear.SelectedValue
                btnSearch_Click(sender, e)
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
#End Region

#Region "Function"
    ''' <summary>
    ''' Builds twelve month entries, one per counter value 1 to 12, and binds them to cboMonth. It
    ''' then selects the current intMonth.
    ''' </summary>
    Private Sub mLoadCboMonthList()
        Dim arrListMonth As ArrayList
        Dim objMonth As ObjectForComboBox
        Dim intMonthCounter As Integer
        Dim strMonth As String

        Try
            blnLoadMonth = False
            intMonthCounter = 1
            strMonth = String.Empty
            arrListMonth = New ArrayList
            For intMonthCounter = 1 To 12
                ' Right keeps the last two characters of the StringTable text followed by the
                ' counter. For 12 the result is just "12" whatever the text is. For 3 it is the
                ' last character of that text followed by "3".
                strMonth = Microsoft.VisualBasic.Right(StringTable.GetText(736420043) & intMonthCounter.ToString, 2)
                ' The integer counter is the entry's first argument, and the two-character text is
                ' given as both of the others.
                objMonth = New ObjectForComboBox(intMonthCounter, strMonth.ToString, strMonth.ToString)
                arrListMonth.Add(objMonth)
            Next
            ' mLoadComboBox receives the list together with three StringTable texts, the same
            ' three that the year list uses.
            mLoadComboBox(cboMonth, arrListMonth, StringTable.GetText(736407298), StringTable.GetText(736425232), StringTable.GetText(736425229))
            ' The flag is turned on before selecting intMonth, so this assignment can fire the
            ' handler and run a search when it changes the selection.
            blnLoadMonth = True
            cboMonth.SelectedValue = intMonth.ToString
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills cboYear with one entry per year in the report range and then selects the current
    ''' intYear.
    ''' </summary>
    Private Sub mLoadCboYearList()
        Dim arrListYear As ArrayList
        Dim objYear As ObjectForComboBox
        Dim intYearCounter As Integer

        Try
            blnLoadYear = False
            ' This starting value is replaced as soon as the For loop assigns the counter.
            intYearCounter = 2009
            arrListYear = New ArrayList
            'Fill danh sach cac nam
            For intYearCounter = mIntStartYearReport To mIntEndYearReport
                ' Unlike the month list, every argument here is the year as text, so the value and
                ' both display texts are the same string.
                objYear = New ObjectForComboBox(intYearCounter.ToString, intYearCounter.ToString, intYearCounter.ToString)
                arrListYear.Add(objYear)
            Next
            mLoadComboBox(cboYear, arrListYear, StringTable.GetText(736407298), StringTable.GetText(736425232), StringTable.GetText(736425229))
            ' As with the months, the flag is turned on first so that setting intYear below can
            ' trigger a search once the list is complete.
            blnLoadYear = True
            cboYear.SelectedValue = intYear.ToString
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region
End Class
