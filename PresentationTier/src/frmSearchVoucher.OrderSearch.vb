' Runs the voucher search for this form. Filter uses the visible input box and the cboSearch value
' to choose an OrderBus query for intMonth and intYear. It passes the query result through
' UserFilter, can keep only rows whose Status matches cboDeliveryStatus, and binds dtOrder to
' dgResult. Unfiltered loads reassign dtOrder to the returned table. Status-filtered and
' order-number loads clear the existing dtOrder and copy rows into it, so they need dtOrder to
' have been assigned by an earlier load with matching columns. The seven private fields must
' already hold the cboSearch values for any Case below to be taken.
Imports SMmodule.SMmodule
Imports BussinessTier

Partial Public Class frmSearchVoucher
    Inherits Form

    ''' <summary>
    ''' dtOrder is the table bound to dgResult. dtFilter only holds a freshly loaded result before
    ''' its rows are copied across.
    ''' </summary>
    Dim dtOrder As DataTable
    Dim dtFilter As DataTable

    ''' <summary>
    ''' These hold the cboSearch values that pick which search runs in Filter.
    ''' </summary>
    Private _OrderNumber As String
    Private _OrderDate As String
    Private _ObjectName As String
    Private _TotalAmount As String
    Private _DetailAmount As String
    Private _Description As String
    Private _DetailDescription As String


    ''' <summary>
    ''' Reloads vouchers for intMonth/intYear on every call, narrows them to the current user,
    ''' then optionally to the chosen status, and binds the result to dgResult. txtSearch feeds the text
    ''' fields, txtSearchAmount the amounts and txtSearchDate the date.
    ''' </summary>
    Private Sub Filter()
        Dim rowData As DataRow
        Dim rowFilters() As DataRow
        Dim statusID As String = String.Empty


        ' Index 0 means no status filter. statusID stays empty, and every branch below then takes
        ' its unfiltered path.
        If cboDeliveryStatus.SelectedIndex = 0 Then
            statusID = String.Empty
        Else
            ' Concatenating String.Empty turns a Nothing SelectedValue into an empty string, which
            ' also skips the status filter. Otherwise it gives the value as text for the
            ' Status='...' expression.
            statusID = cboDeliveryStatus.SelectedValue & String.Empty
        End If

        ' Any exception from a query, UserFilter, DataTable.Select or the binding is caught at the
        ' end and passed to mShowException. No result is returned to the caller.
        Try
            'filter by column
            Dim filter As String = cboSearch.SelectedValue & String.Empty

            ' If the visible input box is blank, every voucher of the month is loaded, whatever
            ' field is picked. The boxes are tested in the order txtSearch, txtSearchAmount, txtSearchDate, and the first
            ' visible blank one decides.
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then
                If statusID = String.Empty Then
                    ' dtOrder is reassigned to the table that UserFilter returns, so dgResult is
                    ' bound to that object from now on.
                    dtOrder = OrderBus.SearchAll(intMonth, intYear, mUserID)
                    dtOrder = UserFilter(dtOrder)
                    ' With AutoGenerateColumns off, dgResult keeps its designed columns and does
                    ' not add one column per DataTable column. The columns' DataPropertyName
                    ' values must match the table's column names.
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtOrder
                Else
                    dtFilter = OrderBus.SearchAll(intMonth, intYear, mUserID)
                    dtFilter = UserFilter(dtFilter)
                    ' DataTable.Select runs in memory on the already loaded rows. For example,
                    ' statusID 3 builds the expression Status='3' and keeps only rows whose Status
                    ' equals 3.
                    rowFilters = dtFilter.Select("Status='" & statusID & "'")
                    ' Clearing and refilling dtOrder keeps the same table object bound to
                    ' dgResult. ImportRow copies each selected row's values into dtOrder's columns
                    ' by name.
                    dtOrder.Clear()
                    For Each rowData In rowFilters

                        dtOrder.ImportRow(rowData)

                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtOrder
                End If

            ElseIf txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then
                ' This is the same month load as the text-box branch, reached when txtSearch is
                ' hidden and the amount box is the visible blank one.
                If statusID = String.Empty Then
                    dtOrder = OrderBus.SearchAll(intMonth, intYear, mUserID)
                    dtOrder = UserFilter(dtOrder)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtOrder
                Else
                    dtFilter = OrderBus.SearchAll(intMonth, intYear, mUserID)
                    dtFilter = UserFilter(dtFilter)
                    rowFilters = dtFilter.Select("Status='" & statusID & "'")
                    dtOrder.Clear()
                    For Each rowData In rowFilters

                        dtOrder.ImportRow(rowData)

                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtOrder
                End If

            ElseIf txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then
                ' This is the same month load again, reached when only the date box is visible and
                ' blank.
                If statusID = String.Empty Then
                    dtOrder = OrderBus.SearchAll(intMonth, intYear, mUserID)
                    dtOrder = UserFilter(dtOrder)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtOrder
                Else
                    dtFilter = OrderBus.SearchAll(intMonth, intYear, mUserID)
                    dtFilter = UserFilter(dtFilter)
                    rowFilters = dtFilter.Select("Status='" & statusID & "'")
                    dtOrder.Clear()
                    For Each rowData In rowFilters

                        dtOrder.ImportRow(rowData)

                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = dtOrder
                End If

            Else
                ' This is reached only when the visible box has text. Select Case takes the first
                ' Case whose field equals filter. If no field matches, nothing runs and dgResult
                ' keeps its current rows.
                Select Case filter
                    Case _OrderNumber
                        If statusID = String.Empty Then
                            dtFilter = OrderBus.SearchAll(intMonth, intYear, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            dtOrder.Clear()
                            ' The order number is matched in memory as a prefix. Single quotes are
                            ' doubled so that a typed quote does not end the expression's literal.
                            ' For example, AB'1 becomes OrderNumber Like 'AB''1%', which keeps
                            ' numbers that start with AB'1.
                            rowFilters = dtFilter.Select("OrderNumber Like '" & txtSearch.Text.Trim.Replace("'", "''") & "%'")
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchAll(intMonth, intYear, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            dtOrder.Clear()
                            ' The status test is joined with AND, so a row needs both the number
                            ' prefix and the status. For example, text 10 with status 2 keeps rows
                            ' numbered 10... whose Status is 2.
                            rowFilters = dtFilter.Select("OrderNumber Like '" & txtSearch.Text.Trim.Replace("'", "''") & "%'" & "AND Status='" & statusID & "'")
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        End If

                        Exit Select

                    Case _OrderDate
                        ' If IsDate rejects the text, no query runs and the grid is left
                        ' unchanged. Only text that IsDate accepts reaches mGetDateSQL and CDate.
                        If IsDate(txtSearchDate.Text) Then
                            If statusID = String.Empty Then
                                ' The date text passes through mGetDateSQL and then CDate before
                                ' SearchByDate, which still receives intMonth and intYear as well
                                ' as the date.
                                dtOrder = OrderBus.SearchByDate(intMonth, intYear, CDate(mGetDateSQL(txtSearchDate.Text)), mUserID)
                                dtOrder = UserFilter(dtOrder)
                                dgResult.AutoGenerateColumns = False
                                dgResult.DataSource = dtOrder
                            Else
                                dtFilter = OrderBus.SearchByDate(intMonth, intYear, CDate(mGetDateSQL(txtSearchDate.Text)), mUserID)
                                dtFilter = UserFilter(dtFilter)
                                rowFilters = dtFilter.Select("Status='" & statusID & "'")
                                dtOrder.Clear()
                                For Each rowData In rowFilters

                                    dtOrder.ImportRow(rowData)

                                Next
                                dgResult.AutoGenerateColumns = False
                                dgResult.DataSource = dtOrder
                            End If
                        End If

                        Exit Select

                    Case _ObjectName
                        If statusID = String.Empty Then
                            ' The trimmed object name goes straight to the query. Unlike the
                            ' order-number case, no in-memory Like match or quote doubling is done
                            ' here.
                            dtOrder = OrderBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        End If
                        Exit Select

                    Case _TotalAmount
                        If statusID = String.Empty Then
                            ' The amount text goes through mGetNumBerSQL before the search, and
                            ' txtSearchAmount is the box used for both amount fields.
                            dtOrder = OrderBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        Else
                            ' The status-filtered path runs the same converted-amount query, then
                            ' narrows the rows in memory by Status before copying them into
                            ' dtOrder.
                            dtFilter = OrderBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        End If
                        Exit Select

                    Case _DetailAmount
                        If statusID = String.Empty Then
                            ' This uses the same mGetNumBerSQL conversion and the same
                            ' txtSearchAmount box as the total-amount case; only the OrderBus
                            ' method differs.
                            dtOrder = OrderBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim), mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        End If
                        Exit Select

                    Case _Description
                        If statusID = String.Empty Then
                            ' The trimmed description text is passed to the query as typed, just
                            ' as in the object-name case.
                            dtOrder = OrderBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        End If
                        Exit Select

                    Case _DetailDescription
                        If statusID = String.Empty Then
                            ' The detail-description search follows the description case exactly,
                            ' with SearchByDetailDescription as the query.
                            dtOrder = OrderBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = dtOrder
                        End If
                        Exit Select

                End Select
            End If
        Catch ex As Exception
            ' The exception is only displayed. dgResult keeps whatever state it reached before the
            ' failure, which may be the previous rows or a cleared dtOrder.
            mShowException(ex)
        End Try


    End Sub

End Class
