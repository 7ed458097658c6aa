' Shows a month-by-month history of modified vouchers, lets the user filter it, and opens a chosen
' voucher in its own entry form. On load the month, year, voucher-type and search-type combo boxes
' are filled. LoadCboSearch then fetches the list for the chosen month, year and type from
' HistoryVoucherBus into the master grid. Moving the current cell in that grid loads the selected
' voucher's modification records into the detail grid through the two-argument overload.
' SearchVoucher reloads the master list and filters a copy of it in memory by the chosen search
' mode. The blnIs flags stay False while their combo boxes are filled, so the SelectedIndexChanged
' handlers do not query during setup, and a full load needs the month, year and type flags all
' True.
Imports DataAccessTier
Imports EntityTier
Imports BussinessTier
Imports VELRIVIA.Protect
Imports SMmodule

Public Class frmHistoryVoucher
    Public retID As String = String.Empty
    Dim intTransTypeID As Integer
    ''' <summary>
    ''' Last list loaded by LoadCboSearch. SearchVoucher filters copies of it, and it keeps its
    ''' previous value when the selected voucher type matches no case.
    ''' </summary>
    Dim dataSource As DataTable
    Dim strTransType As String = String.Empty
    Dim intVoucherType As Integer
    ''' <summary>
    ''' Used as the search-mode keys that SearchVoucher and cboSearch_SelectedIndexChanged switch
    ''' on. SearchVoucher chooses the filter column itself, e.g. Number for the full search and
    ''' UserID for the user search.
    ''' </summary>
    Dim listFullForSearching As String = "NumberVoucher"
    Dim listDateForSearching As String = "Date2_details"
    Dim listCustomerForSearching As String = "ObjectName"
    Dim listMoneyForSearching As String = "Amount"
    ''' <summary>
    ''' Field initializers run in declaration order, and strTransType is still empty here. So this
    ''' field and every other field copied from strTransType hold String.Empty, even when the table
    ''' constructor later sets strTransType. The All voucher-type item and the Case branches using
    ''' these fields therefore match an empty selected value.
    ''' </summary>
    Dim listMoneyEnForSearching As String = strTransType
    Dim listUserForSearching As String = "Voucher_Desc_1"
    Dim listUserEnForSearching As String = strTransType
    Dim listAllString As String = strTransType
    ''' <summary>
    ''' Voucher-type keys: each is the ValueMember of a cboVoucherType item and selects the matching
    ''' HistoryVoucherBus call in LoadCboSearch.
    ''' </summary>
    Dim listReceiptString As String = conTableNameReceipt
    Dim listPaymentString As String = conTableNamePayment
    Dim listSaleString As String = strTransType
    Dim listSaleReturnInputString As String = strTransType
    Dim listImportString As String = conTableNameImport
    Dim listExportString As String = conTableNameExport
    Dim listOrderString As String = conTableNameOrder
    Dim listAddDebitVendorString As String = conTableNameAddDebitVendor
    Dim listAddDebitCustomerString As String = conTableNameAddDebitCustomer
    Dim listSaleReturnString As String = conTableNameSaleReturn
    Dim listExportVendorString As String = conTableNameExportVendor
    Dim listInventoryVoucherString As String = strTransType
    Dim listInventoryPriceString As String = strTransType
    Dim listTransferInventoryVoucherString As String = strTransType

    ''' <summary>
    ''' Each flag is False while its combo box is being filled and True afterwards. The
    ''' SelectedIndexChanged handlers check them so that binding a combo box does not start a reload
    ''' midway through setup.
    ''' </summary>
    Private blnIsVoucherMonth As Boolean
    Private blnIsVoucherYear As Boolean
    Private blnIsVoucherType As Boolean
    Private blnIsSearchType As Boolean
    ''' <summary>
    ''' Read from the shared mDateWorking when the form is constructed and used as the initial month
    ''' and year selection. mShowForm later changes mDateWorking, which affects forms created after
    ''' that.
    ''' </summary>
    Private year As Integer = mDateWorking.Year
    Private month As Integer = mDateWorking.Month
    ''' <summary>
    ''' Grid selection colour saved at load so the CurrentCellChanged handlers can restore it after
    ''' showing LightGray on the Number column.
    ''' </summary>
    Private oldBackColor As Color
    ''' <summary>
    ''' Stays empty, and this empty value is what Load passes to mSetRightForm.
    ''' </summary>
    Dim strMenuCode As String = String.Empty

    ''' <summary>
    ''' Parameterless constructor; leaves intTransTypeID, strTransType and intVoucherType at their
    ''' defaults.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Call mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal TransTypeID As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Call mCloseOnEscape(Me)
        intTransTypeID = TransTypeID
    End Sub

    ''' <summary>
    ''' Sets strTransType and intVoucherType after the field initializers have already run, so the
    ''' list fields copied from strTransType keep their empty value.
    ''' </summary>
    Public Sub New(ByVal table As String, ByVal voucherType As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Call mCloseOnEscape(Me)
        strTransType = table
        intVoucherType = voucherType
    End Sub

#Region "Forms Events"

    '
    '-----------------------------------------------------------------------------------
    '   Forms Events
    '-----------------------------------------------------------------------------------
    '

    Private Sub frmHistoryVoucher_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call mSetRightForm(Me, strMenuCode)
            Call mFillTitleControl(Me, mStrLang)

            ' Captured before any CurrentCellChanged handler can overwrite SelectionBackColor.
            Me.oldBackColor = dgMaster.DefaultCellStyle.SelectionBackColor

            ' The three filter combos must be filled and their flags set before LoadCboSearch,
            ' whose guard needs the month, year and type flags all True. The selection changes
            ' made while filling happen with blnIsVoucherType still False, so the explicit call
            ' below is what first fills the master grid.
            Call GetMonth()
            Call GetYear()
            Call GetVoucherType()
            Call GetSearchType()
            Call LoadCboSearch(Me.cboVoucherType.SelectedValue)
            Me.dgDetail.ReadOnly = True
            Me.dgMaster.ReadOnly = True

        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds twelve items whose value is the month number and whose two texts are the two
    ''' rightmost characters of conMonth followed by that number.
    ''' </summary>
    Private Sub GetMonth()
        Try
            Me.blnIsVoucherYear = False
            Dim i As Integer = 1
            Dim strMonth As String = String.Empty

            Dim array As New ArrayList
            For i = 1 To 12
                ' For i = 11 the text is "11" whatever conMonth holds; for i = 1 the first
                ' character comes from the end of conMonth.
                strMonth = Strings.Right(conMonth & i.ToString, 2)
                Dim objMonth As New ObjectForComboBox(i, strMonth.ToString, strMonth.ToString)
                array.Add(objMonth)
            Next

            Call mLoadComboBox(Me.cboMonth, array, "ValueMember", "TextVN", "TextEN")
            ' The flag is set before SelectedValue, so the resulting SelectedIndexChanged reaches
            ' LoadCboSearch. That call still fetches nothing on first load because
            ' blnIsVoucherType is False.
            Me.blnIsVoucherMonth = True
            Me.cboMonth.SelectedValue = Me.month.ToString()
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    Private Sub GetYear()
        Try
            Me.blnIsVoucherYear = False
            Dim i As Integer = 2009
            Dim array As New ArrayList
            ' Adds one item per year from mIntStartYearReport to mIntEndYearReport inclusive; if
            ' the start is greater than the end the list is empty.
            For i = mIntStartYearReport To mIntEndYearReport
                Dim objYear As New ObjectForComboBox(i.ToString, i.ToString, i.ToString)
                array.Add(objYear)
            Next

            Call mLoadComboBox(Me.cboYear, array, "ValueMember", "TextVN", "TextEN")
            ' As with the month, the flag is True before the selection is set, so the change
            ' handler runs but the type flag still blocks the query.
            Me.blnIsVoucherYear = True
            Me.cboYear.SelectedValue = Me.year.ToString()
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    Private Sub GetVoucherType()
        Try
            Me.blnIsVoucherType = False
            Dim i As Integer = 2009
            Dim array As New ArrayList
            ' The first item is the All entry. Its value is listAllString, an empty string, which
            ' LoadCboSearch maps to HistoryVoucherBus.ListAll.
            Dim objVoucherType As New ObjectForComboBox(listAllString, "Tất cả", "")
            array.Add(objVoucherType)

            ' Each following item pairs a table-name key with its voucher-type and voucher-code
            ' constants; the order here is the order shown in the combo box.
            objVoucherType = New ObjectForComboBox(listReceiptString, conVoucherTypeReceiptHasModify, conVoucherCodeReceiptHasModify)
            array.Add(objVoucherType)

            objVoucherType = New ObjectForComboBox(listPaymentString, conVoucherTypePaymentHasModify, conVoucherCodePaymentHasModify)
            array.Add(objVoucherType)

            objVoucherType = New ObjectForComboBox(listImportString, conVoucherTypeImportHasModify, conVoucherCodeImportHasModify)
            array.Add(objVoucherType)

            objVoucherType = New ObjectForComboBox(listExportString, conVoucherTypeExportHasModify, conVoucherCodeExportHasModify)
            array.Add(objVoucherType)

            objVoucherType = New ObjectForComboBox(listOrderString, conVoucherTypeOrderHasModify, conVoucherCodeOrder)
            array.Add(objVoucherType)

            objVoucherType = New ObjectForComboBox(listAddDebitVendorString, conVoucherTypeAddDebitVendorHasModify, conVoucherCodeAddDebitVendorHasModify)
            array.Add(objVoucherType)

            objVoucherType = New ObjectForComboBox(listAddDebitCustomerString, conVoucherTypeAddDebitCustomerHasModify, conVoucherCodeAddDebitCustomerHasModify)
            array.Add(objVoucherType)

            objVoucherType = New ObjectForComboBox(listSaleReturnString, conVoucherTypeSaleReturnHasModify, conVoucherCodeSaleReturnHasModify)
            array.Add(objVoucherType)

            objVoucherType = New ObjectForComboBox(listExportVendorString, conVoucherTypeExportVendorHasModify, conVoucherCodeExportVendorHasModify)
            array.Add(objVoucherType)

            Call mLoadComboBox(Me.cboVoucherType, array, "ValueMember", "TextVN", "TextEN")

            ' From here on, a change in cboVoucherType reloads the master grid.
            Me.blnIsVoucherType = True

        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboSearch with five search modes. Unlike the other fillers it has no Try block, so an
    ''' exception here reaches the Catch of the Load handler.
    ''' </summary>
    Private Sub GetSearchType()
        Dim array As New ArrayList
        Me.blnIsSearchType = False
        Dim objSearch As New ObjectForComboBox(listFullForSearching, SearchFullCd, SearchFullEn)
        array.Add(objSearch)

        objSearch = New ObjectForComboBox(listDateForSearching, SearchByDateCd, SearchByDateEn)
        array.Add(objSearch)

        objSearch = New ObjectForComboBox(listCustomerForSearching, SearchByCustomerCd, SearchByCustomerEn)
        array.Add(objSearch)

        objSearch = New ObjectForComboBox(listMoneyForSearching, SearchByMoneyCd, SearchByMoneyEn)
        array.Add(objSearch)

        objSearch = New ObjectForComboBox(listUserForSearching, SearchUserCd, SearchUserEn)
        array.Add(objSearch)

        Call mLoadComboBox(Me.cboSearch, array, "ValueMember", "TextVN", "TextEN")
        Me.blnIsSearchType = True
    End Sub

    ''' <summary>
    ''' Reloads the master grid for the selected month, year and voucher type; TypeSearch is a
    ''' voucher-type key, not a search mode. Example: with the All item selected, TypeSearch is
    ''' empty, which equals listAllString, so ListAll(month, year) runs.
    ''' </summary>
    Private Sub LoadCboSearch(ByVal TypeSearch As String)
        Dim intMonth As Integer
        Dim intYear As Integer
        Dim dt As DataTable
        Try
            ' If any of the three flags is False nothing is fetched, but the grid is still rebound
            ' below to whatever dataSource already holds.
            If Me.blnIsVoucherMonth And Me.blnIsVoucherYear And Me.blnIsVoucherType Then
                intMonth = CInt(Me.cboMonth.SelectedValue)
                intYear = CInt(Me.cboYear.SelectedValue)
                dt = CType(Me.dgDetail.DataSource, DataTable)
                ' Clearing the detail rows keeps the detail grid from showing records of a master
                ' row from the list being replaced.
                If dt IsNot Nothing Then
                    dt.Rows.Clear()
                End If

                ' A key matching no case leaves dataSource unchanged.
                Select Case TypeSearch
                    Case listAllString
                        dataSource = HistoryVoucherBus.ListAll(intMonth, intYear)
                    Case listPaymentString
                        dataSource = HistoryVoucherBus.ListPayment(intMonth, intYear)
                    Case listExportString
                        dataSource = HistoryVoucherBus.ListExport(intMonth, intYear)
                    Case listOrderString
                        dataSource = HistoryVoucherBus.ListOrder(intMonth, intYear)
                    Case listImportString
                        dataSource = HistoryVoucherBus.ListImport(intMonth, intYear)
                    Case listReceiptString
                        dataSource = HistoryVoucherBus.ListReceipt(intMonth, intYear)
                    Case listAddDebitVendorString
                        dataSource = HistoryVoucherBus.ListAddDebitVendor(intMonth, intYear)
                    Case listAddDebitCustomerString
                        dataSource = HistoryVoucherBus.ListAddDebitCustomer(intMonth, intYear)
                    Case listSaleReturnString
                        dataSource = HistoryVoucherBus.ListSaleReturn(intMonth, intYear)
                    Case listExportVendorString
                        dataSource = HistoryVoucherBus.ListExportVendor(intMonth, intYear)
                End Select
            End If

            ' Turned off so only the grid's own defined columns show, rather than one column per
            ' table column.
            Me.dgMaster.AutoGenerateColumns = False
            Me.dgMaster.DataSource = dataSource

        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Overload that loads the modification records of one voucher, identified by its root ID and
    ''' source table name, into the detail grid; called from dgMaster_CurrentCellChanged.
    ''' </summary>
    Private Sub LoadCboSearch(ByVal rootObjectID As String, ByVal nameTable As String)
        Try
            Dim dt As New DataTable

            dt = HistoryVoucherBus.ListVoucherModifyByRootID_TableName(rootObjectID, nameTable)
            Me.dgDetail.AutoGenerateColumns = False
            Me.dgDetail.DataSource = dt

        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        '------------------------------------------------------------------------------------------
        ' Close this form
        '------------------------------------------------------------------------------------------
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by all three search boxes: Enter runs the search and Up moves focus back to the
    ''' search-mode combo.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchAmount.KeyDown, txtSearchDate.KeyDown, txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            Me.cboSearch.Focus()
        End If

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call SearchVoucher()
    End Sub

    ''' <summary>
    ''' If the visible input box is blank, the reload alone is the result, so an empty search shows
    ''' every voucher of the month. Otherwise matching rows of dataSource are imported into an empty
    ''' copy, and that copy becomes the grid's source. dataSource itself stays unfiltered for the
    ''' next search.
    ''' </summary>
    Private Sub SearchVoucher()
        Dim rowDetail As DataRow
        Dim rowMaster As DataRow()
        Dim typeSearch As String
        Dim dt As DataTable

        Try
            ' Appending String.Empty turns a Nothing SelectedValue into an empty string, which
            ' then matches the empty-valued Case branches below.
            typeSearch = Me.cboSearch.SelectedValue & String.Empty

            'Nguoi su dung go vao Text thi goi ham search

            If Me.txtSearch.Visible And Me.txtSearch.Text.Trim = String.Empty Then
                LoadCboSearch(Me.cboVoucherType.SelectedValue)
                Return
            ElseIf Me.txtSearchAmount.Visible And Me.txtSearchAmount.Text.Trim = String.Empty Then
                LoadCboSearch(Me.cboVoucherType.SelectedValue)
                Return
            ElseIf Me.txtSearchDate.Visible And Me.txtSearchDate.Text.Trim = String.Empty Then
                LoadCboSearch(Me.cboVoucherType.SelectedValue)
                Return
            End If

            ' Reloading first makes the filter run against current data for the selected month,
            ' year and type.
            LoadCboSearch(Me.cboVoucherType.SelectedValue)

            ' Copy followed by Clear gives an empty table with the same columns for ImportRow. If
            ' no list has been loaded, dataSource is Nothing and the Catch shows the exception.
            dt = dataSource.Copy

            dt.Rows.Clear()

            Select Case typeSearch
                Case listFullForSearching

                    ' Single quotes are doubled so the text stays inside the filter's string
                    ' literal; e.g. O'Hara becomes O''Hara. The surrounding % signs make LIKE a
                    ' substring match on the Number column.
                    rowMaster = dataSource.Select("Number like '%" & Me.txtSearch.Text.Replace("'", "''") & "%'")

                    For Each rowDetail In rowMaster
                        dt.ImportRow(rowDetail)
                    Next

                    Me.dgMaster.AutoGenerateColumns = False
                    Me.dgMaster.DataSource = dt

                Case listDateForSearching
                    ' If the text is not a date, the grid keeps the unfiltered list loaded above.
                    If IsDate(Me.txtSearchDate.Text) Then
                        rowMaster = dataSource.Select("Date2_details like '%" & Me.txtSearchDate.Text.Replace("'", "''") & "%'")

                        For Each rowDetail In rowMaster
                            dt.ImportRow(rowDetail)
                        Next

                        Me.dgMaster.AutoGenerateColumns = False
                        Me.dgMaster.DataSource = dt
                    End If

                Case listCustomerForSearching

                    rowMaster = dataSource.Select("ObjectName like '%" & Me.txtSearch.Text.Replace("'", "''") & "%'")

                    For Each rowDetail In rowMaster
                        dt.ImportRow(rowDetail)
                    Next
                    Me.dgMaster.AutoGenerateColumns = False
                    Me.dgMaster.DataSource = dt
                Case listMoneyForSearching
                    ' Exact comparison rather than a substring match, so the typed amount must
                    ' equal the Amount value.
                    rowMaster = dataSource.Select("Amount = '" & Me.txtSearchAmount.Text.Replace("'", "''") & "'")

                    For Each rowDetail In rowMaster
                        dt.ImportRow(rowDetail)
                    Next

                    Me.dgMaster.AutoGenerateColumns = False
                    Me.dgMaster.DataSource = dt
                ' listMoneyEnForSearching and listUserEnForSearching are empty, so these branches
                ' catch an empty search mode and leave the reloaded list unfiltered.
                Case listMoneyEnForSearching
                    Return
                Case listUserForSearching
                    ' The user search mode filters on UserID, not on the Voucher_Desc_1 value that
                    ' identifies the mode.
                    rowMaster = dataSource.Select("UserID like '%" & Me.txtSearch.Text.Replace("'", "''") & "%'")

                    For Each rowDetail In rowMaster
                        dt.ImportRow(rowDetail)
                    Next

                    Me.dgMaster.AutoGenerateColumns = False
                    Me.dgMaster.DataSource = dt
                Case listUserEnForSearching
                    Return
            End Select

        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the master list whenever the voucher type changes, once filling is done.
    ''' </summary>
    Private Sub cboVoucherType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVoucherType.SelectedIndexChanged
        Try
            If Me.blnIsVoucherType Then
                Dim catID As String = Me.cboVoucherType.SelectedValue

                LoadCboSearch(catID)

            End If

        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Month and year changes reload with the currently selected voucher type. The reload stays
    ''' skipped inside LoadCboSearch until all three flags are True.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        Try
            If Me.blnIsVoucherMonth Then
                Dim catID As String = Me.cboVoucherType.SelectedValue
                LoadCboSearch(catID)
            End If
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    Private Sub cboYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        Try
            If Me.blnIsVoucherYear Then
                Dim catID As String = Me.cboVoucherType.SelectedValue
                LoadCboSearch(catID)
            End If
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus to whichever input box the current search mode shows.
    ''' </summary>
    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.txtSearch.Visible Then
                Me.txtSearch.Focus()
            ElseIf Me.txtSearchAmount.Visible Then
                Me.txtSearchAmount.Focus()
            ElseIf Me.txtSearchDate.Visible Then
                Me.txtSearchDate.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows one input box for the chosen search mode. The date or amount box takes txtSearch's
    ''' position and size, so the three boxes share one spot.
    ''' </summary>
    Private Sub cboSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        If Me.blnIsSearchType Then
            Try
                Dim strSelectedValue As String = Me.cboSearch.SelectedValue & String.Empty
                Select Case strSelectedValue

                    ' An empty value matches here through listUserEnForSearching, so with no mode
                    ' selected the plain text box is shown.
                    Case listFullForSearching, listCustomerForSearching, listUserForSearching, listUserEnForSearching
                        Me.txtSearch.Visible = True
                        Me.txtSearchDate.Visible = False
                        Me.txtSearchAmount.Visible = False

                    Case listDateForSearching
                        Me.txtSearchDate.Size = Me.txtSearch.Size
                        Me.txtSearchDate.Location = Me.txtSearch.Location
                        ' Pre-filled with today's date, converted to text in the current culture's
                        ' format.
                        Me.txtSearchDate.Text = Now.Date
                        Me.txtSearchDate.Visible = True
                        Me.txtSearch.Visible = False
                        Me.txtSearchAmount.Visible = False

                    Case listMoneyForSearching, listMoneyEnForSearching
                        Me.txtSearchAmount.Size = Me.txtSearch.Size
                        Me.txtSearchAmount.Location = Me.txtSearch.Location
                        ' Cleared so an amount from an earlier search is not reused.
                        Me.txtSearchAmount.Text = String.Empty
                        Me.txtSearchAmount.Visible = True
                        Me.txtSearch.Visible = False
                        Me.txtSearchDate.Visible = False
                End Select

            Catch ex As Exception
                Call mShowException(ex)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Clicking the content of a column named number, in any letter case, opens the voucher behind
    ''' that row. The grid's current row index is used directly as an index into the bound table's
    ''' Rows.
    ''' </summary>
    Private Sub dgMaster_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMaster.CellContentClick
        Dim ColName As String = Me.dgMaster.Columns(e.ColumnIndex).Name
        If ColName.ToLower = "number" Then
            Dim row As DataRow
            row = CType(Me.dgMaster.DataSource, DataTable).Rows(Me.dgMaster.CurrentCell.RowIndex)
            Call mShowForm(row, ColName)
        End If
    End Sub

    Private Sub dgMaster_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMaster.CurrentCellChanged
        ' CurrentCell can be Nothing, e.g. while the grid is rebound, and there is then no row to
        ' read.
        If Me.dgMaster.CurrentCell Is Nothing Then Return

        Dim ColName As String = Me.dgMaster.Columns(Me.dgMaster.CurrentCell.ColumnIndex).Name
        If ColName.ToLower = "number" Then
            ' LightGray marks the Number cell; any other column gets back the colour saved at
            ' load.
            Me.dgMaster.DefaultCellStyle.SelectionBackColor = Color.LightGray
        Else
            Me.dgMaster.DefaultCellStyle.SelectionBackColor = Me.oldBackColor
        End If

        Dim row As DataRow
        row = CType(Me.dgMaster.DataSource, DataTable).Rows(Me.dgMaster.CurrentCell.RowIndex)

        ' ID and TableName together identify the voucher whose modification records fill the
        ' detail grid; NumberVoucher goes to the label.
        Dim rootObjectID As String = row("ID")
        Dim nameTable As String = row("TableName")

        Me.lblNumberVoucher_value.Text = row("NumberVoucher")

        Call LoadCboSearch(rootObjectID, nameTable)

    End Sub

    ''' <summary>
    ''' Works like the master grid's handler, but uses the detail row's own TableName, ID and date.
    ''' </summary>
    Private Sub dgDetail_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellContentClick

        Dim ColName As String = Me.dgDetail.Columns(e.ColumnIndex).Name
        If ColName.ToLower = "number" Then
            Dim row As DataRow
            row = CType(Me.dgDetail.DataSource, DataTable).Rows(Me.dgDetail.CurrentCell.RowIndex)
            Call mShowForm(row, ColName)
        End If
    End Sub

    Private Sub dgDetail_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDetail.CurrentCellChanged
        If Me.dgDetail.CurrentCell Is Nothing Then Return

        Dim ColName As String = Me.dgDetail.Columns(Me.dgDetail.CurrentCell.ColumnIndex).Name
        If ColName.ToLower = "number" Then
            Me.dgDetail.DefaultCellStyle.SelectionBackColor = Color.LightGray
        Else
            Me.dgDetail.DefaultCellStyle.SelectionBackColor = Me.oldBackColor
        End If
    End Sub

    ''' <summary>
    ''' Opens the entry form for the row's voucher type and loads the voucher with the row's ID. The
    ''' locals strMenuCode, strTransType, intVoucherType and retID hide the form fields of the same
    ''' names, so those fields are not changed.
    ''' </summary>
    Private Sub mShowForm(ByVal row As DataRow, ByVal colName As String)
        Try
            Dim strMenuCode As String = String.Empty
            Dim strTransType As String = row("TableName") & String.Empty
            ' A DBNull voucher code or date makes the conversion throw, and the Catch shows the
            ' exception.
            Dim intVoucherType As Integer = row(conVoucherCode)
            Dim retID As String = row("ID") & String.Empty

            ' Sets the shared working date to the voucher's date before the target form is
            ' created.
            mDateWorking = row(conVoucherDate)

            ' The table name is lower-cased before comparison, so a constant matches only if it is
            ' written in lower case; a name matching no case opens nothing.
            Select Case strTransType.ToLower
                Case conTableNameReceipt
                    strMenuCode = conMenuCodeReceipt
                    ' Every branch follows the same steps. It looks up the menu entry by command
                    ' code, builds the form with that entry's itemID and sets strHistory to
                    ' conHistoryDetail. It then shows the form under this form's parent and loads
                    ' the voucher by ID.
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmReceipt As New frmReceipt(objMenu.itemID & String.Empty)
                    _frmReceipt.strHistory = conHistoryDetail
                    Call mShowMDI(_frmReceipt, Me.ParentForm)
                    _frmReceipt.loadInfo(retID)
                Case conTableNamePayment
                    strMenuCode = conMenuCodePayment
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmPayment As New frmPayment(objMenu.itemID & String.Empty)
                    _frmPayment.strHistory = conHistoryDetail
                    Call mShowMDI(_frmPayment, Me.ParentForm)
                    _frmPayment.LoadInfo(retID)
                Case conTableNameImport
                    strMenuCode = conMenuCodeImport
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmImport As New frmImport(objMenu.itemID & String.Empty)
                    _frmImport.strHistory = conHistoryDetail
                    Call mShowMDI(_frmImport, Me.ParentForm)
                    _frmImport.LoadInfo(retID)
                Case conTableNameExport
                    strMenuCode = conMenuCodeExport
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmExport As New frmExport(objMenu.itemID & String.Empty)
                    _frmExport.strHistory = conHistoryDetail
                    Call mShowMDI(_frmExport, Me.ParentForm)
                    _frmExport.LoadInfo(retID)
                Case conTableNameAddDebitVendor
                    strMenuCode = conMenuCodeAddDebitVendor
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmAddDebitVendor As New frmAddDebitVendor(objMenu.itemID & String.Empty)
                    _frmAddDebitVendor.strHistory = conHistoryDetail
                    Call mShowMDI(_frmAddDebitVendor, Me.ParentForm)
                    _frmAddDebitVendor.loadInfo(retID)
                Case conTableNameAddDebitCustomer
                    strMenuCode = conMenuCodeAddDebitCustomer
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmAddDebitCustomer As New frmAddDebitCustomer(objMenu.itemID & String.Empty)
                    _frmAddDebitCustomer.strHistory = conHistoryDetail
                    Call mShowMDI(_frmAddDebitCustomer, Me.ParentForm)
                    _frmAddDebitCustomer.loadInfo(retID)
                Case conTableNameOrder
                    strMenuCode = conMenuCodeOrder
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmOrder As New frmOrder(objMenu.itemID & String.Empty)
                    _frmOrder.strHistory = conHistoryDetail
                    Call mShowMDI(_frmOrder, Me.ParentForm)
                    _frmOrder.LoadInfo(retID)
                Case conTableNameSaleReturn
                    strMenuCode = conMenuCodeSaleReturn
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmSaleReturn As New frmSaleReturn(objMenu.itemID & String.Empty)
                    _frmSaleReturn.strHistory = conHistoryDetail
                    Call mShowMDI(_frmSaleReturn, Me.ParentForm)
                    _frmSaleReturn.LoadInfo(retID)
                Case conTableNameExportVendor
                    strMenuCode = conMenuCodeExportVendor
                    Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strMenuCode)
                    Dim _frmExportVendor As New frmExportVendor(objMenu.itemID & String.Empty)
                    _frmExportVendor.strHistory = conHistoryDetail
                    Call mShowMDI(_frmExportVendor, Me.ParentForm)
                    _frmExportVendor.LoadInfo(retID)
            End Select

        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub

#End Region

End Class
