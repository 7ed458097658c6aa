' Handles line editing on the vendor order form. When a detail grid cell changes, ValidateGridCell
' resolves the product, fills its name, units and buy price, converts the quantity into the second
' unit, recomputes the line amount, and then calls SetSumColumn to refresh the footer totals. Each
' branch that writes an amount ends in SetSumColumn, and so does row deletion, so the totals stay
' derived from the grid alone. The vendor and date handlers skip their lookups while mID equals
' ConstNew. Voucher search loads a record and then syncs mPosition with its index in
' _mListOrderVendor.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports Protect

Partial Public Class frmOrderVendor
    Inherits System.Windows.Forms.Form

#Region "Khai bao bien"
    ''' <summary>
    ''' The handlers below compare this against ConstNew and return early when they are equal;
    ''' DeleteRow and _ShortDelete_Click upper-case it before comparing.
    ''' </summary>
    Dim mID As String
    ''' <summary>
    ''' Passed with mAllowToPO to frmSearchVoucher in FindVoucher.
    ''' </summary>
    Dim mAllowToMPR As Integer
    Dim mAllowToPO As Integer


#End Region

    ''' <summary>
    ''' Recalculates the current row after the cell named by columnName is edited. The name is
    ''' matched in lower case against the grid's column names, so each edited column picks exactly
    ''' one branch and any column not listed does nothing.
    ''' </summary>
    Private Sub ValidateGridCell(ByVal columnName As String)
        Dim dblAmount As Double
        Dim dblQuantity As Double
        Dim dr As DataGridViewRow
        Dim functionCode As String
        Dim productID As String
        Dim objProduct As ProductEntity
        Dim objCategory As CategoriesEntity
        Dim frmProduct As frmProductChoice
        Dim convQuantity As Double
        Dim price As Double
        Dim quantity As Double
        Dim amount As Double
        Dim productList As ArrayList
        Dim objProductUnit As ProductEntity
        Dim unitID As String
        Dim frmUnit As frmUnitChoice
        Dim convQuantityUnit As Double
        Dim priceUnit As Double
        Dim quantityUnit As Double
        Dim amountUnit As Double
        Dim priceEdit As Double
        Dim quantityEdit As Double
        Dim amountEdit As Double
        Dim quantityChange As Double
        Dim priceChange As Double
        Dim amountChange As Double
        Dim objProductQuantity As ProductEntity
        Dim unitQuantity As String
        Dim unit2Quantity As String
        Dim convQuantityChange As Double

        Try
            dblAmount = 0
            dblQuantity = 0
            dr = Me.dgDetail.CurrentRow
            functionCode = "FUNCTION_CODE"
            Select Case columnName.ToLower
                Case Me.colProductID.Name.ToLower
                    ' Appending String.Empty makes an unset cell read as an empty string rather
                    ' than failing in CStr.
                    productID = CStr(dr.Cells(columnName).Value & String.Empty)
                    If productID.Trim = String.Empty Then Exit Sub
                    ' An ID that is not found, after upper-casing, opens the product chooser
                    ' seeded with the typed text. Cancelling, which returns an empty ID, clears
                    ' the ID, name and both unit cells and leaves the price and amount as they
                    ' were.
                    If Not ProductBus.isExist(productID.ToUpper) Then
                        frmProduct = New frmProductChoice(functionCode, productID)
                        mShowFromDialog(frmProduct)
                        productID = frmProduct.retProductID
                        If productID = String.Empty Then
                            dr.Cells(columnName).Value = productID
                            dr.Cells(Me.colProductName.Name).Value = String.Empty
                            dr.Cells(Me.colUnit.Name).Value = String.Empty
                            dr.Cells(Me.colUnit2.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    objProduct = ProductBus.GetItemByKey(productID)
                    dr.Cells(columnName).Value = objProduct.ID
                    dr.Cells(Me.colProductName.Name).Value = objProduct.Name & IIf(objProduct.Spec <> String.Empty, "SPEC_PREFIX" & objProduct.Spec & "SPEC_SUFFIX", String.Empty)
                    dr.Cells(Me.colUnit.Name).Value = objProduct.UnitIn
                    objCategory = CategoriesBus.GetItemByKey(objProduct.CategoryID)
                    ' The spec flag comes from the product's category, not from the product
                    ' itself.
                    If objCategory.IsExportBySpec Then
                        dr.Cells(Me.colSpec.Name).Value = "SPEC_FLAG"
                    Else
                        dr.Cells(Me.colSpec.Name).Value = String.Empty
                    End If
                    ' A price is written only when the incoming unit equals one of the product's
                    ' two units. Otherwise the price cell keeps its previous value and the amount
                    ' below is computed from that old price.
                    If objProduct.UnitID = dr.Cells(Me.colUnit.Name).Value & String.Empty Then
                        dr.Cells(Me.colUnitPrice.Name).Value = mFormatNumber(CDbl(objProduct.BuyPrice), mIntDigit_Price)
                    ElseIf objProduct.UnitID2 = dr.Cells(Me.colUnit.Name).Value & String.Empty Then
                        dr.Cells(Me.colUnitPrice.Name).Value = mFormatNumber(CDbl(objProduct.BuyPrice), mIntDigit_Price)
                    End If
                    ' A product whose two units are the same has no second unit, so the converted
                    ' quantity cell is not touched in that case.
                    If objProduct.UnitID = objProduct.UnitID2 Then
                        dr.Cells(Me.colUnit2.Name).Value = String.Empty
                    ElseIf objProduct.UnitID <> objProduct.UnitID2 Then
                        ' The second unit is whichever one is not the incoming unit; with UnitID
                        ' "BOX", UnitID2 "PCS" and UnitIn "BOX" it becomes "PCS".
                        dr.Cells(Me.colUnit2.Name).Value = IIf(objProduct.UnitID = objProduct.UnitIn, objProduct.UnitID2, objProduct.UnitID)
                        ' CDate throws if txtDat does not hold a date. The Catch below then
                        ' reports it, and the cells already written in this branch stay as they
                        ' are.
                        convQuantity = mGetConvertionQuantity(objProduct.ID, Nothing, mGetNumberDouble(dr.Cells(Me.colQuantity.Name).Value), CStr(dr.Cells(Me.colUnit.Name).Value), CStr(dr.Cells(Me.colUnit2.Name).Value), CDate(Me.txtDat.Text))
                        dr.Cells(Me.colQuantity2.Name).Value = mFormatNumber(convQuantity, mIntDigit_Quantity)
                    End If
                    price = mGetNumberDouble(dr.Cells(Me.colUnitPrice.Name).Value)
                    quantity = mGetNumberDouble(dr.Cells(Me.colQuantity.Name).Value)
                    ' For example, a price of 12.5 and a quantity of 4 give an amount of 50,
                    ' rounded for display by mIntDigit_Amount.
                    amount = price * quantity
                    dr.Cells(Me.colAmount.Name).Value = mFormatNumber(amount, mIntDigit_Amount)
                    SetSumColumn()

                Case Me.colProductName.Name.ToLower
                    ' An empty name does nothing, so clearing the name never clears the ID.
                    If dr.Cells(columnName).Value & String.Empty = String.Empty Then Exit Sub
                    productList = New ArrayList
                    productList = ProductBus.SearchByName(CStr(dr.Cells(columnName).Value))
                    ' The name matches by part, so the ID taken is that of the only product returned
                    ' or of the first one named exactly as typed (in any case), and an empty result,
                    ' or several none named so, leaves the ID cell unchanged.
                    For Each objItem As ProductEntity In productList
                        If mIsProductNamed(productList, objItem, dr.Cells(columnName).Value) Then
                            dr.Cells(Me.colProductID.Name).Value = objItem.ID
                            Exit For
                        End If
                    Next

                Case Me.colUnit.Name.ToLower
                    ' Without a product, units have no meaning, so both unit cells are cleared.
                    If dr.Cells(Me.colProductID.Name).Value & String.Empty = String.Empty Then
                        dr.Cells(Me.colUnit.Name).Value = String.Empty
                        dr.Cells(Me.colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If
                    objProductUnit = ProductBus.GetItemByKey(CStr(dr.Cells(Me.colProductID.Name).Value & String.Empty))
                    ' A typed unit is upper-cased and accepted only if it equals UnitID or
                    ' UnitID2. Anything else opens the chooser limited to this product's units.
                    unitID = (dr.Cells(Me.colUnit.Name).Value & String.Empty).ToString.ToUpper
                    If objProductUnit.UnitID <> unitID And objProductUnit.UnitID2 <> unitID Then
                        frmUnit = New frmUnitChoice(functionCode, objProductUnit.ID)
                        mShowFromDialog(frmUnit)
                        unitID = frmUnit.retUnitID
                        dr.Cells(Me.colUnit.Name).Value = unitID
                    Else
                        dr.Cells(Me.colUnit.Name).Value = unitID
                    End If
                    ' A cancelled unit choice clears both unit cells and stops, so the price,
                    ' second quantity and amount keep their old values.
                    If unitID = String.Empty Then
                        dr.Cells(Me.colUnit.Name).Value = String.Empty
                        dr.Cells(Me.colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If
                    If objProductUnit.UnitID = dr.Cells(Me.colUnit.Name).Value & String.Empty Then
                        dr.Cells(Me.colUnitPrice.Name).Value = mFormatNumber(CDbl(objProductUnit.BuyPrice), mIntDigit_Price)
                    ElseIf objProductUnit.UnitID2 = dr.Cells(Me.colUnit.Name).Value & String.Empty Then
                        dr.Cells(Me.colUnitPrice.Name).Value = mFormatNumber(CDbl(objProductUnit.BuyPrice), mIntDigit_Price)
                    End If
                    If objProductUnit.UnitID <> objProductUnit.UnitID2 Then
                        ' Here the second unit is simply the other one of the pair from the chosen
                        ' unit, not chosen by the incoming unit.
                        dr.Cells(Me.colUnit2.Name).Value = IIf(objProductUnit.UnitID = unitID, objProductUnit.UnitID2, objProductUnit.UnitID)
                        convQuantityUnit = mGetConvertionQuantity(objProductUnit.ID, Nothing, mGetNumberDouble(dr.Cells(Me.colQuantity.Name).Value), CStr(dr.Cells(Me.colUnit.Name).Value), CStr(dr.Cells(Me.colUnit2.Name).Value), CDate(Me.txtDat.Text))
                        dr.Cells(Me.colQuantity2.Name).Value = mFormatNumber(convQuantityUnit, mIntDigit_Quantity)
                    End If
                    priceUnit = mGetNumberDouble(dr.Cells(Me.colUnitPrice.Name).Value)
                    quantityUnit = mGetNumberDouble(dr.Cells(Me.colQuantity.Name).Value)
                    amountUnit = priceUnit * quantityUnit
                    dr.Cells(Me.colAmount.Name).Value = mFormatNumber(amountUnit, mIntDigit_Amount)
                    SetSumColumn()

                Case Me.colUnitPrice.Name.ToLower
                    ' Editing the price only changes the amount: a price of 3 with a quantity of 7
                    ' writes 21.
                    priceEdit = mGetNumberDouble(dr.Cells(columnName).Value)
                    quantityEdit = mGetNumberDouble(dr.Cells(Me.colQuantity.Name).Value)
                    amountEdit = priceEdit * quantityEdit
                    dr.Cells(Me.colAmount.Name).Value = mFormatNumber(amountEdit, mIntDigit_Amount)
                    SetSumColumn()

                Case Me.colQuantity.Name.ToLower
                    ' The amount is written before the product lookup, so it is updated even when
                    ' no product or unit is set.
                    quantityChange = mGetNumberDouble(dr.Cells(columnName).Value)
                    priceChange = mGetNumberDouble(dr.Cells(Me.colUnitPrice.Name).Value)
                    amountChange = priceChange * quantityChange
                    dr.Cells(Me.colAmount.Name).Value = mFormatNumber(amountChange, mIntDigit_Amount)
                    objProductQuantity = ProductBus.GetItemByKey(CStr(dr.Cells(Me.colProductID.Name).Value & String.Empty))
                    unitQuantity = (dr.Cells(Me.colUnit.Name).Value & String.Empty).ToString.ToUpper
                    unit2Quantity = CStr(dr.Cells(Me.colUnit2.Name).Value & String.Empty)
                    ' With no product found or no unit entered, only the totals are refreshed; the
                    ' second unit and the converted quantity keep their old values.
                    If objProductQuantity Is Nothing Or unitQuantity = String.Empty Then
                        SetSumColumn()
                        Exit Sub
                    End If
                    ' The second unit is the partner of the current unit, as in the unit branch
                    ' above.
                    If objProductQuantity.UnitID <> objProductQuantity.UnitID2 Then
                        dr.Cells(Me.colUnit2.Name).Value = IIf(objProductQuantity.UnitID = unitQuantity, objProductQuantity.UnitID2, objProductQuantity.UnitID)
                        convQuantityChange = mGetConvertionQuantity(objProductQuantity.ID, Nothing, quantityChange, unitQuantity, unit2Quantity, CDate(Me.txtDat.Text))
                        dr.Cells(Me.colQuantity2.Name).Value = mFormatNumber(convQuantityChange, mIntDigit_Quantity)
                    End If
                    SetSumColumn()

                Case Me.colQuantity2.Name.ToLower
                    ' A typed second quantity is not recalculated or totalled here; it reaches the
                    ' footer only when another edit or a deletion calls SetSumColumn.
                    Exit Sub
            End Select
        Catch ex As Exception
            ' Any failure in any branch is reported here and the sub ends. No cell is rolled back.
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the grid paints and merges the headers of grid columns 9 and 10 under one "Search"
    ''' caption.
    ''' </summary>
    Private Sub PictureBox3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgDetail.Paint
        Try
            ' Columns 9 and 10 are positions, so adding or reordering grid columns changes which
            ' headers get merged.
            mMergeHeader(Me.dgDetail, sender, e, 9, 10, mGetStringByLang("Search", "Search"), mBackColorString, mColorString, True)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the four footer labels from every grid row, so it can be called after any change
    ''' without tracking deltas.
    ''' </summary>
    Private Sub SetSumColumn()
        Dim moneyErr As Double = 0
        Dim moneyInCome As Double = 0
        Dim quantityErr As Double = 0
        Dim quantityInCome As Double = 0
        Dim dr As DataGridViewRow


        Try
            For Each dr In Me.dgDetail.Rows
                moneyErr += mGetNumberDouble(dr.Cells(Me.colAmount.Name).Value)
                quantityErr += mGetNumberDouble(dr.Cells(Me.colQuantity.Name).Value)
                quantityInCome += mGetNumberDouble(dr.Cells(Me.colQuantity2.Name).Value)

            Next
            ' The remaining amount is the sum of the amounts less the deposit and the extras: an
            ' amount of 1,000 with a deposit of 200 and extras of 50 gives 750.
            moneyInCome = moneyErr - mGetNumberDouble(Me.txtDeposit.Text) - mGetNumberDouble(Me.txtExtras.Text)

            Me.lblSumAmount_value.Text = mFormatNumber(moneyErr, mIntDigit_Amount)
            Me.lblRemain_value.Text = mFormatNumber(moneyInCome, mIntDigit_Amount)
            Me.lblSumQty_value.Text = mFormatNumber(quantityErr, mIntDigit_Quantity)
            Me.lblSumQty2_value.Text = mFormatNumber(quantityInCome, mIntDigit_Quantity)

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter always moves to the next control and suppresses the key itself. Up and Down move focus
    ''' only while the vendor list is closed, so with it open they stay with the list.
    ''' </summary>
    Private Sub txtQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObjectID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Me.txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Me.txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            ' F4 opens the vendor list form found through the "VendorList" menu command, then
            ' reloads the vendor list box so that changes made there show up.
            If Me.mID = ConstNew Then Exit Sub
            Dim mList As frmVendorList
            Dim objMenu As MenuEntity
            objMenu = MenuBus.GetItemByCommand("VendorList")
            mList = New frmVendorList(objMenu.itemID)
            mShowFromDialog(mList)
            mLoadVendorToListbox()
        ElseIf e.KeyCode = Keys.F5 Then
            If Me.mID = ConstNew Then Exit Sub
            mLoadVendorToListbox()
        End If
    End Sub

    ''' <summary>
    ''' Typing a vendor ID reloads via Loadcboncc, except while the list is showing, while mID
    ''' equals ConstNew, or when the text is blank.
    ''' </summary>
    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.TextChanged
        Try
            If Me.txtObjectID.blnShowList = True Then Exit Sub
            If Me.mID = ConstNew Then Exit Sub
            If txtObjectID.Text.Trim = String.Empty Then Exit Sub

            Dim s As String = txtObjectID.Text
            Me.Loadcboncc(s)
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs after the date box is validated. An empty date shows a message and returns focus to the
    ''' box, so the checks below run only on a filled-in date.
    ''' </summary>
    Private Sub Txtdate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDat.Validated
        If Me.mID = ConstNew Then Exit Sub
        If Me.txtDat.Text.Trim = String.Empty Then
            mShowMessage("10005", "10035", "SMERPOrderVendor", mStrCaptionMessage)
            Me.txtDat.Focus()
            Exit Sub
        End If
        Me.lblInformation.Text = Me.txtDat.Text

        ' The entered date goes to KeyNew.testOK before the closing-book date check.
        Dim clsKey As New KeyNew
        clsKey.testOK(Me.txtDat.Text)
        Dim sDate As Date = GlobalBus.GetCloseBookByDate()

        ' A document dated on or before the date from GetCloseBookByDate shows message "10009" and
        ' then runs _Keydown with the same arguments.
        If sDate >= Me.txtDat.Text Then
            mShowMessage(String.Empty, String.Empty, "10009", mStrCaptionMessage)
            _Keydown(sender, e)
        End If
    End Sub
     

#Region "Control"
    ''' <summary>
    ''' An empty retID means the search was cancelled, and nothing changes.
    ''' </summary>
    Private Sub FindVoucher(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim frm As New frmSearchVoucher("SMERPOrderVendor", 0, mAllowToPO, mAllowToMPR)
        mShowFromDialog(frm)
        If frm.retID <> String.Empty Then
            mCurrentID = frm.retID
            LoadInfo(mCurrentID)

            'Tim vi tri phieu
            For Each objVoucher As OrderVendorEntity In _mListOrderVendor
                If objVoucher.ID = mCurrentID Then
                    mPosition = _mListOrderVendor.IndexOf(objVoucher)
                    Exit For
                End If
            Next
            SetStateButton()
        End If
    End Sub
    ''' <summary>
    ''' Deletion is blocked while mID, upper-cased, equals ConstNew.
    ''' </summary>
    Private Sub DeleteRow(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItem_Delete.Click
        If Me.mID.ToUpper = ConstNew Then Exit Sub
        DeleteRecord()
    End Sub
    ''' <summary>
    ''' Deletes the current detail row only when the order detail tab is selected. The totals are
    ''' still recomputed afterwards, whatever tab is selected.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim tabName As String = String.Empty
        Try
            tabName = tabDetail.SelectedTab.Name.ToLower
            Select Case tabName.ToLower
                Case Me.tabOrderDetail.Name.ToLower
                    ' The grid's last row is excluded, so that row can never be deleted.
                    If Me.dgDetail.CurrentCell IsNot Nothing AndAlso _
                    Me.dgDetail.CurrentCell.RowIndex <> Me.dgDetail.RowCount - 1 Then
                        If mShowMessage("10015", mCONST_YESNO, "10034", mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                            ' The grid row index is used directly as the mTable index, so the two
                            ' must stay in the same order. The bound check stops an index past
                            ' mTable's end from throwing.
                            If Me.dgDetail.CurrentCell.RowIndex < mTable.Rows.Count Then
                                mTable.Rows.RemoveAt(Me.dgDetail.CurrentCell.RowIndex)
                            End If
                        End If
                    End If
            End Select
            SetSumColumn()
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same ConstNew guard as DeleteRow before calling DeleteRecord.
    ''' </summary>
    Private Sub _ShortDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.mID.ToUpper = ConstNew Then Exit Sub
        DeleteRecord()
    End Sub
#End Region

End Class
