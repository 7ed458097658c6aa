' Searches export vendor vouchers and shows the result in dgResult. mSearch reads cboSearch,
' cboDeliveryStatus and the three search boxes. It passes intMonth, intYear, the current user id
' and sometimes the search text to an ExportVendorBus query, then binds the result. Searches with
' no type put the returned table straight into dtbVoucher. Searches with a type load the result
' into mExportVendors, pick matching rows with DataTable.Select, and copy them into the table
' dtbVoucher already holds, so they rely on an earlier assignment of dtbVoucher.
Imports BussinessTier
Imports EntityTier
Imports DataAccessTier
Imports SMmodule.SMmodule

Partial Public Class frmSearchVoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This table is bound to dgResult. The filtered branches reuse it, and the unfiltered branches
    ''' replace it.
    ''' </summary>
    ''' <summary>
    ''' This holds the unfiltered result that the filtered branches copy rows from.
    ''' </summary>
    Dim mExportVendors As DataTable
    ''' <summary>
    ''' These fields are the Case labels in mSearch. Their values must match the SelectedValue items
    ''' of cboSearch.
    ''' </summary>
    Dim mSearchByCode As String
    Dim mSearchByDate As String
    Dim mSearchByObjectName As String
    Dim mSearchByTotalAmount As String
    Dim mSearchByDetailAmount As String
    Dim mSearchByDescription As String
    Dim mSearchByDetailDescription As String

    ''' <summary>
    ''' Rebinds dgResult from the chosen search column, the text boxes and the type combo. Each
    ''' branch queries ExportVendorBus with intMonth, intYear and the current user id.
    ''' When a type is chosen, the rows are then narrowed to it.
    ''' </summary>
    Private Sub mSearch()
        ' Any exception from a query, from Select or from binding goes to mShowException. The grid
        ' keeps whatever dtbVoucher held at that point, and that table may already have been
        ' cleared.
        Try

            Dim mRowFilter As String = String.Empty
            ' Index 0 of cboDeliveryStatus means every type.
            If cboDeliveryStatus.SelectedIndex = 0 Then
                mRowFilter = String.Empty
            Else
                ' Concatenating String.Empty turns a Nothing SelectedValue into an empty string,
                ' so a combo with no value filters like index 0. For example, SelectedValue "A"
                ' later gives the expression Type='A'.
                mRowFilter = cboDeliveryStatus.SelectedValue & String.Empty
            End If
            ' The same concatenation turns a missing search column into an empty string before it
            ' reaches the Select Case below.
            Dim mSearchByColumnName As String = cboSearch.SelectedValue & String.Empty

            ' The three empty-box checks run in this order, and only the first visible, empty box
            ' applies. Each of them lists the whole period, narrowed only by type. Because of
            ' Trim, a box holding only blanks counts as empty.
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
                If mRowFilter = String.Empty Then
                    ' With no type filter, the returned table replaces dtbVoucher and is bound
                    ' to the grid directly.
                    dtbVoucher = ExportVendorBus.SearchAll(intMonth, intYear, SMmodule.SMmodule.mUserID)
                    ' AutoGenerateColumns is turned off before each binding so the grid keeps its
                    ' own defined columns instead of adding one for every column of the new table.
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Else
                    Dim mRows As DataRow()
                    mExportVendors = ExportVendorBus.SearchAll(intMonth, intYear, SMmodule.SMmodule.mUserID)
                    ' Select keeps the rows whose Type column equals the combo value. A type with
                    ' no rows leaves dtbVoucher, and so the grid, empty.
                    mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                    ' Clear and ImportRow refill the table already held in dtbVoucher rather
                    ' than making a new one. This needs dtbVoucher to already hold a table
                    ' whose columns match the search result.
                    dtbVoucher.Clear()
                    For Each mRow As DataRow In mRows
                        ' ImportRow adds a copy of each selected row to dtbVoucher, so the grid
                        ' does not share rows with mExportVendors.
                        dtbVoucher.ImportRow(mRow)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                End If

            ElseIf txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                If mRowFilter = String.Empty Then
                    dtbVoucher = ExportVendorBus.SearchAll(intMonth, intYear, SMmodule.SMmodule.mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Else
                    Dim mRows As DataRow()
                    mExportVendors = ExportVendorBus.SearchAll(intMonth, intYear, SMmodule.SMmodule.mUserID)
                    mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                    dtbVoucher.Clear()
                    For Each mRow As DataRow In mRows
                        dtbVoucher.ImportRow(mRow)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                End If
            ElseIf txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                If mRowFilter = String.Empty Then
                    dtbVoucher = ExportVendorBus.SearchAll(intMonth, intYear, SMmodule.SMmodule.mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                Else
                    Dim mRows As DataRow()
                    mExportVendors = ExportVendorBus.SearchAll(intMonth, intYear, SMmodule.SMmodule.mUserID)
                    mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                    dtbVoucher.Clear()
                    For Each mRow As DataRow In mRows
                        dtbVoucher.ImportRow(mRow)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtbVoucher
                End If

            Else
                ' The Case labels are fields, not constants, so they are compared at run time in
                ' order and the first equal one wins. If two fields hold the same value, the later
                ' Case is never reached. A column that matches none leaves the grid as it was.
                Select Case mSearchByColumnName
                    Case mSearchByCode
                        Dim mRows As DataRow()
                        If mRowFilter = String.Empty Then
                            ' Unlike the other cases, the code search always fetches the whole
                            ' period with SearchAll and filters on the client with a LIKE pattern
                            ' on the No column. For example, txtSearch "12" gives No like '%12%',
                            ' which keeps numbers such as 012 and 1204.
                            mExportVendors = ExportVendorBus.SearchAll(intMonth, intYear, SMmodule.SMmodule.mUserID)
                            ' dtbVoucher is cleared before Select runs, so if Select throws,
                            ' dtbVoucher stays empty while the error is shown.
                            dtbVoucher.Clear()
                            mRows = mExportVendors.Select("No like '%" & txtSearch.Text.Trim & "%'")
                            For Each mRow As DataRow In mRows
                                dtbVoucher.ImportRow(mRow)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        Else
                            mExportVendors = ExportVendorBus.SearchAll(intMonth, intYear, SMmodule.SMmodule.mUserID)
                            dtbVoucher.Clear()
                            ' The type condition is joined to the LIKE pattern in one Select
                            ' expression, so a row is copied only when both conditions hold.
                            mRows = mExportVendors.Select("No like '%" & txtSearch.Text.Trim & "%'" & "and Type='" & mRowFilter & "'")
                            For Each mRow As DataRow In mRows
                                dtbVoucher.ImportRow(mRow)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        End If

                    Case mSearchByDate
                        ' The date is read from txtSearchDate. Text that IsDate rejects leaves the
                        ' grid unchanged and shows no message.
                        If IsDate(txtSearchDate.Text) Then
                            If mRowFilter = String.Empty Then
                                ' The text IsDate accepted passes through mGetDateSQL before it
                                ' reaches SearchByDate. Any type filter is then applied to that
                                ' result the same way as in the empty-box branches.
                                dtbVoucher = ExportVendorBus.SearchByDate(intMonth, intYear, mGetDateSQL(txtSearchDate.Text), SMmodule.SMmodule.mUserID)
                                dgResult.AutoGenerateColumns = False
                                dgResult.DataSource = dtbVoucher
                            Else
                                Dim mRows As DataRow()
                                mExportVendors = ExportVendorBus.SearchByDate(intMonth, intYear, mGetDateSQL(txtSearchDate.Text), SMmodule.SMmodule.mUserID)
                                mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                                dtbVoucher.Clear()
                                For Each mRow As DataRow In mRows
                                    dtbVoucher.ImportRow(mRow)
                                Next
                                dgResult.AutoGenerateColumns = False
                                dgResult.DataSource = dtbVoucher
                            End If

                        End If
                    Case mSearchByObjectName
                        If mRowFilter = String.Empty Then
                            ' The counterparty name comes from txtSearch, not txtSearchDate.
                            dtbVoucher = ExportVendorBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, SMmodule.SMmodule.mUserID)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        Else
                            Dim mRows As DataRow()
                            ' The name match is done by the query, and only the narrowing by type
                            ' happens here with Select.
                            mExportVendors = ExportVendorBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            dtbVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                dtbVoucher.ImportRow(mRow)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        End If

                    Case mSearchByTotalAmount
                        If mRowFilter = String.Empty Then
                            ' Both amount searches read txtSearchAmount and pass it through
                            ' mGetNumBerSQL.
                            dtbVoucher = ExportVendorBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), SMmodule.SMmodule.mUserID)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        Else
                            Dim mRows As DataRow()
                            ' mGetNumBerSQL gets the same trimmed text in both branches, so the
                            ' filtered and unfiltered searches query the same amount.
                            mExportVendors = ExportVendorBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            dtbVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                dtbVoucher.ImportRow(mRow)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        End If

                    Case mSearchByDetailAmount
                        If mRowFilter = String.Empty Then
                            ' This case follows the same flow as the total amount case, and only
                            ' the ExportVendorBus method differs.
                            dtbVoucher = ExportVendorBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), SMmodule.SMmodule.mUserID)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        Else
                            Dim mRows As DataRow()
                            mExportVendors = ExportVendorBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            dtbVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                dtbVoucher.ImportRow(mRow)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        End If

                    Case mSearchByDescription
                        If mRowFilter = String.Empty Then
                            ' Both description searches read txtSearch.
                            dtbVoucher = ExportVendorBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, SMmodule.SMmodule.mUserID)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        Else
                            Dim mRows As DataRow()
                            mExportVendors = ExportVendorBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            dtbVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                dtbVoucher.ImportRow(mRow)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        End If

                    Case mSearchByDetailDescription
                        If mRowFilter = String.Empty Then
                            ' This case follows the same flow as the description case but calls
                            ' SearchByDetailDescription.
                            dtbVoucher = ExportVendorBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, SMmodule.SMmodule.mUserID)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        Else
                            Dim mRows As DataRow()
                            mExportVendors = ExportVendorBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            dtbVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                dtbVoucher.ImportRow(mRow)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtbVoucher
                        End If

                End Select
            End If


        Catch ex As Exception
            ' mShowException reports the error. Nothing here resets dgResult or dtbVoucher
            ' afterwards.
            mShowException(ex)
        End Try
    End Sub

End Class
