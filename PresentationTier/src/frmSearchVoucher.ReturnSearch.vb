' Fills the sale-return search grid dgResult from SaleReturnBus for the form's intMonth and
' intYear and the current SMmodule.mUserID. mFillData reads the search kind from cboSearch and an
' optional status from cboDeliveryStatus. If the visible input box is empty it loads every return;
' otherwise it calls the SaleReturnBus search that matches the kind. A status filter is applied in
' memory with DataTable.Select, and the matching rows are copied into the table already held in
' dt, so dt must reference a table before any filtered search runs. The grid is always bound to
' dt, and each call either replaces or refills it.
Imports BussinessTier

Partial Public Class frmSearchVoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table bound to dgResult; unfiltered searches replace it with the returned table, while
    ''' filtered searches keep this instance and its columns and only refill its rows.
    ''' </summary>
    Private dt As DataTable
    ''' <summary>
    ''' Raw result of a filtered search, kept only as the source that Select picks matching rows
    ''' from.
    ''' </summary>
    Private dtTemp As DataTable
    ''' <summary>
    ''' The constSearch fields are compared with cboSearch.SelectedValue in mFillData; the first one
    ''' equal to it picks the search, and a value matching none leaves the grid unchanged.
    ''' </summary>
    Private constSearchCode As String
    Private constSearchDate As String
    Private constSearchCustomer As String
    Private constSearchTotalAmount As String
    Private constSearchDetailAmount As String
    Private constSearchDescription As String
    Private constSearchDetailDesciption As String

    ''' <summary>
    ''' Rebuilds the grid's rows from the current state of the combos and text boxes; it returns
    ''' nothing and reports failures itself.
    ''' </summary>
    Private Sub mFillData()
        Try
            Dim dataRows As DataRow()
            Dim dr As DataRow
            Dim strStatus As String = String.Empty
            Dim strSearch As String

            ' Index 0 stands for no status filter.
            If cboDeliveryStatus.SelectedIndex = 0 Then
                strStatus = String.Empty
            Else
                ' Concatenating String.Empty turns a Nothing SelectedValue into an empty string,
                ' which also means no status filter.
                strStatus = cboDeliveryStatus.SelectedValue & String.Empty
            End If
            ' Same concatenation, so a Nothing selection yields an empty kind that matches a case
            ' only if a constSearch field is also empty.
            strSearch = cboSearch.SelectedValue & String.Empty

            ' The three empty-box checks run in order and only count visible boxes; e.g. with
            ' txtSearch hidden and txtSearchAmount holding 100, both first checks fail, and unless
            ' a visible txtSearchDate is empty the kind-specific search runs.
            If Me.txtSearch.Visible And Me.txtSearch.Text.Trim = String.Empty Then
                If strStatus = String.Empty Then
                    dt = SaleReturnBus.SearchAll(Me.intMonth, Me.intYear, SMmodule.mUserID)
                    ' Turning off column generation before binding keeps the grid to its designed
                    ' columns instead of adding one per DataTable column.
                    Me.dgResult.AutoGenerateColumns = False
                    Me.dgResult.DataSource = dt
                Else
                    dtTemp = SaleReturnBus.SearchAll(Me.intMonth, Me.intYear, SMmodule.mUserID)
                    ' Exact match on the Status column in DataTable.Select syntax; e.g. a status
                    ' value of X gives the expression Status='X'.
                    dataRows = dtTemp.Select("Status='" & strStatus & "'")
                    ' Clearing and importing keeps the same dt instance bound, so dt must already
                    ' hold a table; ImportRow copies only the values of columns that dt has.
                    dt.Clear()
                    For Each dr In dataRows
                        dt.ImportRow(dr)
                    Next
                    Me.dgResult.AutoGenerateColumns = False
                    Me.dgResult.DataSource = dt
                End If
            ElseIf Me.txtSearchAmount.Visible And DirectCast(Me.txtSearchAmount, TextBox).Text.Trim = String.Empty Then
                If strStatus = String.Empty Then
                    dt = SaleReturnBus.SearchAll(Me.intMonth, Me.intYear, SMmodule.mUserID)
                    Me.dgResult.AutoGenerateColumns = False
                    Me.dgResult.DataSource = dt
                Else
                    dtTemp = SaleReturnBus.SearchAll(Me.intMonth, Me.intYear, SMmodule.mUserID)
                    dataRows = dtTemp.Select("Status='" & strStatus & "'")
                    dt.Clear()
                    For Each dr In dataRows
                        dt.ImportRow(dr)
                    Next
                    Me.dgResult.AutoGenerateColumns = False
                    Me.dgResult.DataSource = dt
                End If
            ElseIf Me.txtSearchDate.Visible And DirectCast(Me.txtSearchDate, TextBox).Text.Trim = String.Empty Then
                If strStatus = String.Empty Then
                    dt = SaleReturnBus.SearchAll(Me.intMonth, Me.intYear, SMmodule.mUserID)
                    Me.dgResult.AutoGenerateColumns = False
                    Me.dgResult.DataSource = dt
                Else
                    dtTemp = SaleReturnBus.SearchAll(Me.intMonth, Me.intYear, SMmodule.mUserID)
                    dataRows = dtTemp.Select("Status='" & strStatus & "'")
                    dt.Clear()
                    For Each dr In dataRows
                        dt.ImportRow(dr)
                    Next
                    Me.dgResult.AutoGenerateColumns = False
                    Me.dgResult.DataSource = dt
                End If
            Else
                Select Case strSearch
                    Case constSearchCode
                        If strStatus = String.Empty Then
                            ' The code search has no SaleReturnBus call of its own, so it loads
                            ' the whole month and matches in memory; unlike the other cases it
                            ' always clears and refills dt, even without a status.
                            dtTemp = SaleReturnBus.SearchAll(Me.intMonth, Me.intYear, SMmodule.mUserID)
                            dt.Clear()
                            ' Single quotes are doubled so they stay inside the literal; e.g. AB'C
                            ' becomes Code like '%AB''C%', a substring match anywhere in Code.
                            dataRows = dtTemp.Select("Code like '%" & Me.txtSearch.Text.Trim.Replace("'", "''") & "%'")
                            For Each dr In dataRows
                                dt.ImportRow(dr)
                            Next
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        Else
                            dtTemp = SaleReturnBus.SearchAll(Me.intMonth, Me.intYear, SMmodule.mUserID)
                            dt.Clear()
                            ' Both conditions must hold, combining the substring match on Code
                            ' with the exact status match.
                            dataRows = dtTemp.Select("Code like '%" & Me.txtSearch.Text.Trim.Replace("'", "''") & "%' AND Status='" & strStatus & "'")
                            For Each dr In dataRows
                                dt.ImportRow(dr)
                            Next
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        End If
                    Case constSearchDate
                        ' Only text that IsDate accepts is searched; otherwise nothing is
                        ' reassigned and the grid keeps its previous rows.
                        If IsDate(DirectCast(Me.txtSearchDate, TextBox).Text) Then
                            If strStatus = String.Empty Then
                                ' The text goes through SMmodule.mGetDateSQL and then CDate before
                                ' reaching SearchByDate together with the month, year and user.
                                dt = SaleReturnBus.SearchByDate(Me.intMonth, Me.intYear, CDate(SMmodule.mGetDateSQL(DirectCast(Me.txtSearchDate, TextBox).Text)), SMmodule.mUserID)
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = dt
                            Else
                                dtTemp = SaleReturnBus.SearchByDate(Me.intMonth, Me.intYear, CDate(SMmodule.mGetDateSQL(DirectCast(Me.txtSearchDate, TextBox).Text)), SMmodule.mUserID)
                                ' Status filtering here works on the date results rather than on
                                ' the whole month.
                                dataRows = dtTemp.Select("Status='" & strStatus & "'")
                                dt.Clear()
                                For Each dr In dataRows
                                    dt.ImportRow(dr)
                                Next
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = dt
                            End If
                        End If

                    Case constSearchCustomer

                        If strStatus = String.Empty Then
                            ' Matching is left to SearchByObjectName; the text is only trimmed
                            ' here.
                            Me.dt = SaleReturnBus.SearchByObjectName(Me.intMonth, Me.intYear, txtSearch.Text.Trim, SMmodule.mUserID)
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = Me.dt
                        Else
                            dtTemp = SaleReturnBus.SearchByObjectName(Me.intMonth, Me.intYear, txtSearch.Text.Trim, SMmodule.mUserID)
                            ' Status filtering applies to the customer matches only, not the whole
                            ' month.
                            dataRows = dtTemp.Select("Status='" & strStatus & "'")
                            dt.Clear()
                            For Each dr In dataRows
                                dt.ImportRow(dr)
                            Next
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        End If
                    Case constSearchTotalAmount

                        If strStatus = String.Empty Then
                            ' The amount text is trimmed and passed through
                            ' SMmodule.mGetNumBerSQL; both amount cases read txtSearchAmount and
                            ' differ only in which SaleReturnBus method they call.
                            dt = SaleReturnBus.SearchByTotalAmount(Me.intMonth, Me.intYear, SMmodule.mGetNumBerSQL(DirectCast(Me.txtSearchAmount, TextBox).Text.Trim), SMmodule.mUserID)
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        Else
                            dtTemp = SaleReturnBus.SearchByTotalAmount(Me.intMonth, Me.intYear, SMmodule.mGetNumBerSQL(DirectCast(Me.txtSearchAmount, TextBox).Text.Trim), SMmodule.mUserID)
                            dataRows = dtTemp.Select("Status='" & strStatus & "'")
                            dt.Clear()
                            For Each dr In dataRows
                                dt.ImportRow(dr)
                            Next
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        End If
                    Case constSearchDetailAmount

                        If strStatus = String.Empty Then
                            ' Detail-amount search sends the same converted amount to
                            ' SearchByDetailAmount instead.
                            dt = SaleReturnBus.SearchByDetailAmount(Me.intMonth, Me.intYear, SMmodule.mGetNumBerSQL(DirectCast(Me.txtSearchAmount, TextBox).Text.Trim), SMmodule.mUserID)
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        Else
                            dtTemp = SaleReturnBus.SearchByDetailAmount(Me.intMonth, Me.intYear, SMmodule.mGetNumBerSQL(DirectCast(Me.txtSearchAmount, TextBox).Text.Trim), SMmodule.mUserID)
                            dataRows = dtTemp.Select("Status='" & strStatus & "'")
                            dt.Clear()
                            For Each dr In dataRows
                                dt.ImportRow(dr)
                            Next
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        End If
                    Case constSearchDescription
                        If strStatus = String.Empty Then
                            ' Description and detail-description cases read txtSearch, like the
                            ' code and customer cases, and send its trimmed text to their own
                            ' SaleReturnBus method.
                            dt = SaleReturnBus.SearchByDescription(Me.intMonth, Me.intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        Else
                            dtTemp = SaleReturnBus.SearchByDescription(Me.intMonth, Me.intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                            dataRows = dtTemp.Select("Status='" & strStatus & "'")
                            dt.Clear()
                            For Each dr In dataRows
                                dt.ImportRow(dr)
                            Next
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        End If

                    Case constSearchDetailDesciption
                        If strStatus = String.Empty Then
                            dt = SaleReturnBus.SearchByDetailDescription(Me.intMonth, Me.intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        Else
                            dtTemp = SaleReturnBus.SearchByDetailDescription(Me.intMonth, Me.intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                            dataRows = dtTemp.Select("Status='" & strStatus & "'")
                            dt.Clear()
                            For Each dr In dataRows
                                dt.ImportRow(dr)
                            Next
                            Me.dgResult.AutoGenerateColumns = False
                            Me.dgResult.DataSource = dt
                        End If

                End Select

            End If
        Catch ex As Exception
            ' Any exception from the bus calls, conversions or table operations ends the search
            ' here and is only shown; the grid is not rebound, so it may show a cleared or partly
            ' refilled dt.
            SMmodule.mShowException(ex)
        End Try
    End Sub
End Class
