' Reloads the voucher search grid with stock transfers for the current month, year and user,
' narrowed by one chosen field and an optional voucher type. LocalSearching compares cboSearch's
' selected value with the m_ string fields to pick a field, calls the matching StockTransferBus
' search and binds the result to dgResult. When a type is chosen, the fetched table goes to
' m_DT_AllData and its matching rows are copied into m_DT_Master, which must already hold a table
' because it is cleared rather than replaced. Any exception is passed to SMmodule.mShowException.
Imports BussinessTier
Imports EntityTier
Partial Public Class frmSearchVoucher
    Inherits Form

#Region " Member Variables "
    ''' <summary>
    ''' Table bound to dgResult. Unfiltered paths replace it with a fresh search result, while
    ''' type-filtered and voucher paths clear it and refill it in place, so a filtered path needs an
    ''' earlier assignment.
    ''' </summary>
    Dim m_DT_Master As DataTable
    ''' <summary>
    ''' Holds the raw result of the latest search before rows are picked out with Select. It is
    ''' never bound to the grid.
    ''' </summary>
    Dim m_DT_AllData As DataTable
    ''' <summary>
    ''' Matched against the selected value of cboSearch to choose which field the search uses.
    ''' </summary>
    Dim m_Voucher As String
    ''' <summary>
    ''' Like m_Voucher, each of these holds a value compared with cboSearch's selected value. The
    ''' Case list is tried in order, so if two fields held the same value, the earlier Case would
    ''' win.
    ''' </summary>
    Dim m_Date As String
    Dim m_ObjectName As String
    Dim m_TotalAmount As String
    Dim m_DetailAmount As String
    Dim m_Description As String
    Dim m_DetailDescription As String
#End Region

#Region " Searching "

#Region " Local Methods "
    ''' <summary>
    ''' Reloads the grid for the current user and date range. It applies the search text to the
    ''' field chosen in cboSearch, and to the voucher type in cboDeliveryStatus unless its first entry is
    ''' selected.
    ''' </summary>
    Private Sub LocalSearching()
        Try
            Dim dr As DataRow
            Dim drs As DataRow()
            Dim sortString As String
            Dim SortType As String = String.Empty

            ' Index 0 turns the type filter off. For other entries, concatenating with
            ' String.Empty turns a Nothing SelectedValue into an empty string, which also leaves
            ' the filter off.
            If Me.cboDeliveryStatus.SelectedIndex = 0 Then
                SortType = String.Empty
            Else
                SortType = Me.cboDeliveryStatus.SelectedValue & String.Empty
            End If

            ' Same conversion as above, so a Nothing selection is compared as a string without a
            ' null check.
            sortString = Me.cboSearch.SelectedValue & String.Empty

            ' Select Case True takes the first case whose condition is true. The first three cases
            ' catch a visible search box left blank and list every row for the period, filtered
            ' only by type. For example, with txtSearch hidden and txtSearchAmount visible but
            ' blank, the second case runs. A visible box holding text falls through to Case Else.
            ' And evaluates both sides, so the Text of a hidden box is still read.
            Select Case True
                Case Me.txtSearch.Visible = True And Me.txtSearch.Text.Trim = String.Empty
                    If SortType = String.Empty Then
                        ' Assigning a new table here is also what gives m_DT_Master a table that
                        ' the filtered paths can later clear.
                        m_DT_Master = StockTransferBus.SearchAll(intMonth, intYear, SMmodule.mUserID)
                        ' With AutoGenerateColumns off, the grid shows only its predefined columns
                        ' instead of adding one for each table column.
                        Me.dgResult.AutoGenerateColumns = False
                        Me.dgResult.DataSource = m_DT_Master
                    Else
                        m_DT_AllData = StockTransferBus.SearchAll(intMonth, intYear, SMmodule.mUserID)
                        ' The type filter runs in memory on the fetched table. For SortType "A"
                        ' the expression is SortType='A'.
                        drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                        ' ImportRow adds a copy of each selected row, so the rows stay in
                        ' m_DT_AllData while m_DT_Master keeps its own schema and binding.
                        m_DT_Master.Clear()
                        For Each dr In drs
                            m_DT_Master.ImportRow(dr)
                        Next
                        Me.dgResult.AutoGenerateColumns = False
                        Me.dgResult.DataSource = m_DT_Master
                    End If
                Case Me.txtSearchAmount.Visible = True And Me.txtSearchAmount.Text.Trim = String.Empty
                    If SortType = String.Empty Then
                        m_DT_Master = StockTransferBus.SearchAll(intMonth, intYear, SMmodule.mUserID)
                        Me.dgResult.AutoGenerateColumns = False
                        Me.dgResult.DataSource = m_DT_Master
                    Else
                        m_DT_AllData = StockTransferBus.SearchAll(intMonth, intYear, SMmodule.mUserID)
                        drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                        m_DT_Master.Clear()
                        For Each dr In drs
                            m_DT_Master.ImportRow(dr)
                        Next
                        Me.dgResult.AutoGenerateColumns = False
                        Me.dgResult.DataSource = m_DT_Master
                    End If
                Case Me.txtSearchDate.Visible = True And Me.txtSearchDate.Text.Trim = String.Empty
                    If SortType = String.Empty Then
                        m_DT_Master = StockTransferBus.SearchAll(intMonth, intYear, SMmodule.mUserID)
                        Me.dgResult.AutoGenerateColumns = False
                        Me.dgResult.DataSource = m_DT_Master
                    Else
                        m_DT_AllData = StockTransferBus.SearchAll(intMonth, intYear, SMmodule.mUserID)
                        drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                        m_DT_Master.Clear()
                        For Each dr In drs
                            m_DT_Master.ImportRow(dr)
                        Next
                        Me.dgResult.AutoGenerateColumns = False
                        Me.dgResult.DataSource = m_DT_Master
                    End If
                Case Else
                    ' Each field reads a different input: the voucher number, object name and
                    ' descriptions use txtSearch, the date uses txtSearchDate, and the amounts use
                    ' txtSearchAmount.
                    Select Case sortString
                        Case m_Voucher
                            If SortType = String.Empty Then
                                m_DT_AllData = StockTransferBus.SearchAll(intMonth, intYear, SMmodule.mUserID)
                                m_DT_Master.Clear()
                                ' The voucher search always fetches the whole period and matches
                                ' in memory. Single quotes are doubled so they do not end the
                                ' literal. Typing 12 gives VoucherNo like '%12%', which matches
                                ' any voucher number containing 12.
                                drs = m_DT_AllData.Select("VoucherNo like " & "'%" & Me.txtSearch.Text.Trim.Replace("'", "''") & "%'")
                                For Each dr In drs
                                    m_DT_Master.ImportRow(dr)
                                Next
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            Else
                                m_DT_AllData = StockTransferBus.SearchAll(intMonth, intYear, SMmodule.mUserID)
                                m_DT_Master.Clear()
                                ' Both conditions go into one Select expression, so rows must
                                ' match the voucher text and the type at once.
                                drs = m_DT_AllData.Select("VoucherNo like " & "'%" & Me.txtSearch.Text.Trim.Replace("'", "''") _
                                                          & "%' and SortType='" & SortType & "'")
                                For Each dr In drs
                                    m_DT_Master.ImportRow(dr)
                                Next
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            End If
                        Case m_Date
                            ' If IsDate rejects the text, nothing is fetched or rebound, and the
                            ' grid keeps its previous rows without any message.
                            If IsDate(Me.txtSearchDate.Text) Then
                                If SortType = String.Empty Then
                                    m_DT_Master = StockTransferBus. _
                                                    SearchByDate(intMonth, intYear, CDate(SMmodule.mGetDateSQL(Me.txtSearchDate.Text)), SMmodule.mUserID)
                                    Me.dgResult.AutoGenerateColumns = False
                                    Me.dgResult.DataSource = m_DT_Master
                                Else
                                    m_DT_AllData = StockTransferBus. _
                                                    SearchByDate(intMonth, intYear, CDate(SMmodule.mGetDateSQL(Me.txtSearchDate.Text)), SMmodule.mUserID)
                                    drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                                    m_DT_Master.Clear()
                                    For Each dr In drs
                                        m_DT_Master.ImportRow(dr)
                                    Next
                                    Me.dgResult.AutoGenerateColumns = False
                                    Me.dgResult.DataSource = m_DT_Master
                                End If
                            End If
                        Case m_ObjectName
                            If SortType = String.Empty Then
                                ' The trimmed text goes straight to SearchByObjectName, so
                                ' matching on the object name happens in the business tier and
                                ' only the type filter is applied here.
                                m_DT_Master = StockTransferBus.SearchByObjectName(intMonth, intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            Else
                                m_DT_AllData = StockTransferBus.SearchByObjectName(intMonth, intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                                drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                                m_DT_Master.Clear()
                                For Each dr In drs
                                    m_DT_Master.ImportRow(dr)
                                Next
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            End If
                        Case m_TotalAmount
                            If SortType = String.Empty Then
                                ' The amount text is converted by mGetNumBerSQL before
                                ' SearchByTotalAmount matches it against the voucher total.
                                m_DT_Master = StockTransferBus.SearchByTotalAmount(intMonth, intYear, SMmodule.mGetNumBerSQL(Me.txtSearchAmount.Text.Trim), SMmodule.mUserID)
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            Else
                                m_DT_AllData = StockTransferBus.SearchByTotalAmount(intMonth, intYear, SMmodule.mGetNumBerSQL(Me.txtSearchAmount.Text.Trim), SMmodule.mUserID)
                                drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                                m_DT_Master.Clear()
                                For Each dr In drs
                                    m_DT_Master.ImportRow(dr)
                                Next
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            End If
                        Case m_DetailAmount
                            If SortType = String.Empty Then
                                ' Same conversion as the total amount, but SearchByDetailAmount
                                ' matches the amount of detail lines instead.
                                m_DT_Master = StockTransferBus.SearchByDetailAmount(intMonth, intYear, SMmodule.mGetNumBerSQL(Me.txtSearchAmount.Text.Trim), SMmodule.mUserID)
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            Else
                                m_DT_AllData = StockTransferBus.SearchByDetailAmount(intMonth, intYear, SMmodule.mGetNumBerSQL(Me.txtSearchAmount.Text.Trim), SMmodule.mUserID)
                                drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                                m_DT_Master.Clear()
                                For Each dr In drs
                                    m_DT_Master.ImportRow(dr)
                                Next
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            End If
                        Case m_Description
                            If SortType = String.Empty Then
                                ' The description is matched by SearchByDescription using the
                                ' trimmed txtSearch text.
                                m_DT_Master = StockTransferBus.SearchByDescription(intMonth, intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            Else
                                m_DT_AllData = StockTransferBus.SearchByDescription(intMonth, intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                                drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                                m_DT_Master.Clear()
                                For Each dr In drs
                                    m_DT_Master.ImportRow(dr)
                                Next
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            End If
                        Case m_DetailDescription
                            If SortType = String.Empty Then
                                ' Same as the description search, but SearchByDetailDescription
                                ' matches the descriptions of detail lines.
                                m_DT_Master = StockTransferBus.SearchByDetailDescription(intMonth, intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            Else
                                m_DT_AllData = StockTransferBus.SearchByDetailDescription(intMonth, intYear, Me.txtSearch.Text.Trim, SMmodule.mUserID)
                                drs = m_DT_AllData.Select("SortType='" & SortType & "'")
                                m_DT_Master.Clear()
                                For Each dr In drs
                                    m_DT_Master.ImportRow(dr)
                                Next
                                Me.dgResult.AutoGenerateColumns = False
                                Me.dgResult.DataSource = m_DT_Master
                            End If
                    End Select
            End Select
        Catch ex As Exception
            ' Errors from any branch end here. For example, Clear on an unassigned m_DT_Master in
            ' a filtered path throws and is shown, and the grid keeps whatever was bound before.
            SMmodule.mShowException(ex)
        End Try
    End Sub
#End Region

#End Region

End Class
