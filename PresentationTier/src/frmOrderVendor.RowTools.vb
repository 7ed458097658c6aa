' Holds the row tools of the vendor order form's detail grid, dgDetail, which shows the DataTable
' mTable. It copies the row above into the current row, inserts a blank row, fills the unit price
' from a formula dialog and writes product details for the current cell into lblInformation.
' Changing dtpMonth reloads _mListOrderVendor for that month and loads its last entry. Most
' actions first check the form state in mTypeNumber against STATE_ADDNEW and finish by calling
' SetSumColumn so the totals follow the grid.
Imports BussinessTier
Imports EntityTier

Imports SMmodule.SMmodule


Partial Public Class frmOrderVendor
    Inherits Form

    ''' <summary>
    ''' Passed to mSetRightForm when the chosen month has orders; it is not set in this file.
    ''' </summary>
    Private mMenuItemID As String

    ''' <summary>
    ''' Copies each cell of the row above into the current row, so row 0, which has nothing above
    ''' it, is left alone.
    ''' </summary>
    Private Sub CopyPreviousRow()
        Try


            Dim strTabName As String = Me.tabDetail.SelectedTab.Name

            Select Case strTabName.ToLower


                Case Me.tabOrderDetail.Name.ToLower
                    If Not dgDetail.CurrentCell Is Nothing Then
                        If dgDetail.CurrentCell.RowIndex = 0 Then Exit Sub
                        ' On the last grid row a blank row is appended to mTable before the copy.
                        If dgDetail.CurrentCell.RowIndex = dgDetail.RowCount - 1 Then


                            Me.AddDetailRow()

                        End If

                        Dim currentRow As DataGridViewRow
                        Dim checkRow As DataGridViewRow

                        currentRow = dgDetail.CurrentRow
                        checkRow = dgDetail.Rows(dgDetail.CurrentCell.RowIndex - 1)
                        Dim idx As Integer = 0

                        ' The copy goes by cell position, so both rows must share the same column
                        ' layout; every column is copied, product and price columns included.
                        For idx = 0 To checkRow.Cells.Count - 1
                            currentRow.Cells(idx).Value = checkRow.Cells(idx).Value
                        Next
                    End If

            End Select
            ' SetSumColumn runs after the Select, even when another tab is selected.
            Me.SetSumColumn()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Menu entry for the price formula; it does nothing while the upper-cased mTypeNumber equals
    ''' STATE_ADDNEW.
    ''' </summary>
    Private Sub cellEditingOutSide(ByVal e As Object, ByVal v As EventArgs) Handles mnuItem_formula.Click
        If Not Me.mTypeNumber.ToUpper = STATE_ADDNEW Then

            Me.ShowPriceFormula()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the current cell is in the unit price column. frmFormula is opened through
    ''' mShowFromDialog, and its dblResult is read once that call returns.
    ''' </summary>
    Private Sub ShowPriceFormula()


        If Not dgDetail.CurrentCell Is Nothing Then


            Dim currentRow As DataGridViewRow
            currentRow = dgDetail.CurrentRow

            If dgDetail.Columns(dgDetail.CurrentCell.ColumnIndex).Name <> Me.colUnitPrice.Name Then
                Exit Sub
            Else
                Dim doub As Double = 0.0
                Dim frm As New frmFormula
                mShowFromDialog(frm)
                doub = frm.dblResult
                ' The dialog result is written with mIntDigit_Quantity digits. ValidateGridCell then gets the
                ' price column name.
                currentRow.Cells(colUnitPrice.Name).Value = mFormatNumber(doub, mIntDigit_Quantity)
                Me.ValidateGridCell(Me.colUnitPrice.Name)
            End If
        End If

    End Sub

    ''' <summary>
    ''' These change handlers have no Handles clause. Each calls RefreshSumOnChange only when
    ''' mTypeNumber equals STATE_ADDNEW and a chosen control is enabled, and that control is not
    ''' always the one named in the handler, as here with dtpMonth.
    ''' </summary>
    Private Sub cboMonthYear_TextChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.dtpMonth.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub numDay_ValueChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtDeliveryTime.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub txtDiscount_TextChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtExtras.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub cmbOtherCostPercent_TextChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtExtras.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If

    End Sub

    Private Sub cmbOtherCostMoney_TextChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtExtras.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub txtTax_TextChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtExtras.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub txtDeposit_TextChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtDeposit.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtDeliveryDate.Enabled Then
        End If
    End Sub

    Private Sub txtPayment_TextChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtDeposit.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    ''' <summary>
    ''' Not applies only to the comparison, so this runs when the state differs from STATE_ADDNEW
    ''' and txtDeliveryTime is enabled. And evaluates both sides.
    ''' </summary>
    Private Sub numDay_Leave(ByVal e As Object, ByVal v As EventArgs)
        If Not Me.mTypeNumber = STATE_ADDNEW And Me.txtDeliveryTime.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub txtOtherInfo_Leave(ByVal e As Object, ByVal v As EventArgs)
        If Not Me.mTypeNumber = STATE_ADDNEW And Me.txtNoteOther.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub txtOtherInfo_TextChanged(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber = STATE_ADDNEW And Me.txtNoteOther.Enabled Then
            Me.RefreshSumOnChange(e, v)
        End If
    End Sub

    Private Sub txtNameOrder_TextChanged(ByVal e As Object, ByVal v As EventArgs)


    End Sub

    Private Sub txtDescOrder_TextChanged(ByVal e As Object, ByVal v As EventArgs)

    End Sub

    Private Sub txtNoteOrder_TextChanged(ByVal e As Object, ByVal v As EventArgs)

    End Sub


    ''' <summary>
    ''' Returns at once when the grid has no current cell; otherwise it passes the current column's
    ''' name on to ShowInfoForColumn.
    ''' </summary>
    Private Sub ShowCellInfo(ByVal e As Object, ByVal v As EventArgs)
        Try
            If Me.dgDetail.CurrentCell Is Nothing Then Exit Sub
            Dim cName As String = Me.dgDetail.Columns(Me.dgDetail.CurrentCell.ColumnIndex).Name

            Me.ShowInfoForColumn(cName)

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' An empty current cell, or any column other than product ID, product name or unit price, puts
    ''' mStrDefaultInfo in the label. For those three columns the product is looked up by the row's
    ''' product ID.
    ''' </summary>
    Private Sub ShowInfoForColumn(ByVal cName As String)
        Try
            Dim currentContent As String = String.Empty
            Dim curContentArr() As String
            Dim ID As String = String.Empty
            Dim Name As String = String.Empty
            Dim Quantity As Double = 0
            Dim Money As Double = 0
            Dim FieldValue As String = String.Empty
            Dim OtherValue As String = String.Empty
            Dim dteTemp As Date
            Dim colIndex As Integer
            Dim tempStr As String = String.Empty
            Dim colName As String
            ' Concatenating String.Empty turns a cell holding Nothing into an empty string.
            currentContent = dgDetail.CurrentRow.Cells(Me.colProductID.Name).Value & String.Empty
            colName = String.Empty

            tempStr = dgDetail.CurrentCell.Value & String.Empty
            colIndex = dgDetail.CurrentCell.ColumnIndex


            If tempStr.Trim = String.Empty Then
                Me.lblInformation.Text = mStrDefaultInfo

                Exit Sub
            End If

            Select Case cName.ToLower



                Case Me.colProductID.Name.ToLower, Me.colProductName.Name.ToLower, Me.colUnitPrice.Name.ToLower
                    Dim ansObj As Object = ProductBus.GetItemByKey(currentContent)
                    If Not ansObj Is Nothing Then
                        ' The ID and name are joined with mStrDefaultSplit, giving the text that
                        ' goes to mGetTextForLabelInfo; if the lookup returns Nothing, FieldValue
                        ' stays empty.
                        FieldValue = CType(ansObj, ProductEntity).ID & InformationString.mStrDefaultSplit & CType(ansObj, ProductEntity).Name
                    End If
                    ' CDate throws when txtDat does not hold a date, and the Catch then reports it
                    ' through mShowException.
                    dteTemp = New Date(Me.mCurrentYear, CDate(Me.txtDat.Text).Month, 1)

                    dteTemp = CDate(Me.txtDat.Text)

                    If currentContent <> String.Empty And colName <> String.Empty Then
                        OtherValue = String.Empty
                    End If

                Case Else
                    Me.lblInformation.Text = mStrDefaultInfo
                    Exit Sub

            End Select


            Me.lblInformation.Text = mGetTextForLabelInfo(Me.lblInformation, FieldValue, OtherValue)

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Both branches add a fresh row from mTable.NewRow and refresh dgDetail; NewRow alone would
    ''' not add the row to the table.
    ''' </summary>
    Private Sub AddDetailRow()
        Try
            If Me.mTable.Rows.Count = 0 Then

                Me.mTable.Rows.Add(Me.mTable.NewRow)
                Me.dgDetail.Refresh()


            Else


                Me.mTable.Rows.Add(Me.mTable.NewRow)


                Me.dgDetail.Refresh()

            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter or Down moves focus forward to the next tab stop, going into nested controls and
    ''' wrapping at the end; SuppressKeyPress keeps the key from reaching the current control.
    ''' </summary>
    Private Sub OtherInfoNext(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Runs when dtpMonth changes. It clears the current order and the on-screen fields, stores the
    ''' new month and year, reloads the list and sets the input boxes for the current state.
    ''' </summary>
    Private Sub LoadOrderVendor(ByVal e As Object, ByVal v As EventArgs) Handles dtpMonth.ValueChanged
        Me.mCurrentID = String.Empty
        Me.mClearInfo()
        Me.mCurrentMonth = Me.dtpMonth.Value.Month
        Me.mCurrentYear = Me.dtpMonth.Value.Year
        ' mPosition stays -1 when _mListOrderVendor is empty.
        Me.mPosition = -1
        Me._mListOrderVendor = Me.LoadListOrderVendor()
        Me.SetStateBox(Me.mTypeNumber)
        If Me._mListOrderVendor.Count > 0 Then
            mSetRightForm(Me, Me.mMenuItemID)
            ' Loads the last entry of _mListOrderVendor. For 5 entries mPosition becomes 4.
            Me.mPosition = Me._mListOrderVendor.Count - 1
            Me.LoadInfo(CType(Me._mListOrderVendor(Me.mPosition), OrderVendorEntity).ID)
        Else
            ' With no orders for the month, the grid is bound to the detail table returned for an
            ' empty order ID. AutoGenerateColumns is off, so only the grid's own columns show.
            Me.mTable = OrderVendorDetailBus.ListByOrderVendorID(String.Empty)
            Me.dgDetail.AutoGenerateColumns = False
            Me.dgDetail.DataSource = Me.mTable
        End If
        Me.SetStateButton()
        Me.SetSumColumn()
    End Sub

    ''' <summary>
    ''' Recomputes the totals only when the form is not in the STATE_ADDNEW state. RefreshSumOnLeave
    ''' below does the same and has no Handles clause.
    ''' </summary>
    Private Sub RefreshSumOnChange(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber <> STATE_ADDNEW Then
            Me.SetSumColumn()
        End If
    End Sub

    Private Sub RefreshSumOnLeave(ByVal e As Object, ByVal v As EventArgs)
        If Me.mTypeNumber <> STATE_ADDNEW Then
            Me.SetSumColumn()
        End If
    End Sub

    ''' <summary>
    ''' Fills two autocomplete lists side by side from ProductBus.GetListArr, IDs into col and names
    ''' into col2. The typed For Each casts each element, so an element that is not a ProductEntity
    ''' throws.
    ''' </summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim arr As New ArrayList
        arr = ProductBus.GetListArr()
        Dim item As ProductEntity
        For Each item In arr
            col.Add(item.ID)
            col2.Add(item.Name)
        Next
    End Sub

    ''' <summary>
    ''' Runs each time the grid shows an editor. TryCast gives Nothing for editors that are not
    ''' TextBoxes, and those are left as they are.
    ''' </summary>
    Private Sub SetEditingAutoComplete(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgDetail.EditingControlShowing
        Dim colName As String = Me.dgDetail.Columns(Me.dgDetail.CurrentCell.ColumnIndex).Name
        If colName.Equals("") Then
            Dim txtID As TextBox = TryCast(e.Control, TextBox)
            If txtID IsNot Nothing Then
                txtID.AutoCompleteMode = AutoCompleteMode.Suggest
                txtID.AutoCompleteSource = AutoCompleteSource.CustomSource
                txtID.AutoCompleteCustomSource = DataCollection
            End If
        ElseIf colName.Equals("") Then
            Dim txtName As TextBox = TryCast(e.Control, TextBox)
            If txtName IsNot Nothing Then
                txtName.AutoCompleteMode = AutoCompleteMode.Suggest
                txtName.AutoCompleteSource = AutoCompleteSource.CustomSource
                txtName.AutoCompleteCustomSource = DataCollectionByName
            End If
        Else
            ' Autocomplete is switched off for other columns because the grid reuses the same
            ' editing TextBox across columns, so a setting left by an earlier column would
            ' otherwise carry over.
            Dim txtOther As TextBox = TryCast(e.Control, TextBox)
            If txtOther IsNot Nothing Then
                txtOther.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' The insert menu does nothing while the form is in the STATE_ADDNEW state.
    ''' </summary>
    Private Sub insertRowOutSide(ByVal e As Object, ByVal v As EventArgs) Handles mnuItem_InsertRow.Click
        If Me.mTypeNumber.ToUpper = STATE_ADDNEW Then Exit Sub
        Me.InsertDetailRow()
    End Sub

    ''' <summary>
    ''' Inserts a blank row above the current one on the order-detail tab, then makes the first cell
    ''' of the new row current. Nothing is inserted above row 0.
    ''' </summary>
    Private Sub InsertDetailRow()
        Try
            Dim strTabName As String = Me.tabDetail.SelectedTab.Name
            ' Held as Object and converted with CInt at each use.
            Dim rowIndex As Object

            Select Case strTabName.ToLower

                Case Me.tabOrderDetail.Name.ToLower
                    If Not dgDetail.CurrentCell Is Nothing Then
                        If dgDetail.CurrentCell.RowIndex = 0 Then Exit Sub

                        rowIndex = dgDetail.CurrentCell.RowIndex
                        ' The blank DataTable row goes in at the current index and pushes the
                        ' current row down. Rows 0 and up must be bound to mTable for the index to
                        ' match.
                        Me.mTable.Rows.InsertAt(Me.mTable.NewRow, CInt(rowIndex))
                        dgDetail.Rows(CInt(rowIndex)).Cells(0).Selected = True
                        dgDetail.CurrentCell = dgDetail.Rows(CInt(rowIndex)).Cells(0)
                        dgDetail.Refresh()
                    End If

            End Select
            Me.SetSumColumn()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
End Class
