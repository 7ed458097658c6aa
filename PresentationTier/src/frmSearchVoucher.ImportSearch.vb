' Searches the vouchers for the current voucher type, month, year and user, and shows the result
' in dgResult. mFindVoucher reads three inputs: cboSearch picks the field to search, one of
' txtSearch, txtSearchAmount or txtSearchDate supplies the value, and cboDeliveryStatus can narrow
' the result by status. Each search fetches a DataTable through BussinessTier.ImportBus. With no
' status chosen, that table becomes mdtbMaster and is bound directly. With a status chosen, the
' fetch goes into mdtbFilter, and the selected rows are copied into mdtbMaster, which stays bound
' to the grid.
Imports SMmodule

Partial Public Class frmSearchVoucher
    Inherits Form

    ''' <summary>
    ''' Table bound to dgResult. A search either replaces it with a fresh fetch or clears it and
    ''' refills it with rows copied from mdtbFilter.
    ''' </summary>
    Private mdtbMaster As DataTable
    ''' <summary>
    ''' Holds a fetch while rows are selected out of it into mdtbMaster. This method never binds it
    ''' to the grid.
    ''' </summary>
    Private mdtbFilter As DataTable
    ''' <summary>
    ''' Each mCol field holds a cboSearch value that the Select Case in mFindVoucher compares as a
    ''' string. The first Case that matches wins. A key that equals none of them runs no search and
    ''' leaves the grid unchanged.
    ''' </summary>
    Private mColVoucherCode As String
    Private mColDateVoucher As String
    Private mColObjectName As String
    Private mColTotalAmount As String
    Private mColDetailTotal As String
    Private mColDescription As String
    Private mColDetailDescription As String

#Region "FUNCTION   NORMAL"

    ''' <summary>
    ''' Search data on gridview
    ''' </summary>
    Private Sub mFindVoucher()
        Dim row, arrFoud() As DataRow
        Dim key, VBcol_ As String
        Try
            VBcol_ = String.Empty
            ' Index 0 of cboDeliveryStatus means no status filter. Otherwise the selected value is
            ' used as the bracketed column name in the status filter. Appending String.Empty turns
            ' a Nothing SelectedValue into an empty string, which also means no filter.
            If cboDeliveryStatus.SelectedIndex = 0 Then VBcol_ = String.Empty _
            Else VBcol_ = cboDeliveryStatus.SelectedValue & String.Empty
            ' key picks the Select Case branch below. The & String.Empty turns a Nothing value
            ' into an empty string, which matches a case only if that mCol field is also empty.
            key = cboSearch.SelectedValue & String.Empty
            ' If the visible input box is blank, the whole period is loaded instead of running a
            ' search. The checks run in the order text, amount, date, so when several boxes are
            ' visible the first blank one decides. And evaluates both operands, unlike AndAlso.
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then

                If VBcol_ = String.Empty Then
                    ' With no status filter, the fetched table itself becomes mdtbMaster and is
                    ' bound as it is.
                    mdtbMaster = BussinessTier.ImportBus.SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    ' Column generation is turned off before binding, so the grid keeps its
                    ' designed columns instead of adding one for each table column.
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mdtbMaster
                    Exit Sub
                Else
                    mdtbFilter = BussinessTier.ImportBus.SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    ' With a status chosen, rows are selected from the fetched table on the status
                    ' column. mdtbMaster is then emptied and refilled, so the grid stays bound to
                    ' the same table object.
                    arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                    mdtbMaster.Clear()
                    For Each row In arrFoud
                        ' ImportRow copies the row into mdtbMaster. A row that belongs to
                        ' mdtbFilter cannot be added to another table's Rows directly.
                        mdtbMaster.ImportRow(row)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mdtbMaster
                    Exit Sub
                End If
            ElseIf txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                If VBcol_ = String.Empty Then
                    mdtbMaster = BussinessTier.ImportBus.SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mdtbMaster
                    Exit Sub
                Else
                    mdtbFilter = BussinessTier.ImportBus.SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                    mdtbMaster.Clear()
                    For Each row In arrFoud
                        mdtbMaster.ImportRow(row)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mdtbMaster
                    Exit Sub
                End If
            ElseIf txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                If VBcol_ = String.Empty Then
                    mdtbMaster = BussinessTier.ImportBus.SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mdtbMaster
                    Exit Sub
                Else
                    mdtbFilter = BussinessTier.ImportBus.SearchAll(vVoucherType, intMonth, intYear, mUserID)
                    arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                    mdtbMaster.Clear()
                    For Each row In arrFoud
                        mdtbMaster.ImportRow(row)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = mdtbMaster
                    Exit Sub
                End If
            End If


            ' Reached only when no visible box checked above is blank. Every branch that runs a
            ' search ends with Exit Sub, so at most one search runs per call.
            Select Case key
                Case mColVoucherCode
                    If VBcol_ = String.Empty Then
                        ' The voucher-code search filters on the client: the whole period is
                        ' fetched and then narrowed locally. The other cases pass the value to a
                        ' dedicated ImportBus search instead.
                        mdtbFilter = BussinessTier.ImportBus.SearchAll(vVoucherType, intMonth, intYear, mUserID)
                        mdtbMaster.Clear()
                        ' Single quotes are doubled so the typed text stays inside the quoted
                        ' literal of the filter expression. LIKE with no wildcard matches the
                        ' whole value, so AB finds only the code AB. Typing * or % makes it a
                        ' pattern, for example AB* also finds AB01.
                        arrFoud = mdtbFilter.Select("[VoucherCodeID] LIKE '" + _
                                                    txtSearch.Text.Trim.Replace("'", "''") + "'")
                        For Each row In arrFoud
                            mdtbMaster.ImportRow(row)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    Else
                        mdtbFilter = BussinessTier.ImportBus.SearchAll(vVoucherType, intMonth, intYear, mUserID)
                        mdtbMaster.Clear()
                        ' The code condition and the status condition are joined with AND in one
                        ' filter expression.
                        arrFoud = mdtbFilter.Select("[VoucherCodeID] LIKE '" + _
                                                    txtSearch.Text.Trim.Replace("'", "''") + "' AND [" + VBcol_ + "] = ")
                        For Each row In arrFoud
                            mdtbMaster.ImportRow(row)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    End If

                ' This case reads the date picker, while the code, name and description cases read
                ' txtSearch.
                Case mColDateVoucher
                    ' Text that IsDate rejects runs no search and shows no message, so the grid
                    ' keeps its previous contents.
                    If IsDate(txtSearchDate.Text) Then
                        If VBcol_ = String.Empty Then

                            ' mGetDateSQL converts the date text before it is passed to
                            ' SearchByDate.
                            mdtbMaster = BussinessTier.ImportBus.SearchByDate(vVoucherType, intMonth, intYear, _
                                                                              mGetDateSQL(txtSearchDate.Text), mUserID)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = mdtbMaster
                            Exit Sub
                        Else
                            mdtbFilter = BussinessTier.ImportBus.SearchByDate(vVoucherType, intMonth, intYear, _
                                                                              mGetDateSQL(txtSearchDate.Text), mUserID)
                            arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                            mdtbMaster.Clear()
                            For Each row In arrFoud
                                mdtbMaster.ImportRow(row)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = mdtbMaster
                            Exit Sub
                        End If
                    End If

                Case mColObjectName
                    If VBcol_ = String.Empty Then
                        ' The name is only trimmed before SearchByObjectName receives it, with no
                        ' quote doubling as in the code search. How it is matched is decided by
                        ' that call.
                        mdtbMaster = BussinessTier.ImportBus.SearchByObjectName(vVoucherType, intMonth, intYear, _
                                                                                txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    Else
                        mdtbFilter = BussinessTier.ImportBus.SearchByObjectName(vVoucherType, intMonth, intYear, _
                                                                                txtSearch.Text.Trim, mUserID)
                        arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                        mdtbMaster.Clear()
                        For Each row In arrFoud
                            mdtbMaster.ImportRow(row)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    End If

                Case mColTotalAmount
                    If VBcol_ = String.Empty Then
                        ' The amount text is trimmed and converted by mGetNumBerSQL before the
                        ' search.
                        mdtbMaster = BussinessTier.ImportBus.SearchByTotalAmount(vVoucherType, intMonth, intYear, _
                                                                                 mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    Else
                        mdtbFilter = BussinessTier.ImportBus.SearchByTotalAmount(vVoucherType, intMonth, intYear, _
                                                                                 mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                        mdtbMaster.Clear()
                        For Each row In arrFoud
                            mdtbMaster.ImportRow(row)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    End If

                ' The line-amount search reuses txtSearchAmount, so both amount cases read the same
                ' input.
                Case mColDetailTotal
                    If VBcol_ = String.Empty Then
                        ' Same input and conversion as the total-amount case, but the value goes
                        ' to SearchByDetailAmount instead.
                        mdtbMaster = BussinessTier.ImportBus.SearchByDetailAmount(vVoucherType, intMonth, intYear, _
                                                                                  mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    Else
                        mdtbFilter = BussinessTier.ImportBus.SearchByDetailAmount(vVoucherType, intMonth, intYear, _
                                                                                  mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                        arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                        mdtbMaster.Clear()
                        For Each row In arrFoud
                            mdtbMaster.ImportRow(row)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    End If

                Case mColDescription
                    If VBcol_ = String.Empty Then
                        ' The description text is only trimmed before SearchByDescription receives
                        ' it.
                        mdtbMaster = BussinessTier.ImportBus.SearchByDescription(vVoucherType, intMonth, intYear, _
                                                                                 txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    Else
                        mdtbFilter = BussinessTier.ImportBus.SearchByDescription(vVoucherType, intMonth, intYear, _
                                                                                 txtSearch.Text.Trim, mUserID)
                        arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                        mdtbMaster.Clear()
                        For Each row In arrFoud
                            mdtbMaster.ImportRow(row)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    End If

                ' The line-description search reuses txtSearch, the same input as the header
                ' description.
                Case mColDetailDescription
                    If VBcol_ = String.Empty Then
                        ' SearchByDetailDescription gets the same trimmed text that the header
                        ' description search would get. Only the ImportBus method differs.
                        mdtbMaster = BussinessTier.ImportBus.SearchByDetailDescription(vVoucherType, intMonth, intYear, _
                                                                                       txtSearch.Text.Trim, mUserID)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    Else
                        mdtbFilter = BussinessTier.ImportBus.SearchByDetailDescription(vVoucherType, intMonth, intYear, _
                                                                                       txtSearch.Text.Trim, mUserID)
                        arrFoud = mdtbFilter.Select("[" + VBcol_ + "] = ")
                        mdtbMaster.Clear()
                        For Each row In arrFoud
                            mdtbMaster.ImportRow(row)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = mdtbMaster
                        Exit Sub
                    End If
            End Select

        Catch ex As Exception
            ' Any exception from a fetch, a filter expression or the binding is reported through
            ' mShowException instead of reaching the caller.
            mShowException(ex)
        End Try
    End Sub

#End Region


End Class
