' Handles the invoice-line side of a sale-return form. On load it fetches the list of returns,
' shows the last one or binds the detail grid to an empty table, and tracks the form mode in
' _strActionID. Picking an export invoice copies that invoice's lines into _dtDetail, the table
' behind dgvDetail. Row pricing divides stock cost by stock quantity, and the mLoadGridView flag
' stops combo-box events while the invoice list is being rebuilt.
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports SMmodule.SMmodule
Partial Public Class frmSaleReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form mode. Methods here compare it with an empty string, action_new and action_view to
    ''' choose how stock is counted, how prices are found and whether edits are allowed.
    ''' </summary>
    Private _strActionID As String
    ''' <summary>
    ''' Position in _aryList of the shown record; set to -1 on load, then to the last entry when any
    ''' records exist.
    ''' </summary>
    Private _current_index As Integer
    Private _year As Integer
    Private _month As Integer
    ''' <summary>
    ''' Sale-return records from mGetList; Load reads the entries as SaleReturnEntity.
    ''' </summary>
    Private _aryList As ArrayList
    Private _strSeparator As String
    Private _dtDetail As DataTable
    ''' <summary>
    ''' Set to False while LoadInvoiceNo refills txtInvoiceNo, so txtInvoiceNo_SelectedValueChanged
    ''' ignores selections fired by the rebinding.
    ''' </summary>
    Private mLoadGridView As Boolean
    Private _strNameForm As String

    ''' <summary>
    ''' Adds up Quantity over every line of the export that carries the product. It returns False,
    ''' after a message showing that total, when the total is below dblQuantity. Any exception is
    ''' shown and the function then falls through to VB's default result, False.
    ''' </summary>
    Private Function mCheckQuantityReturn(ByVal strProductID As String, ByVal strExportID As String, ByVal dblQuantity As Double) As Boolean
        Try
            'get quantity đã nhập
            Dim row As DataRow
            Dim _rows As DataRow()
            Dim _price, _quantityReturnNow As Double
            Dim table As DataTable
            _price = 0
            _quantityReturnNow = 0
            table = ExportDetailBus.ListByExportID(strExportID)
            ' Filter text is built by string concatenation, so the product ID goes straight into
            ' the DataTable.Select expression.
            _rows = table.Select("ProductID ='" & strProductID & "'")
            For Each row In _rows
                _quantityReturnNow += mGetNumberDouble(row("Quantity"))
            Next
            'get quantity được nhập
            _price = 0
            If _quantityReturnNow < _price + dblQuantity Then
                mShowMessage(mStrCaptionMessage, mStrMsgCheckQuantityReturn, _quantityReturnNow & ";" & _price, "")
                Return False
            End If
            Return True
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Function

    ''' <summary>
    ''' Enter or Down moves focus to the next control; suppressing the key stops the combo from also
    ''' acting on it, so Down does not change the selection.
    ''' </summary>
    Private Sub cboExport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboExport.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Mode and list must be set up before changeStatus runs at the end, since it reads the
    ''' resulting state.
    ''' </summary>
    Private Sub frmSaleReturn_LoadList(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strIDMaster = String.Empty
        mCheckExistNote()
        _month = CType(Date.Now, Date).Month
        _year = CType(Date.Now, Date).Year
        _current_index = -1
        _aryList = mGetList()
        LoadStatusAction(_strActionID)
        If _aryList.Count > 0 Then
            mSetRightForm(Me, _strNameForm)
            _current_index = _aryList.Count - 1
            LoadInfo(CType(_aryList(_current_index), SaleReturnEntity).ID)
        Else
            ' With no records, binding to the detail table for an empty ID gives the grid a table
            ' to edit, and turning off AutoGenerateColumns keeps only the designer's columns.
            _dtDetail = SaleReturnDetailBus.ListBySaleReturnID(String.Empty)
            dgvDetail.AutoGenerateColumns = False
            dgvDetail.DataSource = _dtDetail
        End If
        changeStatus()
    End Sub

    ''' <summary>
    ''' Inventory for one day from GlobalBus, adjusted by the grid. With an empty mode the grid's
    ''' quantities for the same product and stock are added back; in new mode they are subtracted.
    ''' Example: stock 10 and grid rows totalling 3 give 13 and 7 respectively. An empty product ID
    ''' returns 0 without any lookup.
    ''' </summary>
    Private Function GetQuantityInStock(ByVal strProductID As String, ByVal strStockID As String, ByVal strUnitID As String, ByVal dDate As Date) As Double
        If strProductID = String.Empty Then
            Return 0
        End If
        Dim dblQtyInGrid As Double
        Dim dgvRow As DataGridViewRow
        Dim dblQuantity As Double = GlobalBus.GetQuantityInventory(strProductID, strStockID, strUnitID, dDate, dDate)
        dblQtyInGrid = 0
        Dim strUnit As String = ProductBus.GetItemByKey(strProductID).UnitID
        Select Case _strActionID
            Case ""
                For Each dgvRow In dgvDetail.Rows
                    If dgvRow.Cells(colProductID.Name).Value & String.Empty = strProductID And dgvRow.Cells(colStockID.Name).Value & String.Empty = strStockID Then
                        dblQtyInGrid += mGetNumberDouble(dgvRow.Cells(colQty.Name).Value)
                    End If
                Next
                dblQuantity += dblQtyInGrid
            Case action_new
                For Each dgvRow In dgvDetail.Rows
                    If dgvRow.Cells(colProductID.Name).Value & String.Empty = strProductID And dgvRow.Cells(colStockID.Name).Value & String.Empty = strStockID Then
                        dblQtyInGrid += mGetNumberDouble(dgvRow.Cells(colQty.Name).Value)
                    End If
                Next
                dblQuantity -= dblQtyInGrid
        End Select
        Return dblQuantity
    End Function

    ''' <summary>
    ''' Merges header columns 9 and 10 under one caption picked by language.
    ''' </summary>
    Private Sub dgvDetail_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            mMergeHeader(dgvDetail, sender, e, 9, 10, mGetStringByLang(strDGV_Flag1, strDGV_Flag2), mBackColorString, mColorString, True)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills txtInvoiceNo with exports returned for the date and customer. Each item's text joins
    ''' the name of export type 1, a row value, _strSeparator and a formatted date. An empty result
    ''' clears the DataSource instead of binding an empty list.
    ''' </summary>
    Private Sub LoadInvoiceNo(ByVal dDate As Date, ByVal strCustomerID As String)
        mLoadGridView = False
        Dim arr As ArrayList
        Dim row As DataRow
        Dim strID, strName As String
        Dim obj As ObjectForComboBox
        Dim table As DataTable = ExportBus.ListForSaleReturn(1, dDate, strCustomerID)
        arr = New ArrayList
        For Each row In table.Rows
            strID = row("") & String.Empty
            strName = ExportTypeBus.GetItemByKey(1).Name & "" & row("") & _strSeparator & "" & CDate(row("")).ToString("")
            obj = New ObjectForComboBox(strID, strName, strName)
            arr.Add(obj)
        Next
        If arr.Count > 0 Then
            mLoadComboBox(txtInvoiceNo, arr, "", "", "")
        Else
            txtInvoiceNo.DataSource = Nothing
        End If
        mLoadGridView = True
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control, as in cboExport_KeyDown, but Down is left to the
    ''' control.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the lines only after LoadInvoiceNo has finished, when a value is selected and the
    ''' form is not in view mode.
    ''' </summary>
    Private Sub txtInvoiceNo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not mLoadGridView Then Exit Sub
        Dim strExportID As String = CStr(txtInvoiceNo.SelectedValue & String.Empty)
        If strExportID <> String.Empty AndAlso _strActionID <> action_view Then
            LoadDetaiExportDetail(strExportID)
        End If
    End Sub

    ''' <summary>
    ''' Replaces every row of _dtDetail with copies of the export's lines, then appends one blank
    ''' row for new input. _dtDetail must already be assigned, for example by Load's empty-list
    ''' branch.
    ''' </summary>
    Private Sub LoadDetaiExportDetail(ByVal strExportID As String)
        _dtDetail.Rows.Clear()
        Dim rowSource, rowNew As DataRow
        Dim table As DataTable = ExportDetailBus.ListByExportID(strExportID)
        For Each rowSource In table.Rows
            rowNew = _dtDetail.NewRow()
            rowNew("") = rowSource("")
            rowNew("") = rowSource("")
            rowNew("") = rowSource("")
            rowNew("") = rowSource("")
            rowNew("") = rowSource("")
            rowNew("Quantity") = rowSource("Quantity")
            rowNew("") = rowSource("")
            rowNew("") = rowSource("")
            rowNew("") = rowSource("")
            rowNew("") = rowSource("")
            rowNew("") = rowSource("")
            _dtDetail.Rows.Add(rowNew)
        Next
        rowNew = _dtDetail.NewRow()
        _dtDetail.Rows.Add(rowNew)
        changeStatus()
    End Sub

    ''' <summary>
    ''' Fills two autocomplete lists from the same product list, IDs into col and names into col2,
    ''' in matching order.
    ''' </summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim ar As New ArrayList
        ar = ProductBus.GetListArr
        Dim item As ProductEntity
        For Each item In ar
            col.Add(item.ID)
            col2.Add(item.Name)
        Next
    End Sub

    ''' <summary>
    ''' The grid reuses its editing TextBox across columns. The else branch turns autocomplete off
    ''' again so ID or name suggestions do not carry over into other columns.
    ''' </summary>
    Private Sub dgvDetail_EditingControlShowing(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)

        'Them vao de xu ly autowcomplate grid
        Dim ss As String = Me.dgvDetail.Columns(dgvDetail.CurrentCell.ColumnIndex).Name
        If ss.Equals(colProductID.Name) Then
            Dim autoText As TextBox = TryCast(e.Control, TextBox)
            If autoText IsNot Nothing Then
                autoText.AutoCompleteMode = AutoCompleteMode.Suggest
                autoText.AutoCompleteSource = AutoCompleteSource.CustomSource
                autoText.AutoCompleteCustomSource = DataCollection
            End If
        ElseIf ss.Equals(colProductName.Name) Then
            Dim autoText As TextBox = TryCast(e.Control, TextBox)
            If autoText IsNot Nothing Then
                autoText.AutoCompleteMode = AutoCompleteMode.Suggest
                autoText.AutoCompleteSource = AutoCompleteSource.CustomSource
                autoText.AutoCompleteCustomSource = DataCollectionByName
            End If
        Else
            Dim autoText As TextBox = TryCast(e.Control, TextBox)
            If autoText IsNot Nothing Then
                autoText.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prices a grid row at average stock cost: the CostAmount from GetUnitCostPrice divided by the
    ''' stock quantity in the row's unit, rounded to mIntDigit_Price. Amount is that price times the
    ''' row quantity, rounded to mIntDigit_Amount.
    ''' </summary>
    Private Sub CalculateRow(ByVal strProductId As String, ByVal mRow As DataGridViewRow)
        Dim NewAmount As Double
        Dim Qty2 As Double = mGetNumberDouble(mRow.Cells(colQty.Name).Value)
        Dim objProduct As ProductEntity = ProductBus.GetItemByKey(strProductId)
        Dim InStockAmount2 As Double
        Dim InStockQty As Double = 0.0
        Dim InStockAmount As Double = 0.0
        Dim row As DataRow
        Dim NewPrice As Double = 0.0
        row = GlobalBus.GetUnitCostPrice(mStoreID, objProduct.ID, CStr(mRow.Cells(colUnit1.Name).Value & String.Empty), CDate(txtinvoicedate.Text))
        ' Shows a message when colUnit2 is the product's base unit, the quantity is non-zero and
        ' colQty1 is zero; the calculation still goes on.
        If mRow.Cells(colUnit2.Name).Value & String.Empty = objProduct.UnitID And Qty2 <> 0 And mGetNumberDouble(mRow.Cells(colQty1.Name).Value) = 0 Then
            mShowMessage(String.Empty, mStrMsgInput, mStrCaption, mStrCaptionMessage)
        End If

        ' CostPrice and SumAmount are read into InStockQty and InStockAmount, swapped when the
        ' returned unit differs from the product's base unit. An empty cell counts as 0.
        If row("UnitID") & String.Empty = objProduct.UnitID Then
            InStockQty = CType(IIf(row("CostPrice") & String.Empty = String.Empty, "0", row("CostPrice")), Double)
            InStockAmount = CType(IIf(row("SumAmount") & String.Empty = String.Empty, "0", row("SumAmount")), Double)
        Else
            InStockQty = CType(IIf(row("SumAmount") & String.Empty = String.Empty, "0", row("SumAmount")), Double)
            InStockAmount = CType(IIf(row("CostPrice") & String.Empty = String.Empty, "0", row("CostPrice")), Double)
        End If

        InStockAmount2 = CType(IIf(row("CostAmount") & String.Empty = String.Empty, "0", row("CostAmount")), Double)
        ' In new mode a row that already has a saved detail ID adds its old quantity and cost
        ' amount back before averaging. Example: cost 1000 over 8 units plus an old 200 over 2
        ' gives 1200/10 = 120, not 1000/8 = 125.
        If _strActionID = action_new Then
            Dim OldCostAmount As Double
            Dim OldQty As Double = 0.0
            Dim OldQty2 As Double = 0.0
            OldCostAmount = 0.0
            If mRow.Cells(MyCol_SaleReturnDetailID.Name).Value & String.Empty <> String.Empty Then
                Dim saleReturnDetail2 As SaleReturnDetailEntity
                saleReturnDetail2 = SaleReturnDetailBus.GetItemByKey(CStr(mRow.Cells(MyCol_SaleReturnDetailID.Name).Value & String.Empty))
                If saleReturnDetail2.UnitID = objProduct.UnitID Then
                    OldQty = CType(saleReturnDetail2.Quantity, Double)
                    OldQty2 = CType(saleReturnDetail2.Quantity2, Double)
                Else
                    OldQty = CType(saleReturnDetail2.Quantity2, Double)
                    OldQty2 = CType(saleReturnDetail2.Quantity, Double)
                End If
                OldCostAmount = CType(saleReturnDetail2.CostAmount, Double)
            End If
            ' When the row unit is the base unit, the price uses the base-unit quantity and the
            ' amount uses colQty; otherwise it uses the other quantity and colQty1. A zero divisor
            ' leaves the price at 0.
            If mRow.Cells(colUnit.Name).Value & String.Empty = objProduct.UnitID Then
                If InStockQty + OldQty <> 0 Then
                    If OldCostAmount <> 0 And OldQty <> 0 Then
                        NewPrice = Math.Round((InStockAmount2 + OldCostAmount) / (InStockQty + OldQty), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf InStockQty <> 0 Then
                        NewPrice = Math.Round(InStockAmount2 / InStockQty, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
                Qty2 = mGetNumberDouble(mRow.Cells(colQty.Name).Value)
            Else
                If InStockAmount + OldQty2 <> 0 Then
                    If OldCostAmount <> 0 And OldQty2 <> 0 Then
                        NewPrice = Math.Round((InStockAmount2 + OldCostAmount) / (InStockAmount + OldQty2), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf InStockAmount <> 0 Then
                        NewPrice = Math.Round(InStockAmount2 / InStockAmount, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
                Qty2 = mGetNumberDouble(mRow.Cells(colQty1.Name).Value)
            End If
        Else
            If mRow.Cells(colUnit.Name).Value & String.Empty = objProduct.UnitID Then
                If InStockQty <> 0 Then
                    NewPrice = Math.Round(InStockAmount2 / InStockQty, mIntDigit_Price, MidpointRounding.AwayFromZero)
                End If
                Qty2 = mGetNumberDouble(mRow.Cells(colQty.Name).Value)
            Else
                If InStockAmount <> 0 Then
                    NewPrice = Math.Round(InStockAmount2 / InStockAmount, mIntDigit_Price, MidpointRounding.AwayFromZero)
                End If
                Qty2 = mGetNumberDouble(mRow.Cells(colQty1.Name).Value)
            End If
        End If

        NewAmount = 0.0
        ' Example: price 120 times quantity 3 gives amount 360; both are written back as formatted
        ' text.
        NewAmount = Math.Round(NewPrice * Qty2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
        mRow.Cells(colPrice.Name).Value = mFormatNumber(NewPrice, mIntDigit_Price)
        mRow.Cells(colAmount.Name).Value = mFormatNumber(NewAmount, mIntDigit_Amount)
    End Sub

    Private Sub btnInsertRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' View mode blocks inserting; the mode is upper-cased before the comparison.
        If _strActionID.ToUpper() = action_view Then Exit Sub
        InsertRow()
    End Sub

    ''' <summary>
    ''' Works only on the detail tab. It inserts a blank DataRow into _dtDetail at the current
    ''' cell's index and moves the current cell to its first column. The grid row index is used as
    ''' the table index, so the two must match. Nothing is inserted when the current cell is in the
    ''' first row.
    ''' </summary>
    Private Sub InsertRow()
        Dim strTabName As String
        Dim rowIndex As Object
        Try
            strTabName = cboTabAttachment.SelectedTab.Name
            Select Case strTabName.ToLower()
                Case tabSODetail.Name.ToLower()
                    If dgvDetail.CurrentCell IsNot Nothing Then
                        If dgvDetail.CurrentCell.RowIndex = 0 Then Exit Sub
                        rowIndex = dgvDetail.CurrentCell.RowIndex
                        _dtDetail.Rows.InsertAt(_dtDetail.NewRow(), CInt(rowIndex))
                        dgvDetail.Rows(CInt(rowIndex)).Cells(0).Selected = True
                        dgvDetail.CurrentCell = dgvDetail.Rows(CInt(rowIndex)).Cells(0)
                        dgvDetail.Refresh()
                    End If
            End Select
            ' Runs after any tab, even when no row was inserted, so the form's status always
            ' refreshes.
            changeStatus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
End Class
