' Handles edits to the sale return form's detail grid and its invoice-number box.
' ValidateDetailCell takes the name of the edited column in grdDetail's current row. It checks the
' typed value against the business tier and opens a choice dialog when the value is unknown. It
' then refreshes the dependent cells: unit, return unit and its conversion quantity, batch, line
' amount and stock. Line amounts feed SumAmountProduct, which totals the grid into
' txtProductAmount, while the invoice-number handlers move focus, open lists and reload invoice
' data, all of which is skipped in ADD_MODE.
Imports EntityTier
Imports SMmodule.SMmodule

Partial Public Class frmSaleReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode of the form; the invoice-number handlers do nothing while it equals ADD_MODE.
    ''' </summary>
    Dim mMODE As String
    ''' <summary>
    ''' Stock figure from the most recent GetInvoice lookup, written formatted into the row's
    ''' inventory cell.
    ''' </summary>
    Dim mSumValue As Double


#Region "Tra cuu danh muc"
    ''' <summary>
    ''' Runs the branch for the column named by columnName on grdDetail's current row. Each branch
    ''' ends with Exit Sub, and a name matching no branch does nothing. Exceptions from any branch
    ''' go to mShowException. Cells already written before the failure keep their new values.
    ''' </summary>
    Private Sub ValidateDetailCell(ByVal columnName As String)
        Dim sumAmount, sumValue As Double
        Dim rowCurrent As DataGridViewRow
        Dim choiceType As String
        Dim columnKey As String
        Try
            sumAmount = 0
            sumValue = 0
            rowCurrent = grdDetail.CurrentRow
            ' Passed as the filter to every choice dialog opened below.
            choiceType = ALL_PRODUCT
            ' Column names are compared in lower case, so the caller's casing of columnName does
            ' not matter.
            columnKey = columnName.ToLower

            If columnKey = colProductKey.Name.ToLower Then
                ' Appending String.Empty turns a Nothing cell value into an empty string, which
                ' keeps the Trim calls that follow working on blank cells.
                Dim productCode As String = rowCurrent.Cells(columnName).Value & String.Empty
                If productCode.Trim = String.Empty Then Exit Sub
                ' A code unknown to the product tier opens the product picker seeded with the
                ' typed text. Cancelling the picker yields an empty ID, which clears the key,
                ' name, unit and store cells and stops.
                If Not BussinessTier.ProductBus.isExist(productCode.ToUpper) Then
                    Dim frmProduct As New frmProductChoice(choiceType, productCode)
                    mShowFromDialog(frmProduct)
                    productCode = frmProduct.retProductID
                    If productCode = String.Empty Then
                        rowCurrent.Cells(columnName).Value = productCode
                        rowCurrent.Cells(colProductName.Name).Value = String.Empty
                        rowCurrent.Cells(colUnitID.Name).Value = String.Empty
                        rowCurrent.Cells(colStore.Name).Value = String.Empty
                        Exit Sub
                    End If
                End If
                Dim product As ProductEntity
                product = BussinessTier.ProductBus.GetItemByKey(productCode)
                rowCurrent.Cells(columnName).Value = product.ID
                ' The spec is appended only when present. For example, name X with spec 500mg
                ' becomes "X. " followed by the spec label, a space, "500mg.".
                rowCurrent.Cells(colProductName.Name).Value = product.Name & IIf(product.Spec <> String.Empty, ". " & LABEL_INTERFACES_SPEC & " " & product.Spec & ".", String.Empty)
                rowCurrent.Cells(colUnitID.Name).Value = product.UnitOut
                rowCurrent.Cells(colPrice.Name).Value = LABEL_PRICE_INPUT
                rowCurrent.Cells(colStore.Name).Value = mStoreID
                ' Equal units mean a single-unit product, so there is no return unit and no
                ' conversion quantity is computed.
                If product.UnitID = product.UnitID2 Then
                    rowCurrent.Cells(colUnitReturnID.Name).Value = String.Empty
                ElseIf product.UnitID <> product.UnitID2 Then
                    ' The return unit is whichever of UnitID and UnitID2 is not the product's
                    ' UnitOut, the unit just put in the unit cell.
                    rowCurrent.Cells(colUnitReturnID.Name).Value = IIf(product.UnitID = product.UnitOut, product.UnitID2, product.UnitID)
                    ' The conversion quantity for the chosen pair of units is looked up from the
                    ' product, the row's batch, its price and the form date. It is stored with
                    ' quantity precision in colPriceUnitOther.
                    Dim convertQuantity As Double = mGetConvertionQuantity(product.ID, rowCurrent.Cells(colBatch.Name).Value & String.Empty, mGetNumberDouble(rowCurrent.Cells(colPrice.Name).Value), CStr(rowCurrent.Cells(colUnitID.Name).Value), CStr(rowCurrent.Cells(colUnitReturnID.Name).Value), CDate(txtDate.Text))
                    rowCurrent.Cells(colPriceUnitOther.Name).Value = mFormatNumber(convertQuantity, mIntDigit_Quantity)
                End If
                ' FillBatchCode runs before the stock lookup, which reads the row's batch cell
                ' afterwards.
                FillBatchCode(product.ID, rowCurrent)

                ' Stock is looked up for the product, the row's store, its batch and the form
                ' date.
                mSumValue = GetInvoice(productCode, rowCurrent.Cells(colStore.Name).Value & String.Empty, rowCurrent.Cells(colBatch.Name).Value & String.Empty, CDate(txtDate.Text))
                rowCurrent.Cells(ColInventory.Name).Value = mFormatNumber(mSumValue, mIntDigit_Quantity)
                Exit Sub
            ElseIf columnKey = colStore.Name.ToLower Then
                Dim key As String = rowCurrent.Cells(columnName).Value & String.Empty
                If key.Trim = String.Empty Then Exit Sub
                ' An unknown store opens the store picker, and its result is written back even
                ' when empty. A known store is stored upper-cased. The stock cell is refreshed in
                ' both cases.
                If Not BussinessTier.StoreBus.isExist(key.ToUpper) Then
                    Dim frmStore As New frmStoreChoice(choiceType)
                    mShowFromDialog(frmStore)
                    key = frmStore.retStoreID
                    rowCurrent.Cells(columnName).Value = key
                Else
                    rowCurrent.Cells(columnName).Value = key.ToUpper
                End If
                mSumValue = GetInvoice(rowCurrent.Cells(colProductKey.Name).Value & String.Empty, rowCurrent.Cells(colStore.Name).Value & String.Empty, rowCurrent.Cells(colBatch.Name).Value & String.Empty, CDate(txtDate.Text))
                rowCurrent.Cells(ColInventory.Name).Value = mFormatNumber(mSumValue, mIntDigit_Quantity)
                Exit Sub
            ElseIf columnKey = colProductName.Name.ToLower Then
                If rowCurrent.Cells(columnName).Value & String.Empty = String.Empty Then Exit Sub
                Dim li As New ArrayList
                li = BussinessTier.ProductBus.SearchByName(CStr(rowCurrent.Cells(columnName).Value))
                ' The name matches by part, so the key cell takes the only match's ID or that of
                ' the first product named exactly as typed (in any case). With none, or several
                ' none named so, the key is left as it was, and no product details or stock are
                ' refreshed here.
                For Each it As ProductEntity In li
                    If mIsProductNamed(li, it, rowCurrent.Cells(columnName).Value) Then
                        rowCurrent.Cells(colProductKey.Name).Value = it.ID
                        Exit For
                    End If
                Next
                Exit Sub
            ElseIf columnKey = colUnitID.Name.ToLower Then
                ' A unit can only be checked against a product, so without a product key the unit
                ' cell is cleared.
                If rowCurrent.Cells(colProductKey.Name).Value & String.Empty = String.Empty Then
                    rowCurrent.Cells(colUnitID.Name).Value = String.Empty
                    Exit Sub
                End If
                Dim en As ProductEntity = BussinessTier.ProductBus.GetItemByKey(rowCurrent.Cells(colProductKey.Name).Value & String.Empty)
                Dim unitInput As String
                unitInput = rowCurrent.Cells(colUnitID.Name).Value & String.Empty
                unitInput = unitInput.ToString.ToUpper
                ' The typed unit is upper-cased and must equal one of the product's two units.
                ' Otherwise the unit picker for that product decides, and an empty pick clears the
                ' cell and stops.
                If en.UnitID <> unitInput And en.UnitID2 <> unitInput Then
                    Dim frmUnit As New frmUnitChoice(choiceType, en.ID)
                    mShowFromDialog(frmUnit)
                    unitInput = frmUnit.retUnitID
                    rowCurrent.Cells(colUnitID.Name).Value = unitInput
                Else
                    rowCurrent.Cells(colUnitID.Name).Value = unitInput
                End If
                If unitInput = String.Empty Then
                    rowCurrent.Cells(colUnitID.Name).Value = String.Empty
                    Exit Sub
                End If
                If en.UnitID <> en.UnitID2 Then
                    ' The return unit becomes the product unit other than the one entered. For
                    ' example, with units BOX and PCS and PCS entered, the return unit is BOX.
                    rowCurrent.Cells(colUnitReturnID.Name).Value = IIf(en.UnitID = unitInput, en.UnitID2, en.UnitID)
                    Dim convertQuantity As Double = mGetConvertionQuantity(en.ID, rowCurrent.Cells(colBatch.Name).Value & String.Empty, mGetNumberDouble(rowCurrent.Cells(colPrice.Name).Value), CStr(rowCurrent.Cells(colUnitID.Name).Value), CStr(rowCurrent.Cells(colUnitReturnID.Name).Value), CDate(txtDate.Text))
                    rowCurrent.Cells(colPriceUnitOther.Name).Value = mFormatNumber(convertQuantity, mIntDigit_Quantity)
                End If
                FillBatchCode(en.ID, rowCurrent)

                mSumValue = GetInvoice(en.ID, rowCurrent.Cells(colStore.Name).Value & String.Empty, rowCurrent.Cells(colBatch.Name).Value & String.Empty, CDate(txtDate.Text))
                rowCurrent.Cells(ColInventory.Name).Value = mFormatNumber(mSumValue, mIntDigit_Quantity)
                Exit Sub
            ElseIf columnKey = colQuantity.Name.ToLower Then
                Dim quantity As Double
                Dim amount As Double
                Dim price As Double
                ' Line amount is quantity times price, formatted to amount precision. For example,
                ' 3 × 12.5 gives 37.5. The grid total is then recomputed.
                quantity = mGetNumberDouble(rowCurrent.Cells(columnName).Value)
                price = mGetNumberDouble(rowCurrent.Cells(colPrice.Name).Value)
                amount = quantity * price
                rowCurrent.Cells(colAmount.Name).Value = mFormatNumber(amount, mIntDigit_Amount)
                SumAmountProduct()
                Exit Sub
            ElseIf columnKey = colPrice.Name.ToLower Then
                Dim quantity As Double
                Dim amount As Double
                Dim price As Double
                ' Same amount calculation as the quantity branch, with the price taken from the
                ' edited cell.
                price = mGetNumberDouble(rowCurrent.Cells(columnName).Value)
                quantity = mGetNumberDouble(rowCurrent.Cells(colQuantity.Name).Value)
                amount = quantity * price
                rowCurrent.Cells(colAmount.Name).Value = mFormatNumber(amount, mIntDigit_Amount)
                SumAmountProduct()

                Dim en As ProductEntity
                en = BussinessTier.ProductBus.GetItemByKey(rowCurrent.Cells(colProductKey.Name).Value & String.Empty)
                Dim unitInput As String
                Dim unitReturnID As String
                unitInput = rowCurrent.Cells(colUnitID.Name).Value & String.Empty
                unitInput = unitInput.ToString.ToUpper
                unitReturnID = rowCurrent.Cells(colUnitReturnID.Name).Value & String.Empty
                ' Without a loaded product or a unit, only the amount and total are updated. With
                ' both present, the conversion uses the newly typed price, and the stock cell is
                ' not refreshed here.
                If en Is Nothing Or unitInput = String.Empty Then Exit Sub
                If en.UnitID <> en.UnitID2 Then
                    rowCurrent.Cells(colUnitReturnID.Name).Value = IIf(en.UnitID = unitInput, en.UnitID2, en.UnitID)
                    Dim convertQuantity As Double = mGetConvertionQuantity(en.ID, rowCurrent.Cells(colBatch.Name).Value & String.Empty, price, unitInput, CStr(rowCurrent.Cells(colUnitReturnID.Name).Value), CDate(txtDate.Text))
                    rowCurrent.Cells(colPriceUnitOther.Name).Value = mFormatNumber(convertQuantity, mIntDigit_Quantity)
                End If
                FillBatchCode(en.ID, rowCurrent)
                Exit Sub
            ElseIf columnKey = colBatch.Name.ToLower Then
                Dim productCode As String = rowCurrent.Cells(colProductKey.Name).Value & String.Empty
                ' The batch code is stored upper-cased before validation. A non-empty code not
                ' registered for the row's product opens the lot picker, filtered by product,
                ' typed code and form date.
                rowCurrent.Cells(colBatch.Name).Value = (rowCurrent.Cells(colBatch.Name).Value & String.Empty).ToString.ToUpper
                Dim batch As String = rowCurrent.Cells(colBatch.Name).Value & String.Empty
                If batch.Trim <> String.Empty Then
                    If Not BussinessTier.GlobalBus.IsExistCode(productCode, batch) Then
                        Dim frmLot As New frmCodeChoice(ALL_PRODUCT, productCode, batch, CDate(txtDate.Text))
                        mShowFromDialog(frmLot)
                        batch = frmLot.retCode
                        rowCurrent.Cells(colBatch.Name).Value = batch
                    End If
                End If
                ' An empty batch, whether typed or returned by the picker, leaves the unit and
                ' conversion cells untouched.
                If batch.Trim = String.Empty Then Exit Sub
                Dim en As ProductEntity
                en = BussinessTier.ProductBus.GetItemByKey(rowCurrent.Cells(colProductKey.Name).Value & String.Empty)
                Dim unitInput As String
                Dim unitReturnID As String
                unitInput = rowCurrent.Cells(colUnitID.Name).Value & String.Empty
                unitInput = unitInput.ToString.ToUpper
                unitReturnID = rowCurrent.Cells(colUnitReturnID.Name).Value & String.Empty
                Dim price As Double
                price = mGetNumberDouble(rowCurrent.Cells(colPrice.Name).Value)
                If en.UnitID <> en.UnitID2 Then
                    rowCurrent.Cells(colUnitReturnID.Name).Value = IIf(en.UnitID = unitInput, en.UnitID2, en.UnitID)
                    Dim convertQuantity As Double = mGetConvertionQuantity(en.ID, rowCurrent.Cells(colBatch.Name).Value & String.Empty, price, unitInput, unitReturnID, CDate(txtDate.Text))
                    rowCurrent.Cells(colPriceUnitOther.Name).Value = mFormatNumber(convertQuantity, mIntDigit_Quantity)
                End If
                FillBatchCode(en.ID, rowCurrent)
                Exit Sub
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the amount cell of every row in grdDetail, reading blank cells through
    ''' mGetNumberDouble. The sum is shown in txtProductAmount with amount precision.
    ''' </summary>
    Private Sub SumAmountProduct()
        Dim sumAmount, sumEofAmount, sumByAmount As Double
        Try
            sumAmount = 0
            sumEofAmount = 0
            sumByAmount = 0
            For Each row As DataGridViewRow In grdDetail.Rows
                sumAmount += mGetNumberDouble(row.Cells(colAmount.Name).Value)
            Next
            sumByAmount = sumAmount + sumEofAmount
            txtProductAmount.Text = mFormatNumber(sumAmount, mIntDigit_Amount)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#Region "Event"
    ''' <summary>
    ''' Enter moves focus to the next control without the key reaching the box. Down and Up move
    ''' focus forward or back only when txtInvoiceNo's list is not shown.
    ''' </summary>
    Private Sub txtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtInvoiceNo.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtInvoiceNo.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If mMODE = ADD_MODE Then Exit Sub
            Dim ProviderForm As frmCustomerList
            Dim menuItem As MenuEntity = BussinessTier.MenuBus.GetItemByCommand(mdiSystem.PROVIDER_COMMAND)
            ProviderForm = New frmCustomerList(menuItem.itemID)
            mShowFromDialog(ProviderForm)
            OnFilterInvoice()
        ElseIf e.KeyCode = Keys.F5 Then
            If mMODE = ADD_MODE Then Exit Sub
            OnFilterInvoice()
        End If
    End Sub
    ''' <summary>
    ''' Does nothing while the box's list is shown or in ADD_MODE. An empty invoice number makes the
    ''' buyer fields editable and unbinds grdInvoice. Otherwise that invoice's products are loaded
    ''' before its invoice data is fetched for the form date.
    ''' </summary>
    Private Sub txtInvoiceNo_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtInvoiceNo.blnShowList = True Then Exit Sub
            If mMODE = ADD_MODE Then Exit Sub
            If txtInvoiceNo.Text.Trim = String.Empty Then
                txtBuy.ReadOnly = False
                txtBuyName.ReadOnly = False
                txtBuy.BackColor = mColorEnable
                txtBuyName.BackColor = mColorEnable
                grdInvoice.DataSource = Nothing
                Exit Sub
            Else
                Dim invoiceNo As String = txtInvoiceNo.Text
                OnLoadProductInvoice(invoiceNo)
                GetInvoice(CDate(txtDate.Text), invoiceNo)
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

End Class
