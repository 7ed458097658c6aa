' Lists the vouchers deleted in a chosen month and year, lets the user open one in its own form,
' and restores a selected one. On load, the month, year, voucher-type and search-type combo boxes
' are filled in order, and then LoadData picks one RecoverVoucherDeletedBus list method by the
' voucher-type value and binds the returned table to dgMaster. SearchData reloads that table and
' binds a filtered copy of it in its place. The recover button sends the selected row's id and
' table name to the business tier and removes the row from whatever table the grid is bound to.
' The four mIsLoad flags are the shared state that keeps the SelectedIndexChanged handlers from
' querying while the combo boxes are still being filled.
Imports EntityTier
Imports BussinessTier
Imports SMmodule
Public Class frmRecoverVoucherDeleted
    Public retID As String = String.Empty
    Private mTransTypeID_X As Integer
    ''' <summary>
    ''' Holds the table most recently returned by LoadData. If a LoadData call runs no query,
    ''' because its guard fails or the voucher type matches no case, this keeps the previous result
    ''' or stays Nothing.
    ''' </summary>
    Private mTable As System.Data.DataTable
    Private mTableXRef As String = String.Empty
    Private mTransTypeID As Integer

    ''' <summary>
    ''' These resource strings serve as combo-box item values and as Select Case labels in LoadData,
    ''' SearchData, SearchByType and DisplayRowData. Matching therefore depends on SelectedValue
    ''' equalling these exact strings.
    ''' </summary>
    Private SelectPaymentVoucher As String = ResourcesVN.GetObject439236799
    Private SelectReceiptVoucher As String = ResourcesVN.GetObject439225896
    Private SelectImportVoucher As String = ResourcesVN.GetObject439225875
    Private SelectExportVoucher As String = ResourcesVN.GetObject439225860
    Private SelectOrderVoucher As String = ResourcesVN.GetObject439225846
    Private SalesInvoice As String = ResourcesVN.GetObject439236489
    Private SelectOtherVoucher As String = ResourcesVN.GetObject439225833
    Private VoucherTypeIsAllString As String = ResourcesVN.GetObject439225809
    Private VoucherTypeIsReceiptString As String = ResourcesVN.GetObject439225938
    Private VoucherTypeIsPaymentString As String = ResourcesVN.GetObject439226008
    Private SelectInternalBankWithDraw As String = ResourcesVN.GetObject439225787
    Private SelectInternalTransfer As String = ResourcesVN.GetObject439224491
    Private VoucherTypeIsImportString As String = ResourcesVN.GetObject439235745
    Private VoucherTypeIsExportString As String = ResourcesVN.GetObject439221234
    Private VoucherTypeisOrder As String = ResourcesVN.GetObject439226060
    Private AddDebitVendor As String = ResourcesVN.GetObject439224476
    Private AddDebitCustomer As String = ResourcesVN.GetObject439224452
    Private SaleReturnProduct As String = ResourcesVN.GetObject439224430
    Private VoucherTypeisExportVendor As String = ResourcesVN.GetObject439224402
    Private SelectReLoadProductList As String = ResourcesVN.GetObject439224392
    Private CreateBudget As String = ResourcesVN.GetObject439224620
    Private CreateTransferCash As String = ResourcesVN.GetObject439224609

    ''' <summary>
    ''' Each flag is False while its combo box is being filled, so that its SelectedIndexChanged
    ''' handler skips reloading. LoadData also needs the month, year and voucher-type flags all True
    ''' before it queries.
    ''' </summary>
    Private mIsLoadMonth As Boolean = False
    Private mIsLoadYear As Boolean = False
    Private mIsLoadVoucherType As Boolean = False
    Private mIsLoadSearchType As Boolean = False

    ''' <summary>
    ''' Field initializers run when the form is created, so these take mDateWorking as it is at that
    ''' moment. A later assignment to mDateWorking in DisplayRowData does not change them.
    ''' </summary>
    Private mMonthWorking As Integer = mDateWorking.Month
    Private mYearWorking As Integer = mDateWorking.Year
    ''' <summary>
    ''' Holds the grid's own selection colour, captured on load so that dgMaster_CurrentCellChanged
    ''' can restore it after switching to light gray.
    ''' </summary>
    Private gdefcolor As System.Drawing.Color
    Private mVoucherTypeName_X As String = String.Empty

    Public Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Stores TransTypeID in mTransTypeID_X. Nothing else is set beyond what the parameterless
    ''' constructor does.
    ''' </summary>
    Public Sub New(ByVal TransTypeID As Integer)
        InitializeComponent()
        mCloseOnEscape(Me)
        mTransTypeID_X = TransTypeID
    End Sub
    ''' <summary>
    ''' Keeps table and voucherType in mTableXRef and mTransTypeID.
    ''' </summary>
    Public Sub New(ByVal table As String, ByVal voucherType As Integer)
        InitializeComponent()
        mCloseOnEscape(Me)
        mTableXRef = table
        mTransTypeID = voucherType
    End Sub

    ''' <summary>
    ''' The order of steps matters here. The selection colour is saved before any cell change can
    ''' alter it, and the three combo boxes that LoadData reads are filled before the explicit
    ''' LoadData call. The grid is made read-only last. An exception anywhere goes to mShowException
    ''' and skips the remaining steps.
    ''' </summary>
    Private Sub frmRecoverVoucherDeleted_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            mSetRightForm(Me, mVoucherTypeName_X)
            mFillTitleControl(Me, mStrLang)
            gdefcolor = dgMaster.DefaultCellStyle.SelectionBackColor
            LoadMonth()
            LoadYear()
            LoadVoucherType()
            LoadSearchType()
            LoadData(cboVoucherType.SelectedValue)
            dgMaster.ReadOnly = True
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds twelve items whose value is the month number i. Strings.Right keeps the last two
    ''' characters of the resource text joined to i. For months 10 to 12 that is the two digits
    ''' themselves; for months 1 to 9 it is the resource text's last character followed by the
    ''' digit.
    ''' </summary>
    Private Sub LoadMonth()
        Try

            mIsLoadYear = False
            Dim i As Integer = 1
            Dim j As String = String.Empty
            Dim itemMonth As EntityTier.ObjectForComboBox
            Dim aListMonth As New ArrayList
            For i = 1 To 12
                j = Strings.Right(ResourcesVN.GetObject439242749 & i.ToString, 2)
                itemMonth = New EntityTier.ObjectForComboBox(i, j.ToString, j.ToString)
                aListMonth.Add(itemMonth)
            Next
            mLoadComboBox(cboMonth, aListMonth, ResourcesVN.GetObject439230004, ResourcesVN.GetObject439247938, ResourcesVN.GetObject439247935)

            ' The flag is raised before SelectedValue is set, so the assignment can fire
            ' mLoadMonth. During form load, mIsLoadYear is still False at this point, so
            ' LoadData's guard skips the query and only binds the current mTable.
            mIsLoadMonth = True

            cboMonth.SelectedValue = mMonthWorking.ToString
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one item per year from mIntStartYearReport to mIntEndYearReport inclusive, with value
    ''' and text both set to the year string. If the start year is after the end year, the list is
    ''' empty. The 2009 initial value of y is overwritten by the loop.
    ''' </summary>
    Private Sub LoadYear()
        Try

            mIsLoadYear = False
            Dim y As Integer = 2009
            Dim itemYear As ObjectForComboBox
            Dim aListYear As New ArrayList
            For y = mIntStartYearReport To mIntEndYearReport
                itemYear = New EntityTier.ObjectForComboBox(y.ToString, y.ToString, y.ToString)
                aListYear.Add(itemYear)
            Next
            mLoadComboBox(cboYear, aListYear, ResourcesVN.GetObject439230004, ResourcesVN.GetObject439247938, ResourcesVN.GetObject439247935)

            ' Setting the working year below fires mLoadYear. mIsLoadVoucherType is still False at
            ' this point, so that LoadData call binds without querying.
            mIsLoadYear = True
            cboYear.SelectedValue = mYearWorking.ToString
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Offers ten voucher types, each valued by a string that is also a case label in LoadData.
    ''' Every item therefore maps to exactly one RecoverVoucherDeletedBus list method.
    ''' </summary>
    Private Sub LoadVoucherType()
        Try

            mIsLoadVoucherType = False
            Dim intYear As Integer = 2009

            Dim itemYear As ObjectForComboBox
            Dim aListYear As New ArrayList

            itemYear = New EntityTier.ObjectForComboBox(VoucherTypeIsAllString, ResourcesVN.GetObject439232392, ResourcesVN.GetObject439223434)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(VoucherTypeIsReceiptString, ResourcesVN.GetObject439223418, ResourcesVN.GetObject439223395)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(VoucherTypeIsPaymentString, ResourcesVN.GetObject439223393, ResourcesVN.GetObject439223354)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(VoucherTypeIsImportString, ResourcesVN.GetObject439223352, ResourcesVN.GetObject439223563)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(VoucherTypeIsExportString, ResourcesVN.GetObject439223560, ResourcesVN.GetObject439220458)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(VoucherTypeisOrder, ResourcesVN.GetObject439230686, ResourcesVN.GetObject439223515)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(AddDebitVendor, ResourcesVN.GetObject439223511, ResourcesVN.GetObject439223216)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(AddDebitCustomer, ResourcesVN.GetObject439223191, ResourcesVN.GetObject439223150)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(SaleReturnProduct, ResourcesVN.GetObject439223127, ResourcesVN.GetObject439198724)
            aListYear.Add(itemYear)

            itemYear = New EntityTier.ObjectForComboBox(VoucherTypeisExportVendor, ResourcesVN.GetObject439223329, ResourcesVN.GetObject439198710)
            aListYear.Add(itemYear)

            mLoadComboBox(cboVoucherType, aListYear, ResourcesVN.GetObject439230004, ResourcesVN.GetObject439247938, ResourcesVN.GetObject439247935)


            ' Raised only after mLoadComboBox, so a selection made while filling does not trigger
            ' a reload. The form's Load handler then calls LoadData itself.
            mIsLoadVoucherType = True


        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Offers five search modes whose values drive both SearchByType, which picks the input box,
    ''' and SearchData, which picks the filter. This method has no Try of its own, so an exception
    ''' here reaches the Load handler's catch and skips the first LoadData.
    ''' </summary>
    Private Sub LoadSearchType()
        Dim itemSearchType As EntityTier.ObjectForComboBox
        Dim aListSearchType As New ArrayList
        mIsLoadSearchType = False
        itemSearchType = New EntityTier.ObjectForComboBox(SelectPaymentVoucher, ResourcesVN.GetObject439223264, ResourcesVN.GetObject439223233)
        aListSearchType.Add(itemSearchType)
        itemSearchType = New EntityTier.ObjectForComboBox(SelectReceiptVoucher, ResourcesVN.GetObject439223977, ResourcesVN.GetObject439223961)
        aListSearchType.Add(itemSearchType)
        itemSearchType = New EntityTier.ObjectForComboBox(SelectImportVoucher, ResourcesVN.GetObject439223943, ResourcesVN.GetObject439223921)
        aListSearchType.Add(itemSearchType)
        itemSearchType = New EntityTier.ObjectForComboBox(SelectExportVoucher, ResourcesVN.GetObject439223894, ResourcesVN.GetObject439224083)
        aListSearchType.Add(itemSearchType)
        itemSearchType = New EntityTier.ObjectForComboBox(SalesInvoice, ResourcesVN.GetObject439224073, ResourcesVN.GetObject439224014)
        aListSearchType.Add(itemSearchType)
        mLoadComboBox(cboSearch, aListSearchType, ResourcesVN.GetObject439242741, ResourcesVN.GetObject439247938, ResourcesVN.GetObject439247935)
        ' Until this flag is set, SearchByType ignores selection changes, so the input boxes keep
        ' their designer visibility while the list is filled.
        mIsLoadSearchType = True
    End Sub

    ''' <summary>
    ''' Month and year are read from the combo boxes' SelectedValue through implicit conversion.
    ''' mVoucherType is compared with the voucher-type strings. The table is bound even when no
    ''' query runs, so the grid then shows the previous mTable, or nothing.
    ''' </summary>
    Private Sub LoadData(ByVal mVoucherType As String)

        Try
            If mIsLoadMonth = True And mIsLoadYear = True And mIsLoadVoucherType = True Then
                Dim mMonth As Integer = cboMonth.SelectedValue
                Dim mYear As Integer = cboYear.SelectedValue
                Select Case mVoucherType
                    Case VoucherTypeIsAllString
                        mTable = RecoverVoucherDeletedBus.ListAll(mMonth, mYear)
                    Case VoucherTypeIsPaymentString
                        mTable = RecoverVoucherDeletedBus.ListPayment(mMonth, mYear)
                    Case VoucherTypeIsExportString
                        mTable = RecoverVoucherDeletedBus.ListExport(mMonth, mYear)
                    Case VoucherTypeisOrder
                        mTable = RecoverVoucherDeletedBus.ListOrder(mMonth, mYear)
                    Case VoucherTypeIsImportString
                        mTable = RecoverVoucherDeletedBus.ListImport(mMonth, mYear)
                    Case VoucherTypeIsReceiptString
                        mTable = RecoverVoucherDeletedBus.ListReceipt(mMonth, mYear)
                    Case AddDebitVendor
                        mTable = RecoverVoucherDeletedBus.ListAddDebitVendor(mMonth, mYear)
                    Case AddDebitCustomer
                        mTable = RecoverVoucherDeletedBus.ListAddDebitCustomer(mMonth, mYear)
                    Case SaleReturnProduct
                        mTable = RecoverVoucherDeletedBus.ListSaleReturn(mMonth, mYear)
                    Case VoucherTypeisExportVendor
                        mTable = RecoverVoucherDeletedBus.ListExportVendor(mMonth, mYear)
                End Select

            End If

            ' With AutoGenerateColumns off, only the grid's predefined columns appear. This is set
            ' before DataSource so that no columns are added from the table schema.
            Me.dgMaster.AutoGenerateColumns = False
            Me.dgMaster.DataSource = mTable

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#Region "Searching"

    Private Sub btnSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSearch.Click

        Call SearchData()

    End Sub

    ''' <summary>
    ''' Always reloads first, so a filter applies to fresh data for the current month, year and
    ''' voucher type. A blank visible input box means no filter at all. Otherwise the matching rows
    ''' are copied into an emptied clone of mTable, and that clone is bound, which leaves mTable
    ''' itself whole.
    ''' </summary>
    Private Sub SearchData()
        Try
            Dim row As DataRow
            Dim dropTemp As DataRow()
            Dim val As String

            ' Appending String.Empty turns a Nothing SelectedValue into an empty string, which
            ' then matches no case below.
            val = cboSearch.SelectedValue & String.Empty

            ' Only the first visible box in this order is tested. A blank one returns with the
            ' unfiltered reload bound.
            If Me.txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
                LoadData(cboVoucherType.SelectedValue)
                Exit Sub
            ElseIf Me.txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                LoadData(cboVoucherType.SelectedValue)
                Exit Sub
            ElseIf Me.txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                LoadData(cboVoucherType.SelectedValue)
                Exit Sub
            End If

            LoadData(cboVoucherType.SelectedValue)

            Dim saveTable As Data.DataTable
            ' Copy brings both the schema and the rows, and the rows are cleared next, so
            ' ImportRow receives a table whose columns match. If mTable is still Nothing here,
            ' Copy throws and the catch reports it.
            saveTable = mTable.Copy

            saveTable.Rows.Clear()

            Select Case val
                Case SelectPaymentVoucher
                    ' Doubling single quotes keeps the typed text inside the quoted literal of the
                    ' DataTable.Select expression. For example, O'Neil becomes O''Neil.
                    dropTemp = mTable.Select(ResourcesVN.GetObject439223987 & txtSearch.Text.Replace("'", "''") & ResourcesVN.GetObject439247706)
                    For Each row In dropTemp
                        saveTable.ImportRow(row)
                    Next
                    Me.dgMaster.AutoGenerateColumns = False
                    Me.dgMaster.DataSource = saveTable
                    Exit Sub
                Case SelectReceiptVoucher
                    ' An unparsable date skips the filter, leaving the reloaded, unfiltered table
                    ' bound. A valid date is inserted as typed, with no quote escaping.
                    If IsDate(txtSearchDate.Text) Then
                        dropTemp = mTable.Select(ResourcesVN.GetObject439223720 & txtSearchDate.Text & ResourcesVN.GetObject439247706)
                        For Each row In dropTemp
                            saveTable.ImportRow(row)
                        Next
                        Me.dgMaster.AutoGenerateColumns = False
                        Me.dgMaster.DataSource = saveTable
                        Exit Sub
                    End If
                Case SelectImportVoucher
                    dropTemp = mTable.Select(ResourcesVN.GetObject439223692 & txtSearch.Text.Replace("'", "''") & ResourcesVN.GetObject439247706)
                    For Each row In dropTemp
                        saveTable.ImportRow(row)
                    Next
                    Me.dgMaster.AutoGenerateColumns = False
                    Me.dgMaster.DataSource = saveTable
                    Exit Sub
                Case SelectExportVoucher
                    ' A non-numeric amount skips the filter, leaving the reloaded table bound.
                    If IsNumeric(txtSearchAmount.Text) Then
                        ' Formatting with InvariantCulture writes a dot as the decimal separator,
                        ' which the Select expression needs. For example, 12,5 typed under a
                        ' comma-decimal culture becomes 12.5 through CDec and is written as 12.5.
                        dropTemp = mTable.Select(ResourcesVN.GetObject439223669 & CDec(txtSearchAmount.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ResourcesVN.GetObject439237049)
                        For Each row In dropTemp
                            saveTable.ImportRow(row)
                        Next
                        Me.dgMaster.AutoGenerateColumns = False
                        Me.dgMaster.DataSource = saveTable
                        Exit Sub
                    End If
                ' For these two modes the search returns right after the reload, so the full list
                ' stays bound.
                Case SelectOrderVoucher
                    Exit Sub
                Case SalesInvoice
                    dropTemp = mTable.Select(ResourcesVN.GetObject439223657 & txtSearch.Text.Replace("'", "''") & ResourcesVN.GetObject439247706)
                    For Each row In dropTemp
                        saveTable.ImportRow(row)
                    Next
                    Me.dgMaster.AutoGenerateColumns = False
                    Me.dgMaster.DataSource = saveTable
                    Exit Sub
                Case SelectOtherVoucher
                    Exit Sub
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The local mTable shadows the field. After a search, the grid is bound to the filtered copy,
    ''' so the row is removed from that copy only, and the field still holds it until the next
    ''' LoadData.
    ''' </summary>
    Private Sub btnRecoverVoucher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRecoverVoucher.Click
        Try
            If dgMaster.Rows.Count = 0 Then Exit Sub
            If dgMaster.CurrentCell Is Nothing Then Exit Sub

            Dim mTable As DataTable
            ' The implicit conversion throws if DataSource is not a DataTable. That exception is
            ' reported by the catch.
            mTable = dgMaster.DataSource
            If mTable Is Nothing Then Exit Sub

            Dim row As Integer
            row = dgMaster.CurrentCell.RowIndex

            ' The data row is taken from the grid row's bound item, so sorting the grid does not
            ' change which voucher is picked.
            Dim mRow As DataRow = CType(dgMaster.Rows(row).DataBoundItem, DataRowView).Row

            ' The id and table name are converted implicitly to String. A DBNull in either column
            ' throws before the confirmation appears.
            Dim mGuideId As String = mRow(ResourcesVN.GetObject439245341)
            Dim mTableName As String = mRow(ResourcesVN.GetObject439235761)

            ' The confirmation text joins resource strings around one column of the chosen row.
            ' The restore runs only when the answer is Yes.
            If mShowMessage(ResourcesVN.GetObject439198682, ResourcesVN.GetObject439242896, ResourcesVN.GetObject439198658 & mRow(ResourcesVN.GetObject439235726) & ResourcesVN.GetObject439243051, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                RecoverVoucherDeletedBus.RecoverVoucherByID_tableName(mGuideId, mTableName)
                ' Runs only after the restore call returns. If that call throws, the row stays
                ' listed and the error goes to mShowException. Remove drops the row outright
                ' rather than marking it Deleted, and AcceptChanges then commits any other pending
                ' edits in the table.
                mTable.Rows.Remove(mRow)
                mTable.AcceptChanges()
                dgMaster.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Changing the month reloads the list for the current voucher type. The call does nothing
    ''' beyond rebinding until all three LoadData flags are set.
    ''' </summary>
    Private Sub mLoadMonth(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        Try

            If mIsLoadMonth Then
                Dim voucherKind As String = cboVoucherType.SelectedValue
                LoadData(voucherKind)
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as mLoadMonth, gated on mIsLoadYear.
    ''' </summary>
    Private Sub mLoadYear(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        Try

            If mIsLoadYear Then
                Dim voucherKind As String = cboVoucherType.SelectedValue
                LoadData(voucherKind)
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as mLoadMonth, gated on mIsLoadVoucherType, so picking a voucher type swaps in
    ''' that type's list method.
    ''' </summary>
    Private Sub mLoadInfoType(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVoucherType.SelectedIndexChanged
        Try

            If mIsLoadVoucherType Then
                Dim voucherKind As String = cboVoucherType.SelectedValue
                LoadData(voucherKind)
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Handles cboSearch.KeyDown. Enter moves focus to whichever input box is visible, checked in
    ''' the order text, amount, date.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtSearch.Visible Then
                txtSearch.Focus()
            ElseIf txtSearchAmount.Visible Then
                txtSearchAmount.Focus()
            ElseIf txtSearchDate.Visible Then
                txtSearchDate.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows exactly one of the three input boxes for the chosen mode. The date and amount boxes
    ''' take txtSearch's size and location so that all three occupy the same slot. A value that
    ''' matches no case leaves visibility as it was.
    ''' </summary>
    Private Sub SearchByType(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        If mIsLoadSearchType = False Then Exit Sub
        Dim mSearchType As String


        Try

            mSearchType = cboSearch.SelectedValue & String.Empty
            Select Case mSearchType
                Case SelectPaymentVoucher, SelectImportVoucher, SalesInvoice, SelectOtherVoucher
                    Me.txtSearch.Visible = True
                    txtSearchDate.Visible = False
                    txtSearchAmount.Visible = False
                    Exit Sub

                Case SelectReceiptVoucher
                    txtSearchDate.Size = txtSearch.Size
                    txtSearchDate.Location = txtSearch.Location
                    ' Assigning the date to Text converts it with the current culture's format, so
                    ' SearchData's IsDate accepts the prefilled value.
                    txtSearchDate.Text = Now.Date
                    txtSearchDate.Visible = True

                    txtSearch.Visible = False

                    txtSearchAmount.Visible = False

                    Exit Sub
                ' Clearing the amount box makes SearchData treat it as blank and reload unfiltered
                ' until a number is typed.
                Case SelectExportVoucher, SelectOrderVoucher
                    txtSearchAmount.Size = txtSearch.Size
                    txtSearchAmount.Location = txtSearch.Location
                    txtSearchAmount.Text = String.Empty
                    txtSearchAmount.Visible = True

                    txtSearch.Visible = False

                    txtSearchDate.Visible = False
                    Exit Sub
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all three input boxes. Enter runs the search, and Up returns focus to the
    ''' search-type combo box. The key arguments passed on are ignored by btnSearch_Click.
    ''' </summary>
    Private Sub cboVoucher_cbo521_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown, txtSearchDate.KeyDown, txtSearchAmount.KeyDown
        With eventArgs
            If .KeyCode = Keys.Enter Then
                btnSearch_Click(eventSender, eventArgs)
            ElseIf .KeyCode = Keys.Up Then
                cboSearch.Focus()
            End If
        End With
    End Sub
    Private Sub dgMaster_CellContentClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMaster.CellContentClick
        Dim mSearchData As String = dgMaster.Columns(eventArgs.ColumnIndex).Name
        ' The column name is lowercased before the comparison, so only a lowercase resource string
        ' can ever match. Clicks in any other column do nothing.
        If mSearchData.ToLower = ResourcesVN.GetObject439223619 Then
            DisplayRowData(mSearchData)
        End If
    End Sub


    ''' <summary>
    ''' Switches the selection colour to light gray while the current cell is in the clickable
    ''' column, and restores gdefcolor otherwise.
    ''' </summary>
    Private Sub dgMaster_CurrentCellChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles dgMaster.CurrentCellChanged
        Try
            If dgMaster.CurrentCell Is Nothing Then Exit Sub
            If dgMaster.Rows.Count = 0 Then Exit Sub
            Dim _mSearchData As String = dgMaster.Columns(dgMaster.CurrentCell.ColumnIndex).Name
            If _mSearchData.ToLower = ResourcesVN.GetObject439223619 Then
                dgMaster.DefaultCellStyle.SelectionBackColor = Color.LightGray
            Else
                dgMaster.DefaultCellStyle.SelectionBackColor = gdefcolor
            End If
            dgMaster.Refresh()
            Dim mRow As DataRow
            Dim mVoucherID As String
            Dim _mTableName As String
            ' The implicit conversion throws if the grid is bound to something other than a
            ' DataTable. That exception is caught below.
            Dim mTable As DataTable = dgMaster.DataSource
            ' Maps the grid row index straight to a table row; this holds only while the grid
            ' keeps table order.
            mRow = mTable.Rows(dgMaster.CurrentCell.RowIndex)

            ' bypass error occur when execution deleted row
            If mRow.RowState = DataRowState.Deleted Then Exit Sub
            ' A missing column or a DBNull here throws, and the catch reports it.
            mVoucherID = mRow(ResourcesVN.GetObject439223605)
            _mTableName = mRow(ResourcesVN.GetObject439235761)

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the deleted voucher's own form. The row's table-name column selects the form, the
    ''' transaction type id narrows the import and export cases, and the row id is passed to
    ''' LoadInfo. In each branch, a menu item is looked up by a command resource, the form is built
    ''' with its itemID, strHistory is set, the form is passed to mShowMDI with this form's parent,
    ''' and only then is the voucher loaded.
    ''' </summary>
    Private Sub DisplayRowData(ByVal brandName As String)
        Dim itemCommnad As EntityTier.MenuEntity
        Dim _mGuideCode As String
        Dim _mTransTypeID As Integer
        Dim mRow As DataRow
        Dim mBrand As String
        Dim mVoucherID_f As String
        Try
            _mGuideCode = String.Empty

            If brandName.ToLower = ResourcesVN.GetObject439223619 Then
                ' The row comes from the grid row's bound item, so sorting the grid does not
                ' change which voucher opens.
                mRow = CType(dgMaster.Rows(dgMaster.CurrentCell.RowIndex).DataBoundItem, DataRowView).Row
                mBrand = mRow(ResourcesVN.GetObject439235761) & String.Empty
                _mTransTypeID = mRow(ResourcesVN.GetObject439223826)
                mVoucherID_f = mRow(ResourcesVN.GetObject439245341) & String.Empty

                ' Overwrites mDateWorking, which is not a field of this class, with the row's date
                ' before any form opens. A value that cannot be converted throws here, and no form
                ' is shown.
                mDateWorking = mRow(ResourcesVN.GetObject439223823)

                ' The table name is lowercased, so each case label must be lowercase to match. A
                ' name that matches no label opens nothing.
                Select Case mBrand.ToLower

                    Case VoucherTypeIsReceiptString
                        Dim frmReceipt As frmReceipt
                        _mGuideCode = ResourcesVN.GetObject439223803

                        itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                        frmReceipt = New frmReceipt(itemCommnad.itemID & String.Empty)
                        frmReceipt.strHistory = ResourcesVN.GetObject439223788
                        mShowMDI(frmReceipt, Me.ParentForm)
                        frmReceipt.loadInfo(mVoucherID_f)


                    Case VoucherTypeIsPaymentString
                        Dim frmPayment As frmPayment
                        _mGuideCode = ResourcesVN.GetObject439223770
                        itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                        frmPayment = New frmPayment(itemCommnad.itemID & String.Empty)
                        frmPayment.strHistory = ResourcesVN.GetObject439223788
                        mShowMDI(frmPayment, Me.ParentForm)
                        frmPayment.LoadInfo(mVoucherID_f)


                    Case VoucherTypeIsImportString

                        ' Only transaction type 1 opens a form. Types 2 and 3, and any other
                        ' value, fall through without action.
                        If _mTransTypeID = 1 Then
                            Dim frmImport As frmImport
                            _mGuideCode = ResourcesVN.GetObject439223755

                            itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                            frmImport = New frmImport(itemCommnad.itemID & String.Empty)
                            frmImport.strHistory = ResourcesVN.GetObject439223788
                            mShowMDI(frmImport, Me.ParentForm)
                            frmImport.LoadInfo(mVoucherID_f)
                        ElseIf _mTransTypeID = 2 Then
                        ElseIf _mTransTypeID = 3 Then
                        End If


                    Case VoucherTypeIsExportString

                        ' As with imports, only transaction type 1 opens the export form.
                        If _mTransTypeID = 1 Then
                            Dim frmExport As frmExport
                            _mGuideCode = ResourcesVN.GetObject439230992

                            itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                            frmExport = New frmExport(itemCommnad.itemID & String.Empty)
                            frmExport.strHistory = ResourcesVN.GetObject439223788
                            mShowMDI(frmExport, Me.ParentForm)
                            frmExport.LoadInfo(mVoucherID_f)
                        ElseIf _mTransTypeID = 2 Then
                        ElseIf _mTransTypeID = 3 Then
                        End If

                    ' Unlike the other cases, this label and the following ones come straight from
                    ' resource strings rather than from the fields, except for the order case.
                    Case ResourcesVN.GetObject439225761

                        Dim frmAddDebitVendor As frmAddDebitVendor
                        _mGuideCode = ResourcesVN.GetObject439249864
                        itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                        frmAddDebitVendor = New frmAddDebitVendor(itemCommnad.itemID & String.Empty)
                        frmAddDebitVendor.strHistory = ResourcesVN.GetObject439223788
                        mShowMDI(frmAddDebitVendor, Me.ParentForm)
                        frmAddDebitVendor.loadInfo(mVoucherID_f)

                    Case ResourcesVN.GetObject439225770
                        Dim frmAddDebitCustomer As frmAddDebitCustomer
                        _mGuideCode = ResourcesVN.GetObject439244419
                        itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                        frmAddDebitCustomer = New frmAddDebitCustomer(itemCommnad.itemID & String.Empty)
                        frmAddDebitCustomer.strHistory = ResourcesVN.GetObject439223788
                        mShowMDI(frmAddDebitCustomer, Me.ParentForm)
                        frmAddDebitCustomer.loadInfo(mVoucherID_f)

                    Case VoucherTypeisOrder
                        Dim frmOrder As frmOrder
                        _mGuideCode = ResourcesVN.GetObject439223739
                        itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                        frmOrder = New frmOrder(itemCommnad.itemID & String.Empty)
                        frmOrder.strHistory = ResourcesVN.GetObject439223788
                        mShowMDI(frmOrder, Me.ParentForm)
                        frmOrder.LoadInfo(mVoucherID_f)


                    Case ResourcesVN.GetObject439225734
                        Dim frmSaleReturn As frmSaleReturn
                        _mGuideCode = ResourcesVN.GetObject439222442
                        itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                        frmSaleReturn = New frmSaleReturn(itemCommnad.itemID & String.Empty)
                        frmSaleReturn.strHistory = ResourcesVN.GetObject439223788
                        mShowMDI(frmSaleReturn, Me.ParentForm)
                        frmSaleReturn.LoadInfo(mVoucherID_f)


                    Case ResourcesVN.GetObject439225694

                        Dim frmExportVendor As frmExportVendor
                        _mGuideCode = ResourcesVN.GetObject439219613
                        itemCommnad = MenuBus.GetItemByCommand(_mGuideCode)
                        frmExportVendor = New frmExportVendor(itemCommnad.itemID & String.Empty)
                        frmExportVendor.strHistory = ResourcesVN.GetObject439223788
                        mShowMDI(frmExportVendor, Me.ParentForm)
                        frmExportVendor.LoadInfo(mVoucherID_f)

                End Select
            End If
        Catch ex As Exception
            ' A failure in the menu lookup, in the form constructor or in LoadInfo lands here. A
            ' form already passed to mShowMDI stays open.
            mShowException(ex)
        End Try
    End Sub



End Class
