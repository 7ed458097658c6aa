Imports BussinessTier
Imports EntityTier
Imports DataAccessTier
Imports SMmodule.SMmodule

Partial Public Class frmSearchVoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This table is bound to dgvList. The filtered branches reuse it, and the unfiltered branches
    ''' replace it.
    ''' </summary>
    Dim mSearchVoucher As DataTable
    ''' <summary>
    ''' This holds the unfiltered result that the filtered branches copy rows from.
    ''' </summary>
    Dim mExportVendors As DataTable
    ''' <summary>
    ''' These fields are the Case labels in mSearch. Their values must match the SelectedValue items
    ''' of cboSearchFilter.
    ''' </summary>
    Dim mSearchByCode As String
    Dim mSearchByDate As String
    Dim mSearchByObjectName As String
    Dim mSearchByTotalAmount As String
    Dim mSearchByDetailAmount As String
    Dim mSearchByDescription As String
    Dim mSearchByDetailDescription As String
    Dim mTypeVoucher As Integer
    Dim mKindVoucherInput As Integer

    ''' <summary>
    ''' Rebinds dgvList from the chosen search column, the text boxes and the type combo. Each
    ''' branch queries ExportVendorBus with mTypeVoucher, mKindVoucherInput and the current user id.
    ''' When a type is chosen, the rows are then narrowed to it.
    ''' </summary>
    Private Sub mSearch()
        Try

            Dim mRowFilter As String = String.Empty
            ' Index 0 of cboType means every type.
            If cboType.SelectedIndex = 0 Then
                mRowFilter = String.Empty
            Else
                ' Adding String.Empty turns a Nothing SelectedValue into an empty string. That
                ' empty string then means no type filter.
                mRowFilter = cboType.SelectedValue & String.Empty
            End If
            ' This value is compared against the mSearchBy fields in the Select Case below.
            Dim mSearchByColumnName As String = cboSearchFilter.SelectedValue & String.Empty

            ' The first visible text box that is empty lists every voucher. The Else branch runs
            ' only when that box holds text. And evaluates both sides here, so Text.Trim runs even
            ' when the box is hidden.
            If txtSearchCode.Visible And txtSearchCode.Text.Trim = String.Empty Then
                If mRowFilter = String.Empty Then
                    ' With no type filter, the returned table replaces mSearchVoucher and is bound
                    ' to the grid directly.
                    mSearchVoucher = ExportVendorBus.SearchAll(mTypeVoucher, mKindVoucherInput, SMmodule.SMmodule.mUserID)
                    dgvList.AutoGenerateColumns = False
                    dgvList.DataSource = mSearchVoucher
                Else
                    Dim mRows As DataRow()
                    mExportVendors = ExportVendorBus.SearchAll(mTypeVoucher, mKindVoucherInput, SMmodule.SMmodule.mUserID)
                    ' The type filter runs in memory on the full result set. The selected value is
                    ' placed inside quotes as a string literal.
                    mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                    ' Clear and ImportRow refill the table already held in mSearchVoucher rather
                    ' than making a new one. This needs mSearchVoucher to already hold a table
                    ' whose columns match the search result.
                    mSearchVoucher.Clear()
                    For Each mRow As DataRow In mRows
                        mSearchVoucher.ImportRow(mRow)
                    Next
                    dgvList.AutoGenerateColumns = False
                    dgvList.DataSource = mSearchVoucher
                End If

            ElseIf txtSearchTaxCode.Visible And txtSearchTaxCode.Text.Trim = String.Empty Then
                If mRowFilter = String.Empty Then
                    mSearchVoucher = ExportVendorBus.SearchAll(mTypeVoucher, mKindVoucherInput, SMmodule.SMmodule.mUserID)
                    dgvList.AutoGenerateColumns = False
                    dgvList.DataSource = mSearchVoucher
                Else
                    Dim mRows As DataRow()
                    mExportVendors = ExportVendorBus.SearchAll(mTypeVoucher, mKindVoucherInput, SMmodule.SMmodule.mUserID)
                    mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                    mSearchVoucher.Clear()
                    For Each mRow As DataRow In mRows
                        mSearchVoucher.ImportRow(mRow)
                    Next
                    dgvList.AutoGenerateColumns = False
                    dgvList.DataSource = mSearchVoucher
                End If
            ElseIf txtSearchName.Visible And txtSearchName.Text.Trim = String.Empty Then
                If mRowFilter = String.Empty Then
                    mSearchVoucher = ExportVendorBus.SearchAll(mTypeVoucher, mKindVoucherInput, SMmodule.SMmodule.mUserID)
                    dgvList.AutoGenerateColumns = False
                    dgvList.DataSource = mSearchVoucher
                Else
                    Dim mRows As DataRow()
                    mExportVendors = ExportVendorBus.SearchAll(mTypeVoucher, mKindVoucherInput, SMmodule.SMmodule.mUserID)
                    mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                    mSearchVoucher.Clear()
                    For Each mRow As DataRow In mRows
                        mSearchVoucher.ImportRow(mRow)
                    Next
                    dgvList.AutoGenerateColumns = False
                    dgvList.DataSource = mSearchVoucher
                End If

            Else
                ' Each Case compares the chosen column value with the string held in a field, not
                ' with a constant. If two fields hold the same value, the first matching Case
                ' wins. If none matches, the grid keeps its previous rows.
                Select Case mSearchByColumnName
                    Case mSearchByCode
                        Dim mRows As DataRow()
                        If mRowFilter = String.Empty Then
                            mExportVendors = ExportVendorBus.SearchAll(mTypeVoucher, mKindVoucherInput, SMmodule.SMmodule.mUserID)
                            mSearchVoucher.Clear()
                            ' The trimmed text is wrapped in wildcards, so " 12 " becomes No like
                            ' '%12%'. That matches any voucher number containing 12.
                            mRows = mExportVendors.Select("No like '%" & txtSearchCode.Text.Trim & "%'")
                            For Each mRow As DataRow In mRows
                                mSearchVoucher.ImportRow(mRow)
                            Next
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        Else
                            mExportVendors = ExportVendorBus.SearchAll(mTypeVoucher, mKindVoucherInput, SMmodule.SMmodule.mUserID)
                            mSearchVoucher.Clear()
                            ' The code match and the type match are joined with "and", so a row
                            ' must satisfy both.
                            mRows = mExportVendors.Select("No like '%" & txtSearchCode.Text.Trim & "%'" & "and Type='" & mRowFilter & "'")
                            For Each mRow As DataRow In mRows
                                mSearchVoucher.ImportRow(mRow)
                            Next
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        End If

                    Case mSearchByDate
                        ' The date is read from txtSearchName. Text that IsDate rejects leaves the
                        ' grid unchanged and shows no message.
                        If IsDate(txtSearchName.Text) Then
                            If mRowFilter = String.Empty Then
                                mSearchVoucher = ExportVendorBus.SearchByDate(mTypeVoucher, mKindVoucherInput, mGetDateSQL(txtSearchName.Text), SMmodule.SMmodule.mUserID)
                                dgvList.AutoGenerateColumns = False
                                dgvList.DataSource = mSearchVoucher
                            Else
                                Dim mRows As DataRow()
                                mExportVendors = ExportVendorBus.SearchByDate(mTypeVoucher, mKindVoucherInput, mGetDateSQL(txtSearchName.Text), SMmodule.SMmodule.mUserID)
                                mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                                mSearchVoucher.Clear()
                                For Each mRow As DataRow In mRows
                                    mSearchVoucher.ImportRow(mRow)
                                Next
                                dgvList.AutoGenerateColumns = False
                                dgvList.DataSource = mSearchVoucher
                            End If

                        End If
                    Case mSearchByObjectName
                        If mRowFilter = String.Empty Then
                            ' The counterparty name comes from txtSearchCode, not txtSearchName.
                            mSearchVoucher = ExportVendorBus.SearchByObjectName(mTypeVoucher, mKindVoucherInput, txtSearchCode.Text.Trim, SMmodule.SMmodule.mUserID)
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        Else
                            Dim mRows As DataRow()
                            mExportVendors = ExportVendorBus.SearchByObjectName(mTypeVoucher, mKindVoucherInput, txtSearchCode.Text.Trim, SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            mSearchVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                mSearchVoucher.ImportRow(mRow)
                            Next
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        End If

                    Case mSearchByTotalAmount
                        If mRowFilter = String.Empty Then
                            ' Both amount searches read txtSearchTaxCode and pass it through
                            ' mGetNumBerSQL.
                            mSearchVoucher = ExportVendorBus.SearchByTotalAmount(mTypeVoucher, mKindVoucherInput, mGetNumBerSQL(txtSearchTaxCode.Text.Trim), SMmodule.SMmodule.mUserID)
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        Else
                            Dim mRows As DataRow()
                            mExportVendors = ExportVendorBus.SearchByTotalAmount(mTypeVoucher, mKindVoucherInput, mGetNumBerSQL(txtSearchTaxCode.Text.Trim), SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            mSearchVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                mSearchVoucher.ImportRow(mRow)
                            Next
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        End If

                    Case mSearchByDetailAmount
                        If mRowFilter = String.Empty Then
                            mSearchVoucher = ExportVendorBus.SearchByDetailAmount(mTypeVoucher, mKindVoucherInput, mGetNumBerSQL(txtSearchTaxCode.Text.Trim), SMmodule.SMmodule.mUserID)
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        Else
                            Dim mRows As DataRow()
                            mExportVendors = ExportVendorBus.SearchByDetailAmount(mTypeVoucher, mKindVoucherInput, mGetNumBerSQL(txtSearchTaxCode.Text.Trim), SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            mSearchVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                mSearchVoucher.ImportRow(mRow)
                            Next
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        End If

                    Case mSearchByDescription
                        If mRowFilter = String.Empty Then
                            ' Both description searches read txtSearchCode.
                            mSearchVoucher = ExportVendorBus.SearchByDescription(mTypeVoucher, mKindVoucherInput, txtSearchCode.Text.Trim, SMmodule.SMmodule.mUserID)
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        Else
                            Dim mRows As DataRow()
                            mExportVendors = ExportVendorBus.SearchByDescription(mTypeVoucher, mKindVoucherInput, txtSearchCode.Text.Trim, SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            mSearchVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                mSearchVoucher.ImportRow(mRow)
                            Next
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        End If

                    Case mSearchByDetailDescription
                        If mRowFilter = String.Empty Then
                            mSearchVoucher = ExportVendorBus.SearchByDetailDescription(mTypeVoucher, mKindVoucherInput, txtSearchCode.Text.Trim, SMmodule.SMmodule.mUserID)
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        Else
                            Dim mRows As DataRow()
                            mExportVendors = ExportVendorBus.SearchByDetailDescription(mTypeVoucher, mKindVoucherInput, txtSearchCode.Text.Trim, SMmodule.SMmodule.mUserID)
                            mRows = mExportVendors.Select("Type='" & mRowFilter & "'")
                            mSearchVoucher.Clear()
                            For Each mRow As DataRow In mRows
                                mSearchVoucher.ImportRow(mRow)
                            Next
                            dgvList.AutoGenerateColumns = False
                            dgvList.DataSource = mSearchVoucher
                        End If

                End Select
            End If


        Catch ex As Exception
            ' Any failure, including a bad filter expression or a failed query, is reported here.
            ' The grid keeps whatever it showed before.
            mShowException(ex)
        End Try
    End Sub

End Class
