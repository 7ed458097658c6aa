' Handles the detail grid of the import/export form, one row per product line. A cell handler,
' keyed by column name, works on the current row. It looks up products, stores and units, fills
' the cells that depend on them, works out the row's two amounts and then calls CalcTotalAmount to
' refresh the two header totals. The paint handler draws merged header bands over fixed column
' ranges. A key handler moves focus and, unless the field Ordering_Type matches a fixed value,
' rebuilds the grid on F4 or F5.
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Partial Public Class frmImExportDirect
    ''' <summary>
    ''' Only read in this file, by the key handler: when it equals a fixed value, F4 and F5 return
    ''' without opening the vendor list or rebuilding the grid.
    ''' </summary>
    Dim Ordering_Type As String
    ''' <summary>
    ''' Both fieldName and each column Name are lowercased before the Select Case compares them, so
    ''' the match ignores case. All reads and writes go to dtgInput.CurrentRow. The product, store,
    ''' unit and quantity branches write dependent cells and, where amounts change, call
    ''' CalcTotalAmount so the totals follow each edit.
    ''' </summary>
    Private Sub dataGrid_CellDoubleClick(ByVal fieldName As String)
        Try
            Dim dblAmount, dblPrice As Double, strProductKey, strStoreKey, strUnitInItemID As String
            Dim dblConvertion As Double
            dblAmount = 0 : dblPrice = 0
            Dim dr As DataGridViewRow = dtgInput.CurrentRow

            ' Passed to the product, store and unit choice dialogs opened below.
            strUnitInItemID = g.ax(736425043)

            Select Case fieldName.ToLower
                Case colItemName.Name.ToLower

                    strProductKey = dr.Cells(fieldName).Value & String.Empty


                    ' A blank product cell ends here, and no other cell in the row is touched.
                    If strProductKey.Trim = String.Empty Then Exit Sub

                    ' The typed key is checked in upper case. When it is unknown, the product
                    ' choice dialog opens with the typed text. If nothing is chosen, the item,
                    ' name, unit, second unit, spec, branch and note cells are cleared, but prices
                    ' and amounts are kept.
                    If ProductBus.isExist(strProductKey.ToUpper) = False Then
                        Dim frm As New frmProductChoice(strUnitInItemID, strProductKey)
                        mShowFromDialog(frm)
                        strProductKey = frm.retProductID
                        If strProductKey = String.Empty Then
                            dr.Cells(fieldName).Value = strProductKey
                            dr.Cells(colItemCode.Name).Value = String.Empty
                            dr.Cells(colUnit.Name).Value = String.Empty
                            dr.Cells(colUnit2.Name).Value = String.Empty
                            dr.Cells(colSpec.Name).Value = String.Empty
                            dr.Cells(colBranch.Name).Value = String.Empty
                            dr.Cells(colNote.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    ' From here the row is refilled from the product record. The item cell takes
                    ' the product's own ID, and the name cell takes the name, with the spec
                    ' wrapped in two fixed strings when the spec is not empty.
                    Dim obj As ProductEntity = ProductBus.GetItemByKey(strProductKey)
                    dr.Cells(fieldName).Value = obj.ID
                    dr.Cells(colItemCode.Name).Value = obj.Name & IIf(obj.Spec <> String.Empty, g.ax(736397636) & obj.Spec & g.ax(736397629), String.Empty)
                    dr.Cells(colUnit.Name).Value = obj.UnitIn
                    dr.Cells(colSpec.Name).Value = obj.Spec

                    ' colSumOrder takes BuyPrice only when the row's unit (UnitIn) is the
                    ' product's first unit; for any other unit the cell keeps its earlier value.
                    If obj.UnitID = dr.Cells(colUnit.Name).Value & String.Empty Then
                        dr.Cells(colSumOrder.Name).Value = mFormatNumber(CDbl(obj.BuyPrice), mIntDigit_Price)
                    ElseIf obj.UnitID2 = dr.Cells(colUnit.Name).Value & String.Empty Then
                    End If

                    ' colSumImport takes SalePrice for the first unit and SalePrice2 for the
                    ' second; if UnitIn matches neither, the old value stays.
                    If obj.UnitID = dr.Cells(colUnit.Name).Value & String.Empty Then
                        dr.Cells(colSumImport.Name).Value = mFormatNumber(CDbl(obj.SalePrice), mIntDigit_Price)
                    ElseIf obj.UnitID2 = dr.Cells(colUnit.Name).Value & String.Empty Then
                        dr.Cells(colSumImport.Name).Value = mFormatNumber(CDbl(obj.SalePrice2), mIntDigit_Price)
                    End If

                    ' With one unit there is no second unit. Otherwise colUnit2 becomes the unit
                    ' that isn't UnitIn (UnitID2 when UnitIn is UnitID, else UnitID). colStock
                    ' then gets the colOldStock quantity converted from colUnit to colUnit2, with
                    ' the request date passed along.
                    If obj.UnitID = obj.UnitID2 Then
                        dr.Cells(colUnit2.Name).Value = String.Empty
                    ElseIf obj.UnitID <> obj.UnitID2 Then
                        dr.Cells(colUnit2.Name).Value = IIf(obj.UnitID = obj.UnitIn, obj.UnitID2, obj.UnitID)
                        dblConvertion = mGetConvertionQuantity(obj.ID, String.Empty, mGetNumberDouble(dr.Cells(colOldStock.Name).Value), dr.Cells(colUnit.Name).Value, dr.Cells(colUnit2.Name).Value, txtRequestDate.Text)
                        dr.Cells(colStock.Name).Value = mFormatNumber(dblConvertion, mIntDigit_Quantity)
                    End If

                    ' A store list with exactly one entry fills the branch cell automatically.
                    If StoreBus.GetListArr.Count = 1 Then
                        dr.Cells(colBranch.Name).Value = CType(StoreBus.GetListArr(0), StoreEntity).ID
                    End If

                    ' The two row amounts are colSumAmount = colSumImport × colNewStock and
                    ' colDiscount = colSumOrder × colOldStock. For example, a price of 12.5 and a
                    ' quantity of 4 give 50.
                    Dim dblSumQtyOrder As Double = mGetNumberDouble(dr.Cells(colOldStock.Name).Value)
                    Dim dblOrderPrice As Double = mGetNumberDouble(dr.Cells(colNewStock.Name).Value)
                    Dim dblImportPrice As Double = mGetNumberDouble(dr.Cells(colSumImport.Name).Value)
                    Dim dblStockPrice As Double = mGetNumberDouble(dr.Cells(colSumOrder.Name).Value)
                    Dim dblAMT1 As Double = dblImportPrice * dblOrderPrice
                    Dim dblAMT2 As Double = dblStockPrice * dblSumQtyOrder

                    dr.Cells(colSumAmount.Name).Value = mFormatNumber(dblAMT1, mIntDigit_Amount)
                    dr.Cells(colDiscount.Name).Value = mFormatNumber(dblAMT2, mIntDigit_Amount)
                    CalcTotalAmount()
                ' Blank store cells exit at once. An unknown code opens the store choice and
                ' writes back whatever is chosen, even empty. A known code is stored in upper
                ' case.
                Case colBranch.Name.ToLower
                    strStoreKey = dr.Cells(fieldName).Value & String.Empty
                    If strStoreKey.Trim = String.Empty Then Exit Sub

                    If StoreBus.isExist(strStoreKey.ToUpper) = False Then
                        Dim frm As New frmStoreChoice(strUnitInItemID)
                        mShowFromDialog(frm)
                        strStoreKey = frm.retStoreID
                        dr.Cells(fieldName).Value = strStoreKey
                        Exit Sub
                    Else
                        dr.Cells(fieldName).Value = strStoreKey.ToUpper
                    End If

                Case colItemCode.Name.ToLower
                    If dr.Cells(fieldName).Value & String.Empty = String.Empty Then Exit Sub
                    Dim arr2 As New ArrayList
                    arr2 = ProductBus.SearchByName(dr.Cells(fieldName).Value)
                    ' The name matches by part, so the product cell takes the only match or the
                    ' first product named exactly as typed (in any case); no match, or several none
                    ' named so, leaves it unchanged. Only the ID is set here, not the rest of the
                    ' row.
                    For Each obj As ProductEntity In arr2
                        If mIsProductNamed(arr2, obj, dr.Cells(fieldName).Value) Then
                            dr.Cells(colItemName.Name).Value = obj.ID
                            Exit For
                        End If
                    Next

                ' Without a product on the row, a unit can't be checked, so both unit cells are
                ' cleared.
                Case colUnit.Name.ToLower
                    If dr.Cells(colItemName.Name).Value & String.Empty = String.Empty Then
                        dr.Cells(colUnit.Name).Value = String.Empty
                        dr.Cells(colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If

                    ' The typed unit is uppercased. If it is neither of the product's two units,
                    ' the unit choice dialog for that product decides it; an empty choice clears
                    ' both unit cells and stops, leaving prices and amounts as they were.
                    Dim obj As ProductEntity = ProductBus.GetItemByKey(dr.Cells(colItemName.Name).Value & String.Empty)
                    Dim UnitID As String = dr.Cells(colUnit.Name).Value & String.Empty
                    UnitID = UnitID.ToString.ToUpper

                    If obj.UnitID <> UnitID And obj.UnitID2 <> UnitID Then
                        Dim frm As New frmUnitChoice(strUnitInItemID, obj.ID)
                        mShowFromDialog(frm)
                        UnitID = frm.retUnitID
                        dr.Cells(colUnit.Name).Value = UnitID
                    Else
                        dr.Cells(colUnit.Name).Value = UnitID
                    End If

                    If UnitID = String.Empty Then
                        dr.Cells(colUnit.Name).Value = String.Empty
                        dr.Cells(colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If

                    ' Only the buy price is refreshed on a unit change; colSumImport is not
                    ' updated here, unlike in the product branch.
                    If obj.UnitID = dr.Cells(colUnit.Name).Value & String.Empty Then
                        dr.Cells(colSumOrder.Name).Value = mFormatNumber(CDbl(obj.BuyPrice), mIntDigit_Price)
                    ElseIf obj.UnitID2 = dr.Cells(colUnit.Name).Value & String.Empty Then
                    End If

                    If obj.UnitID <> obj.UnitID2 Then
                        ' Here the second unit is the product unit other than the one just chosen,
                        ' not the one picked against UnitIn as in the product branch.
                        dr.Cells(colUnit2.Name).Value = IIf(obj.UnitID = UnitID, obj.UnitID2, obj.UnitID)
                        dblConvertion = mGetConvertionQuantity(obj.ID, String.Empty, mGetNumberDouble(dr.Cells(colOldStock.Name).Value), dr.Cells(colUnit.Name).Value, dr.Cells(colUnit2.Name).Value, txtRequestDate.Text)
                        dr.Cells(colStock.Name).Value = mFormatNumber(dblConvertion, mIntDigit_Quantity)
                    End If


                    ' Same two row amounts as the product branch, worked out again because
                    ' colSumOrder may have changed.
                    Dim dblImportPrice As Double = mGetNumberDouble(dr.Cells(colSumImport.Name).Value)
                    Dim dblStockPrice As Double = mGetNumberDouble(dr.Cells(colSumOrder.Name).Value)
                    Dim dblSumQtyOrder As Double = mGetNumberDouble(dr.Cells(colOldStock.Name).Value)
                    Dim dblOrderPrice As Double = mGetNumberDouble(dr.Cells(colNewStock.Name).Value)
                    Dim dblAMT1 As Double = dblImportPrice * dblOrderPrice
                    Dim dblAMT2 As Double = dblStockPrice * dblSumQtyOrder
                    dr.Cells(colSumAmount.Name).Value = mFormatNumber(dblAMT1, mIntDigit_Amount)
                    dr.Cells(colDiscount.Name).Value = mFormatNumber(dblAMT2, mIntDigit_Amount)
                    CalcTotalAmount()

                Case colSumImport.Name.ToLower
                    ' An edited import price is multiplied by colNewStock and the product goes to
                    ' colSumAmount; colDiscount is left alone.
                    Dim dblOrderPrice As Double = mGetNumberDouble(dr.Cells(fieldName).Value)
                    Dim dblSumQtyOrder As Double = mGetNumberDouble(dr.Cells(colNewStock.Name).Value)
                    Dim dblAMT As Double = dblOrderPrice * dblSumQtyOrder
                    dr.Cells(colSumAmount.Name).Value = mFormatNumber(dblAMT, mIntDigit_Amount)
                    CalcTotalAmount()

                Case colSumOrder.Name.ToLower
                    ' An edited colSumOrder price is multiplied by colOldStock and the product
                    ' goes to colDiscount.
                    Dim dblImportPrice As Double = mGetNumberDouble(dr.Cells(fieldName).Value)
                    Dim dblSumQtyOrder As Double = mGetNumberDouble(dr.Cells(colOldStock.Name).Value)
                    Dim dblAMT As Double = dblImportPrice * dblSumQtyOrder
                    dr.Cells(colDiscount.Name).Value = mFormatNumber(dblAMT, mIntDigit_Amount)
                    CalcTotalAmount()
                Case colOldStock.Name.ToLower
                    ' Editing colOldStock also overwrites colNewStock with the same quantity. For
                    ' example, with quantity 3, colSumImport 10 and colSumOrder 8, colDiscount
                    ' becomes 24, colNewStock becomes 3 and colSumAmount becomes 30.
                    Dim dblSumQtyOrder As Double = mGetNumberDouble(dr.Cells(fieldName).Value)
                    Dim dblImportPrice As Double = mGetNumberDouble(dr.Cells(colSumImport.Name).Value)
                    Dim dblStockPrice As Double = mGetNumberDouble(dr.Cells(colSumOrder.Name).Value)
                    Dim dblAMT As Double = dblStockPrice * dblSumQtyOrder
                    dr.Cells(colDiscount.Name).Value = mFormatNumber(dblAMT, mIntDigit_Amount)

                    Dim dblSumQtyOrder_Old As Double = dblSumQtyOrder
                    dblAMT = dblImportPrice * dblSumQtyOrder_Old

                    dr.Cells(colNewStock.Name).Value = mFormatNumber(dblSumQtyOrder_Old, mIntDigit_Quantity)
                    dr.Cells(colSumAmount.Name).Value = mFormatNumber(dblAMT, mIntDigit_Amount)
                    CalcTotalAmount()

                    ' After the totals, the converted stock is refreshed. With no product, no unit
                    ' or no second unit the branch exits, and colStock keeps its old value.
                    Dim obj As ProductEntity = ProductBus.GetItemByKey(dr.Cells(colItemName.Name).Value & String.Empty)
                    Dim UnitID As String = dr.Cells(colUnit.Name).Value & String.Empty
                    UnitID = UnitID.ToString.ToUpper
                    Dim UnitID_Preference As String = dr.Cells(colUnit2.Name).Value & String.Empty

                    If obj Is Nothing Or UnitID = String.Empty Or UnitID_Preference = String.Empty Then Exit Sub

                    If obj.UnitID <> obj.UnitID2 Then
                        dr.Cells(colUnit2.Name).Value = IIf(obj.UnitID = UnitID, obj.UnitID2, obj.UnitID)
                        UnitID_Preference = dr.Cells(colUnit2.Name).Value & String.Empty
                        ' UnitID_Preference is read again once colUnit2 is rewritten, so the
                        ' quantity converts into the second unit just written.
                        dblConvertion = mGetConvertionQuantity(obj.ID, String.Empty, dblSumQtyOrder, UnitID, UnitID_Preference, txtRequestDate.Text)
                        dr.Cells(colStock.Name).Value = mFormatNumber(dblConvertion, mIntDigit_Quantity)
                    End If

                Case colNewStock.Name.ToLower
                    ' Only colSumAmount changes when colNewStock is edited.
                    Dim dblOrderPrice As Double = mGetNumberDouble(dr.Cells(fieldName).Value)
                    Dim dblImportPrice As Double = mGetNumberDouble(dr.Cells(colSumImport.Name).Value)
                    Dim dblAMT As Double = dblImportPrice * dblOrderPrice
                    dr.Cells(colSumAmount.Name).Value = mFormatNumber(dblAMT, mIntDigit_Amount)
                    CalcTotalAmount()
                ' Edits to colStock trigger nothing.
                Case colStock.Name.ToLower
            End Select
        Catch ex As Exception
            ' Cells written before the failure stay written; the error is only shown.
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every repaint, so the merged bands over column indexes 5–8, 9–11 and 12–13 are drawn
    ''' again each time. mGetStringByLang picks each caption from a pair of fixed strings.
    ''' </summary>
    Private Sub dtgInput_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dtgInput.Paint
        Try
            mMergeHeader(dtgInput, sender, e, 5, 8, mGetStringByLang(g.ax(736418426), g.ax(736400857)), mBackColorString, mColorString)
            mMergeHeader(dtgInput, sender, e, 9, 11, mGetStringByLang(g.ax(736418750), g.ax(736397752)), mBackColorString, mColorString)
            mMergeHeader(dtgInput, sender, e, 12, 13, mGetStringByLang(g.ax(736425096), g.ax(736425853)), mBackColorString, mColorString)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds up every grid row. txtNetAmount is the sum of colSumAmount minus txtOverBalance, and
    ''' txtTotalNetAmount is the sum of colDiscount. For example, rows of 50 and 30 with an over
    ''' balance of 5 give 75 and the sum of the two colDiscount values.
    ''' </summary>
    Private Sub CalcTotalAmount()
        Try
            Dim dblAmountTotal1, dblAmountTotal2 As Double
            dblAmountTotal1 = 0 : dblAmountTotal2 = 0
            For Each dr As DataGridViewRow In dtgInput.Rows
                dblAmountTotal1 += mGetNumberDouble(dr.Cells(colSumAmount.Name).Value)
                dblAmountTotal2 += mGetNumberDouble(dr.Cells(colDiscount.Name).Value)
            Next
            txtNetAmount.Text = mFormatNumber(dblAmountTotal1 - mGetNumberDouble(txtOverBalance.Text), mIntDigit_Amount)
            txtTotalNetAmount.Text = mFormatNumber(dblAmountTotal2, mIntDigit_Amount)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter always moves focus forward. Down and Up move focus forward or back only while
    ''' txtVendorID is not showing its list. F4 opens the vendor list for the menu item found by a
    ''' fixed command and then rebuilds the grid, and F5 only rebuilds it.
    ''' </summary>
    Private Sub dtgInput_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True  '' <== tắt tiếng bip của enter
            ' The arguments mean: go forward, tab stops only, include nested controls, and wrap
            ' around at the end.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtVendorID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtVendorID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then

            If Ordering_Type = g.ax(736423642) Then
                Return
            End If

            ' GetItemByKey's result supplies the menu itemID that the vendor list dialog needs.
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(g.ax(736427627))
            Dim frm As New frmVendorList(objMenu.itemID)
            mShowFromDialog(frm)
            ' The grid is rebuilt only after the dialog call returns.
            mCreateDataGrid()
        ElseIf e.KeyCode = Keys.F5 Then
            If Ordering_Type = g.ax(736423642) Then
                Return
            End If
            mCreateDataGrid()
        End If

    End Sub
End Class
