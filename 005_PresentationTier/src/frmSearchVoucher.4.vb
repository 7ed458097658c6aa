Imports SMmodule.SMmodule
Imports BussinessTier

Partial Public Class frmSearchVoucher
    Inherits Form

    ''' <summary>
    ''' dtOrder is the table bound to dgProduct. dtFilter only holds a freshly loaded result before
    ''' its rows are copied across.
    ''' </summary>
    Dim dtOrder As DataTable
    Dim dtFilter As DataTable

    ''' <summary>
    ''' These hold the cboFilter values that pick which search runs in Filter.
    ''' </summary>
    Private _OrderNumber As String
    Private _OrderDate As String
    Private _ObjectName As String
    Private _TotalAmount As String
    Private _DetailAmount As String
    Private _Description As String
    Private _DetailDescription As String

    ''' <summary>
    ''' Every search is limited to this month and year.
    ''' </summary>
    Private _monthField As Integer
    Private _yearField As Integer

    ''' <summary>
    ''' Reloads vouchers for _monthField/_yearField on every call, narrows them to the current user,
    ''' then optionally to the chosen status, and binds the result to dgProduct. txt1 feeds the text
    ''' fields, txt2 the amounts and txt3 the date.
    ''' </summary>
    Private Sub Filter()
        Dim rowData As DataRow
        Dim rowFilters() As DataRow
        Dim statusID As String = String.Empty


        ' Index 0 stands for no status, so only a later entry restricts the rows.
        If cboStatus.SelectedIndex = 0 Then
            statusID = String.Empty
        Else
            ' Appending String.Empty turns a Nothing SelectedValue into an empty string, which is
            ' then treated as no status.
            statusID = cboStatus.SelectedValue & String.Empty
        End If

        Try
            'filter by column
            Dim filter As String = cboFilter.SelectedValue & String.Empty

            ' If the visible input box is blank, every voucher of the month is loaded, whatever
            ' field is picked. The boxes are tested in the order txt1, txt2, txt3, and the first
            ' visible blank one decides.
            If txt1.Visible And txt1.Text.Trim = String.Empty Then
                If statusID = String.Empty Then
                    dtOrder = OrderBus.SearchAll(_monthField, _yearField, mUserID)
                    ' UserFilter runs on every result before any status filter, so the status
                    ' choice only narrows rows the user may already see.
                    dtOrder = UserFilter(dtOrder)
                    ' Columns are defined on the grid itself, so automatic generation stays off
                    ' and extra table columns are not shown.
                    dgProduct.AutoGenerateColumns = False
                    dgProduct.DataSource = dtOrder
                Else
                    dtFilter = OrderBus.SearchAll(_monthField, _yearField, mUserID)
                    dtFilter = UserFilter(dtFilter)
                    rowFilters = dtFilter.Select("Status='" & statusID & "'")
                    ' dtOrder must already hold a table from an earlier load. It is cleared and
                    ' refilled in place rather than replaced, so the grid bound to it shows the
                    ' new rows and its columns are the ones that receive the imported values.
                    dtOrder.Clear()
                    For Each rowData In rowFilters

                        dtOrder.ImportRow(rowData)

                    Next
                    dgProduct.AutoGenerateColumns = False
                    dgProduct.DataSource = dtOrder
                End If

            ElseIf txt2.Visible And txt2.Text.Trim = String.Empty Then
                If statusID = String.Empty Then
                    dtOrder = OrderBus.SearchAll(_monthField, _yearField, mUserID)
                    dtOrder = UserFilter(dtOrder)
                    dgProduct.AutoGenerateColumns = False
                    dgProduct.DataSource = dtOrder
                Else
                    dtFilter = OrderBus.SearchAll(_monthField, _yearField, mUserID)
                    dtFilter = UserFilter(dtFilter)
                    rowFilters = dtFilter.Select("Status='" & statusID & "'")
                    dtOrder.Clear()
                    For Each rowData In rowFilters

                        dtOrder.ImportRow(rowData)

                    Next
                    dgProduct.AutoGenerateColumns = False
                    dgProduct.DataSource = dtOrder
                End If

            ElseIf txt3.Visible And txt3.Text.Trim = String.Empty Then
                If statusID = String.Empty Then
                    dtOrder = OrderBus.SearchAll(_monthField, _yearField, mUserID)
                    dtOrder = UserFilter(dtOrder)
                    dgProduct.AutoGenerateColumns = False
                    dgProduct.DataSource = dtOrder
                Else
                    dtFilter = OrderBus.SearchAll(_monthField, _yearField, mUserID)
                    dtFilter = UserFilter(dtFilter)
                    rowFilters = dtFilter.Select("Status='" & statusID & "'")
                    dtOrder.Clear()
                    For Each rowData In rowFilters

                        dtOrder.ImportRow(rowData)

                    Next
                    dgProduct.AutoGenerateColumns = False
                    dgProduct.DataSource = dtOrder
                End If

            Else
                ' filter is compared with the field-key strings held in _OrderNumber and the
                ' others. If it matches none of them, the grid keeps whatever it showed before.
                Select Case filter
                    Case _OrderNumber
                        If statusID = String.Empty Then
                            dtFilter = OrderBus.SearchAll(_monthField, _yearField, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            dtOrder.Clear()
                            ' Prefix match on the voucher number. Single quotes are doubled to
                            ' keep the expression valid, so AB'1 becomes 'AB''1%'.
                            rowFilters = dtFilter.Select("OrderNumber Like '" & txt1.Text.Trim.Replace("'", "''") & "%'")
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchAll(_monthField, _yearField, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            dtOrder.Clear()
                            rowFilters = dtFilter.Select("OrderNumber Like '" & txt1.Text.Trim.Replace("'", "''") & "%'" & "AND Status='" & statusID & "'")
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        End If

                        Exit Select

                    Case _OrderDate
                        ' Text that is not a date leaves the grid unchanged. Valid text goes
                        ' through mGetDateSQL before CDate.
                        If IsDate(txt3.Text) Then
                            If statusID = String.Empty Then
                                dtOrder = OrderBus.SearchByDate(_monthField, _yearField, CDate(mGetDateSQL(txt3.Text)), mUserID)
                                dtOrder = UserFilter(dtOrder)
                                dgProduct.AutoGenerateColumns = False
                                dgProduct.DataSource = dtOrder
                            Else
                                dtFilter = OrderBus.SearchByDate(_monthField, _yearField, CDate(mGetDateSQL(txt3.Text)), mUserID)
                                dtFilter = UserFilter(dtFilter)
                                rowFilters = dtFilter.Select("Status='" & statusID & "'")
                                dtOrder.Clear()
                                For Each rowData In rowFilters

                                    dtOrder.ImportRow(rowData)

                                Next
                                dgProduct.AutoGenerateColumns = False
                                dgProduct.DataSource = dtOrder
                            End If
                        End If

                        Exit Select

                    Case _ObjectName
                        If statusID = String.Empty Then
                            dtOrder = OrderBus.SearchByObjectName(_monthField, _yearField, txt1.Text.Trim, mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByObjectName(_monthField, _yearField, txt1.Text.Trim, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        End If
                        Exit Select

                    Case _TotalAmount
                        If statusID = String.Empty Then
                            ' The amount text goes through mGetNumBerSQL before the search, and
                            ' txt2 is the box used for both amount fields.
                            dtOrder = OrderBus.SearchByTotalAmount(_monthField, _yearField, mGetNumBerSQL(txt2.Text.Trim), mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByTotalAmount(_monthField, _yearField, mGetNumBerSQL(txt2.Text.Trim), mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        End If
                        Exit Select

                    Case _DetailAmount
                        If statusID = String.Empty Then
                            dtOrder = OrderBus.SearchByDetailAmount(_monthField, _yearField, mGetNumBerSQL(txt2.Text.Trim), mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByDetailAmount(_monthField, _yearField, mGetNumBerSQL(txt2.Text.Trim), mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        End If
                        Exit Select

                    Case _Description
                        If statusID = String.Empty Then
                            dtOrder = OrderBus.SearchByDescription(_monthField, _yearField, txt1.Text.Trim, mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByDescription(_monthField, _yearField, txt1.Text.Trim, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        End If
                        Exit Select

                    Case _DetailDescription
                        If statusID = String.Empty Then
                            dtOrder = OrderBus.SearchByDetailDescription(_monthField, _yearField, txt1.Text.Trim, mUserID)
                            dtOrder = UserFilter(dtOrder)
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        Else
                            dtFilter = OrderBus.SearchByDetailDescription(_monthField, _yearField, txt1.Text.Trim, mUserID)
                            dtFilter = UserFilter(dtFilter)
                            rowFilters = dtFilter.Select("Status='" & statusID & "'")
                            dtOrder.Clear()
                            For Each rowData In rowFilters

                                dtOrder.ImportRow(rowData)

                            Next
                            dgProduct.AutoGenerateColumns = False
                            dgProduct.DataSource = dtOrder
                        End If
                        Exit Select

                End Select
            End If
        Catch ex As Exception
            ' Any failure while loading or filtering is shown to the user instead of propagating.
            ' Rows already cleared or copied stay as they are.
            mShowException(ex)
        End Try


    End Sub

End Class
