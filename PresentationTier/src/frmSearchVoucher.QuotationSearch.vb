' Fills the quotation search grid of frmSearchVoucher by querying QuotationBus for the period in
' intMonth and intYear, then optionally narrowing the rows to the category picked in
' cboDeliveryStatus. Search works in a fixed order. It reads the category and field keys, returns
' all rows when the visible input box is blank, and otherwise picks a query by matching
' cboSearch's value against the vKey fields. Category narrowing happens in memory: the query
' result lands in vtblResultsOfAll, DataTable.Select picks rows, and they are copied into
' vtblResult, which is bound to dgResult. Exceptions from any step go to mShowException.
Imports DataAccessTier
Imports BussinessTier
Imports EntityTier
Imports System.Data
Imports System.Drawing
Imports DMA.UserCtr
Imports DMA
Imports SMmodule.SMmodule

Partial Public Class frmSearchVoucher
    Inherits System.Windows.Forms.Form

#Region "Properties"

    ''' <summary>
    ''' vtblResult is the table bound to dgResult. vtblResultsOfAll holds the unfiltered query result
    ''' before the category filter copies rows into vtblResult.
    ''' </summary>
    Private vtblResult As DataTable
    Private vtblResultsOfAll As DataTable
    ''' <summary>
    ''' These hold the field key values compared with cboSearch.SelectedValue. If two were equal,
    ''' only the first matching Case would run. A key matching none of them leaves the grid
    ''' unchanged.
    ''' </summary>
    Private vKeyNumber As String
    Private vKeyDate As String
    Private vKeyObjectName As String
    Private vKeyTotal As String
    Private vKeyDetailAmount As String
    Private vKeyDespcription As String
    Private vKeyDetailDespcription As String


#End Region

#Region "Routines"

    ''' <summary>
    ''' Runs the search chosen by the field key and binds the result to dgResult. A nonzero category
    ''' key narrows any result further, and every query is scoped to intMonth and
    ''' intYear.
    ''' </summary>
    Private Sub Search()

        ' dr and drs are shared by every filtered branch, and drs holds rows that still belong to
        ' vtblResultsOfAll until each one is copied.
        Dim dr As DataRow
        Dim drs() As DataRow
        Dim strKeyCom As String
        Dim strFieldKey As String

       
        Try

            strKeyCom = String.Empty
            ' Index 0 of cboDeliveryStatus means no category filter. Appending String.Empty turns a
            ' Nothing SelectedValue into "", which the branches treat as no filter.
            If cboDeliveryStatus.SelectedIndex = 0 Then
                strKeyCom = String.Empty
            Else
                strKeyCom = cboDeliveryStatus.SelectedValue & String.Empty
            End If
            ' strFieldKey is read here but only used by the Select Case, which runs only if none
            ' of the blank checks below returns first.
            strFieldKey = cboSearch.SelectedValue & String.Empty

            'If keysearch is empty
            If txtSearch.Visible And txtSearch.Text.Trim = String.Empty Then

                If strKeyCom = String.Empty Then
                    ' Unfiltered branches replace vtblResult with the table the query returns, so
                    ' its columns become whatever that query yields. The filtered branches reuse
                    ' that same object.
                    vtblResult = QuotationBus.SearchAll(intMonth, intYear)
                    ' AutoGenerateColumns is turned off before binding so the grid keeps its
                    ' designed columns rather than adding one per table field.
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = vtblResult
                Else
                    ' With a category, the whole period is fetched and narrowed in memory.
                    ' strKeyCom is concatenated between two fixed pieces to form the
                    ' DataTable.Select expression.
                    vtblResultsOfAll = QuotationBus.SearchAll(intMonth, intYear)
                    drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                    ' Clear empties vtblResult but keeps its columns, so imported rows take the
                    ' schema left by the last table assigned to it, and the bound grid refreshes
                    ' from the same object.
                    vtblResult.Clear()
                    For Each dr In drs
                        ' ImportRow is needed because each row in drs still belongs to
                        ' vtblResultsOfAll. Rows.Add of such a row would throw, whereas ImportRow
                        ' copies its values and row state, matching columns by name.
                        vtblResult.ImportRow(dr)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = vtblResult
                End If
                Return
            End If

            ' Reached only when txtSearch is hidden or holds text. It applies the same all-rows
            ' logic for the amount box.
            If txtSearchAmount.Visible And txtSearchAmount.Text.Trim = String.Empty Then

                If strKeyCom = String.Empty Then
                    vtblResult = QuotationBus.SearchAll(intMonth, intYear)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = vtblResult
                Else
                    vtblResultsOfAll = QuotationBus.SearchAll(intMonth, intYear)
                    drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                    vtblResult.Clear()
                    For Each dr In drs
                        vtblResult.ImportRow(dr)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = vtblResult
                End If
                Return
            End If

            ' The same all-rows logic for the date box, reached only when neither check above
            ' returned.
            If txtSearchDate.Visible And txtSearchDate.Text.Trim = String.Empty Then

                If strKeyCom = String.Empty Then
                    vtblResult = QuotationBus.SearchAll(intMonth, intYear)
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = vtblResult
                Else
                    vtblResultsOfAll = QuotationBus.SearchAll(intMonth, intYear)
                    drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                    vtblResult.Clear()
                    For Each dr In drs
                        vtblResult.ImportRow(dr)
                    Next
                    dgResult.AutoGenerateColumns = False
                    dgResult.DataSource = vtblResult
                End If
                Return

            End If

            ' Only one of txtSearch, txtSearchAmount or txtSearchDate is expected to be visible. If the
            ' visible one is blank, the blocks above show every voucher for this user and company
            ' and return, so no case below runs with empty input.
            Select Case strFieldKey

                ' The number case has no dedicated query; it fetches the whole period and filters
                ' by the trimmed txtSearch text in memory. It has no Return, which changes nothing
                ' because the method ends after the Select Case.
                Case vKeyNumber
                    If strKeyCom = String.Empty Then
                        vtblResultsOfAll = QuotationBus.SearchAll(intMonth, intYear)
                        vtblResult.Clear()
                        drs = vtblResultsOfAll.Select(g.ax(736401281) & txtSearch.Text.Trim & g.ax(736425000))
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchAll(intMonth, intYear)
                        vtblResult.Clear()
                        ' With a category, the number text and strKeyCom go into one Select
                        ' expression, so a row must match both in a single pass. For example,
                        ' txtSearch " 12 " and strKeyCom "3" put "12" and "3" into that
                        ' expression.
                        drs = vtblResultsOfAll.Select(g.ax(736401281) & txtSearch.Text.Trim & g.ax(736365531) & strKeyCom & g.ax(736414343))
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    End If


                ' If txtSearchDate is not a date, this case does no search and the grid keeps its
                ' previous contents. The text goes through mGetDateSQL before CDate.
                Case vKeyDate
                    ' IsDate tests the raw text, but the value passed on is CDate of mGetDateSQL's
                    ' output, so a conversion failure there lands in the Catch instead of here.
                    If IsDate(txtSearchDate.Text) Then
                        If strKeyCom = String.Empty Then
                            ' From this case on, each field has its own QuotationBus query, and
                            ' the in-memory Select is used only for the category.
                            vtblResult = QuotationBus.SearchByDate(intMonth, intYear, CDate(mGetDateSQL(txtSearchDate.Text)))
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = vtblResult
                        Else
                            vtblResultsOfAll = QuotationBus.SearchByDate(intMonth, intYear, CDate(mGetDateSQL(txtSearchDate.Text)))
                            drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                            vtblResult.Clear()
                            For Each dr In drs
                                vtblResult.ImportRow(dr)
                            Next
                            dgResult.AutoGenerateColumns = False
                            dgResult.DataSource = vtblResult
                        End If
                        Return
                    End If

                ' Name, description and detail description all read txtSearch, while total and
                ' detail amount read txtSearchAmount.
                Case vKeyObjectName
                    If strKeyCom = String.Empty Then
                        ' For example, txtSearch " abc " sends "abc" to SearchByObjectName. With
                        ' strKeyCom "3", the returned rows are then narrowed by the category
                        ' expression before being copied.
                        vtblResult = QuotationBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByObjectName(intMonth, intYear, txtSearch.Text.Trim)
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    End If
                    Return

                ' Total and detail amount differ only in the QuotationBus method called, and the
                ' amount text is trimmed before mGetNumBerSQL sees it.
                Case vKeyTotal
                    If strKeyCom = String.Empty Then
                        ' Both amount cases read txtSearchAmount and pass it through mGetNumBerSQL
                        ' before the query.
                        vtblResult = QuotationBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim))
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByTotalAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim))
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    End If
                    Return


                ' Matching here is decided by SearchByDetailAmount rather than in memory, as it is
                ' for the total case.
                Case vKeyDetailAmount
                    If strKeyCom = String.Empty Then
                        vtblResult = QuotationBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim))
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByDetailAmount(intMonth, intYear, mGetNumBerSQL(txtSearchAmount.Text.Trim))
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    End If
                    Return

                ' Description and detail description send the trimmed txtSearch text to their own
                ' QuotationBus methods. When txtSearch is visible, empty text cannot reach them
                ' because the first blank check already returned.
                Case vKeyDespcription
                    If strKeyCom = String.Empty Then
                        vtblResult = QuotationBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByDescription(intMonth, intYear, txtSearch.Text.Trim)
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    End If
                    Return

                Case vKeyDetailDespcription
                    If strKeyCom = String.Empty Then
                        vtblResult = QuotationBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim)
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByDetailDescription(intMonth, intYear, txtSearch.Text.Trim)
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgResult.AutoGenerateColumns = False
                        dgResult.DataSource = vtblResult
                    End If
                    Return

            End Select

        Catch ex As System.Exception
            ' An exception from a QuotationBus call, CDate, DataTable.Select or ImportRow ends the
            ' search here, and the grid shows whatever vtblResult held at that moment, which may
            ' be partly cleared or filled.
            mShowException(ex)
        End Try

    End Sub

#End Region

End Class
