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
    ''' vtblResult is the table bound to dgvQuo. vtblResultsOfAll holds the unfiltered query result
    ''' before the category filter copies rows into vtblResult.
    ''' </summary>
    Private vtblResult As DataTable
    Private vtblResultsOfAll As DataTable
    ''' <summary>
    ''' These hold the field key values compared with ctrlFieldKey.SelectedValue. If two were equal,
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

    Dim intThreadUserID As Integer
    Dim intThreadCompany As Integer

#End Region

#Region "Routines"

    ''' <summary>
    ''' Runs the search chosen by the field key and binds the result to dgvQuo. A nonzero category
    ''' key narrows any result further, and every query is scoped to intThreadUserID and
    ''' intThreadCompany.
    ''' </summary>
    Private Sub Search()

        Dim dr As DataRow
        Dim drs() As DataRow
        Dim strKeyCom As String
        Dim strFieldKey As String

       
        Try

            strKeyCom = String.Empty
            ' Index 0 of ctrlSearchKey means no category filter. Appending String.Empty turns a
            ' Nothing SelectedValue into "", which the branches treat as no filter.
            If ctrlSearchKey.SelectedIndex = 0 Then
                strKeyCom = String.Empty
            Else
                strKeyCom = ctrlSearchKey.SelectedValue & String.Empty
            End If
            strFieldKey = ctrlFieldKey.SelectedValue & String.Empty

            'If keysearch is empty
            If ctrlField1.Visible And ctrlField1.Text.Trim = String.Empty Then

                If strKeyCom = String.Empty Then
                    vtblResult = QuotationBus.SearchAll(intThreadUserID, intThreadCompany)
                    ' With AutoGenerateColumns off, the grid shows only its predefined columns and
                    ' adds none for extra columns in the table. It is set before DataSource in
                    ' every branch.
                    dgvQuo.AutoGenerateColumns = False
                    dgvQuo.DataSource = vtblResult
                Else
                    vtblResultsOfAll = QuotationBus.SearchAll(intThreadUserID, intThreadCompany)
                    drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                    ' Clear keeps the table's columns, so ImportRow copies each match into the
                    ' layout the grid is already bound to. vtblResult must already hold a table
                    ' when this path runs.
                    vtblResult.Clear()
                    For Each dr In drs
                        vtblResult.ImportRow(dr)
                    Next
                    dgvQuo.AutoGenerateColumns = False
                    dgvQuo.DataSource = vtblResult
                End If
                Return
            End If

            If txtField1.Visible And txtField1.Text.Trim = String.Empty Then

                If strKeyCom = String.Empty Then
                    vtblResult = QuotationBus.SearchAll(intThreadUserID, intThreadCompany)
                    dgvQuo.AutoGenerateColumns = False
                    dgvQuo.DataSource = vtblResult
                Else
                    vtblResultsOfAll = QuotationBus.SearchAll(intThreadUserID, intThreadCompany)
                    drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                    vtblResult.Clear()
                    For Each dr In drs
                        vtblResult.ImportRow(dr)
                    Next
                    dgvQuo.AutoGenerateColumns = False
                    dgvQuo.DataSource = vtblResult
                End If
                Return
            End If

            If txtField2.Visible And txtField2.Text.Trim = String.Empty Then

                If strKeyCom = String.Empty Then
                    vtblResult = QuotationBus.SearchAll(intThreadUserID, intThreadCompany)
                    dgvQuo.AutoGenerateColumns = False
                    dgvQuo.DataSource = vtblResult
                Else
                    vtblResultsOfAll = QuotationBus.SearchAll(intThreadUserID, intThreadCompany)
                    drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                    vtblResult.Clear()
                    For Each dr In drs
                        vtblResult.ImportRow(dr)
                    Next
                    dgvQuo.AutoGenerateColumns = False
                    dgvQuo.DataSource = vtblResult
                End If
                Return

            End If

            ' Only one of ctrlField1, txtField1 or txtField2 is expected to be visible. If the
            ' visible one is blank, the blocks above show every voucher for this user and company
            ' and return, so no case below runs with empty input.
            Select Case strFieldKey

                ' Number is the only case filtered locally from SearchAll and not by its own
                ' business query. With a category key, number and category are joined in one
                ' filter expression, so a row must match both.
                Case vKeyNumber
                    If strKeyCom = String.Empty Then
                        vtblResultsOfAll = QuotationBus.SearchAll(intThreadUserID, intThreadCompany)
                        vtblResult.Clear()
                        drs = vtblResultsOfAll.Select(g.ax(736401281) & ctrlField1.Text.Trim & g.ax(736425000))
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchAll(intThreadUserID, intThreadCompany)
                        vtblResult.Clear()
                        drs = vtblResultsOfAll.Select(g.ax(736401281) & ctrlField1.Text.Trim & g.ax(736365531) & strKeyCom & g.ax(736414343))
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    End If


                ' If txtField2 is not a date, this case does no search and the grid keeps its
                ' previous contents. The text goes through mGetDateSQL before CDate.
                Case vKeyDate
                    If IsDate(txtField2.Text) Then
                        If strKeyCom = String.Empty Then
                            vtblResult = QuotationBus.SearchByDate(intThreadUserID, intThreadCompany, CDate(mGetDateSQL(txtField2.Text)))
                            dgvQuo.AutoGenerateColumns = False
                            dgvQuo.DataSource = vtblResult
                        Else
                            vtblResultsOfAll = QuotationBus.SearchByDate(intThreadUserID, intThreadCompany, CDate(mGetDateSQL(txtField2.Text)))
                            drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                            vtblResult.Clear()
                            For Each dr In drs
                                vtblResult.ImportRow(dr)
                            Next
                            dgvQuo.AutoGenerateColumns = False
                            dgvQuo.DataSource = vtblResult
                        End If
                        Return
                    End If

                ' Name, description and detail description all read ctrlField1, while total and
                ' detail amount read txtField1.
                Case vKeyObjectName
                    If strKeyCom = String.Empty Then
                        vtblResult = QuotationBus.SearchByObjectName(intThreadUserID, intThreadCompany, ctrlField1.Text.Trim)
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByObjectName(intThreadUserID, intThreadCompany, ctrlField1.Text.Trim)
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    End If
                    Return

                Case vKeyTotal
                    If strKeyCom = String.Empty Then
                        ' Both amount cases read txtField1 and pass it through mGetNumBerSQL
                        ' before the query.
                        vtblResult = QuotationBus.SearchByTotalAmount(intThreadUserID, intThreadCompany, mGetNumBerSQL(txtField1.Text.Trim))
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByTotalAmount(intThreadUserID, intThreadCompany, mGetNumBerSQL(txtField1.Text.Trim))
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    End If
                    Return


                Case vKeyDetailAmount
                    If strKeyCom = String.Empty Then
                        vtblResult = QuotationBus.SearchByDetailAmount(intThreadUserID, intThreadCompany, mGetNumBerSQL(txtField1.Text.Trim))
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByDetailAmount(intThreadUserID, intThreadCompany, mGetNumBerSQL(txtField1.Text.Trim))
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    End If
                    Return

                Case vKeyDespcription
                    If strKeyCom = String.Empty Then
                        vtblResult = QuotationBus.SearchByDescription(intThreadUserID, intThreadCompany, ctrlField1.Text.Trim)
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByDescription(intThreadUserID, intThreadCompany, ctrlField1.Text.Trim)
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    End If
                    Return

                Case vKeyDetailDespcription
                    If strKeyCom = String.Empty Then
                        vtblResult = QuotationBus.SearchByDetailDescription(intThreadUserID, intThreadCompany, ctrlField1.Text.Trim)
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    Else
                        vtblResultsOfAll = QuotationBus.SearchByDetailDescription(intThreadUserID, intThreadCompany, ctrlField1.Text.Trim)
                        drs = vtblResultsOfAll.Select(g.ax(736365545) & strKeyCom & g.ax(736414343))
                        vtblResult.Clear()
                        For Each dr In drs
                            vtblResult.ImportRow(dr)
                        Next
                        dgvQuo.AutoGenerateColumns = False
                        dgvQuo.DataSource = vtblResult
                    End If
                    Return

            End Select

        Catch ex As System.Exception
            ' On any error the grid keeps whatever binding it had when the failure happened, and
            ' the exception is shown to the user.
            mShowException(ex)
        End Try

    End Sub

#End Region

End Class
