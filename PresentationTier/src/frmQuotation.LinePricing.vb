' Recalculates a quotation detail row whenever one of its cells is edited, keeps the form's
' summary labels in step, and handles the customer key, search and delete actions. CalculateDetail
' branches on the edited column and writes derived values into sibling cells of
' dgDetail.CurrentRow. For most columns it then calls CalculateTotal, which re-sums every row into
' three labels. The pre-rate and post-rate prices move together: editing the pre-rate price or the
' rate derives the post-rate price, while editing the post-rate price derives the pre-rate price
' by division. The key, leave, date and delete handlers check mState and do nothing when it equals
' one particular value.
Imports VELRIVIA.UserCtr
Imports SM = SMmodule.SMmodule
Imports R = SMmodule.LanguageTmp
Imports g = SMmodule.GlobalsVariable
Imports p = SMmodule.ProductModule
Imports ml = SMmodule.MultiLanguages


Partial Public Class frmQuotation
    Inherits Form

#Region "Member Variables"
    ''' <summary>
    ''' The voucher type SearchVoucher_Click passes to frmSearchVoucher. Nothing assigns it, so it is 0.
    ''' </summary>
    Private mSearchVoucherType As Integer

#End Region

#Region "Subscreen Control Events"

    ''' <summary>
    ''' Called with the name of the edited column. Matching ignores case because both sides of each
    ''' Case are lowered. Every branch works on dgDetail.CurrentRow, so that must be the row being
    ''' edited. Any exception, including CDate failing on an empty or invalid txtDat, is passed to
    ''' mShowException rather than raised.
    ''' </summary>
    Private Sub CalculateDetail(ByVal columnName As String)
        Try
            Dim amount As Double = 0
            Dim priceAfter As Double = 0
            Dim row As DataGridViewRow = dgDetail.CurrentRow
            Dim caption As String

            ' The same caption string is passed to both the product choice dialog and the unit
            ' choice dialog.
            caption = g.ax(736425043)
            Select Case columnName.ToLower
                Case colProductID.Name.ToLower
                    ' Appending String.Empty turns a Nothing cell into an empty string, so a blank
                    ' product ID exits before any lookup.
                    Dim productID As String = row.Cells(columnName).Value & String.Empty
                    If productID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' Existence is checked on the upper-cased ID. An unknown ID opens
                    ' frmProductChoice seeded with the typed text, and its retProductID replaces
                    ' what was typed.
                    If Not BussinessTier.ProductBus.IsExist(productID.ToUpper) Then
                        Dim productChoice As New frmProductChoice(caption, productID)
                        SMmodule.SMmodule.mShowFromDialog(productChoice)
                        productID = productChoice.retProductID
                        ' An empty choice clears only the ID, name and unit cells and stops. The
                        ' price and amount cells keep their earlier values.
                        If productID = String.Empty Then
                            row.Cells(columnName).Value = productID
                            row.Cells(colProductName.Name).Value = String.Empty
                            row.Cells(colUnit.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    Dim product As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(productID)
                    row.Cells(columnName).Value = product.ID
                    ' When the product has a spec, it is appended after the name between two fixed
                    ' strings.
                    row.Cells(colProductName.Name).Value = product.Name & IIf(product.Spec <> String.Empty, g.ax(736397636) & product.Spec & g.ax(736397629), String.Empty)
                    row.Cells(colUnit.Name).Value = product.UnitOut
                    row.Cells(colQtyRate.Name).Value = SMmodule.SMmodule.mFormatNumber(product.QuantityRate, SM.mIntDigit_Quantity)
                    Dim category As EntityTier.CategoriesEntity = BussinessTier.CategoriesBus.GetItemByKey(product.CategoryID)
                    ' Products whose category has IsExportBySpec set get a fixed marker in
                    ' colSpecDetail; for all others that cell is cleared.
                    If category.IsExportBySpec = True Then
                        row.Cells(colSpecDetail.Name).Value = g.ax(736424245)
                    Else
                        row.Cells(colSpecDetail.Name).Value = String.Empty
                    End If
                    ' Every product picked here starts with a rate of 10 in colTaxRate, and the
                    ' rate read a few steps below picks up this value.
                    row.Cells(colTaxRate.Name).Value = 10
                    row.Cells(colUnitPriceNoneVAT.Name).Value = SMmodule.SMmodule.mFormatNumber(product.SalePrice, SM.mIntDigit_Price)
                    Dim price As Double = product.SalePrice
                    Dim quantity As Double = SM.mGetNumberDouble(row.Cells(colQuantity.Name).Value)

                    ' Example: SalePrice 1000, quantity 3 and rate 10 give amount 3000, priceAfter
                    ' 1000 + Round(100) = 1100, and amountAfter 3300.
                    amount = price * quantity

                    Dim discount As Double = SM.mGetNumberDouble(row.Cells(colTaxRate.Name).Value)
                    Dim amountAfter As Double
                    If discount = 0 Then
                        priceAfter = price
                        amountAfter = amount
                    Else
                        ' The rate's share is rounded to a whole number before it is added.
                        ' Math.Round uses its default round-half-to-even, so a price of 125 at
                        ' rate 10 adds 12 (12.5 rounds to 12). The post-rate amount is then the
                        ' rounded price times the quantity.
                        priceAfter = price + Math.Round(price * discount / 100)
                        amountAfter = priceAfter * quantity
                    End If
                    row.Cells(colUnitPrice.Name).Value = SM.mFormatNumber(priceAfter, SM.mIntDigit_Price)
                    row.Cells(colAmountNoneVAT.Name).Value = SM.mFormatNumber(amount, SM.mIntDigit_Amount)
                    row.Cells(colAmount.Name).Value = SM.mFormatNumber(amountAfter, SM.mIntDigit_Amount)
                    ' When the product has two distinct units, colUnit2 gets UnitID2 if UnitID is
                    ' the output unit, and UnitID otherwise. colQuantity2 is the current quantity
                    ' converted from colUnit to colUnit2 as of the date in txtDat.
                    If product.UnitID = product.UnitID2 Then
                        row.Cells(colUnit2.Name).Value = String.Empty
                    ElseIf product.UnitID <> product.UnitID2 Then
                        row.Cells(colUnit2.Name).Value = IIf(product.UnitID = product.UnitOut, product.UnitID2, product.UnitID)
                        Dim quantityRate As Double = product.QuantityRate
                        Dim quantity2 As Double = SM.mGetConvertionQuantity(product.ID, String.Empty, SM.mGetNumberDouble(row.Cells(colQuantity.Name).Value), row.Cells(colUnit.Name).Value, row.Cells(colUnit2.Name).Value, CDate(txtDat.Text))
                        row.Cells(colQuantity2.Name).Value = SM.mFormatNumber(quantity2, SM.mIntDigit_Quantity)
                    End If
                    CalculateTotal()
                ' This branch only validates the unit. A unit that is neither of the product's two
                ' units opens frmUnitChoice. No price, amount or second quantity is recalculated
                ' here, and the totals are not refreshed.
                Case colUnit.Name.ToLower
                    ' Without a product ID there is nothing to check the unit against, so the unit
                    ' cell is cleared.
                    If row.Cells(colProductID.Name).Value & String.Empty = String.Empty Then
                        row.Cells(colUnit.Name).Value = String.Empty
                        Exit Sub
                    End If
                    Dim product As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(row.Cells(colProductID.Name).Value & String.Empty)
                    Dim unitID As String = row.Cells(colUnit.Name).Value & String.Empty
                    unitID = unitID.ToString.ToUpper
                    If product.UnitID <> unitID And product.UnitID2 <> unitID Then
                        Dim unitChoice As New frmUnitChoice(caption, product.ID)
                        SMmodule.SMmodule.mShowFromDialog(unitChoice)
                        unitID = unitChoice.retUnitID
                        row.Cells(colUnit.Name).Value = unitID
                    Else
                        row.Cells(colUnit.Name).Value = unitID
                    End If

                    ' If the dialog returns an empty choice, the unit cell is left blank.
                    If unitID = String.Empty Then
                        row.Cells(colUnit.Name).Value = String.Empty
                        Exit Sub
                    End If
                ' Editing the pre-rate unit price re-derives the post-rate price and both amounts,
                ' with the same rounding of the rate's share as the product branch.
                Case colUnitPriceNoneVAT.Name.ToLower
                    Dim price As Double = SM.mGetNumberDouble(row.Cells(colUnitPriceNoneVAT.Name).Value)
                    Dim quantity As Double = SM.mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                    Dim lineAmount As Double = price * quantity


                    Dim discount As Double = SM.mGetNumberDouble(row.Cells(colTaxRate.Name).Value)
                    Dim linePriceAfter As Double, lineAmountAfter As Double
                    If discount = 0 Then
                        linePriceAfter = price
                        lineAmountAfter = lineAmount

                    Else
                        linePriceAfter = price + Math.Round(price * discount / 100)


                        lineAmountAfter = linePriceAfter * quantity
                    End If
                    row.Cells(colUnitPrice.Name).Value = SM.mFormatNumber(linePriceAfter, SM.mIntDigit_Price)

                    row.Cells(colAmountNoneVAT.Name).Value = SM.mFormatNumber(lineAmount, SM.mIntDigit_Amount)
                    row.Cells(colAmount.Name).Value = SM.mFormatNumber(lineAmountAfter, SM.mIntDigit_Amount)

                    CalculateTotal()
                ' A changed rate keeps the pre-rate price as the fixed base. With rate 0,
                ' colUnitPrice equals colUnitPriceNoneVAT and the two amounts are equal.
                Case colTaxRate.Name.ToLower
                    Dim price As Double = SM.mGetNumberDouble(row.Cells(colUnitPriceNoneVAT.Name).Value)
                    Dim quantity As Double = SM.mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                    Dim lineAmount As Double = price * quantity

                    Dim discount As Double = SM.mGetNumberDouble(row.Cells(colTaxRate.Name).Value)
                    Dim linePriceAfter As Double, lineAmountAfter As Double
                    If discount = 0 Then
                        linePriceAfter = price
                        lineAmountAfter = lineAmount

                    Else
                        linePriceAfter = price + Math.Round(price * discount / 100)


                        lineAmountAfter = linePriceAfter * quantity
                    End If
                    row.Cells(colUnitPrice.Name).Value = SM.mFormatNumber(linePriceAfter, SM.mIntDigit_Price)
                    row.Cells(colAmountNoneVAT.Name).Value = SM.mFormatNumber(lineAmount, SM.mIntDigit_Amount)
                    row.Cells(colAmount.Name).Value = SM.mFormatNumber(lineAmountAfter, SM.mIntDigit_Amount)

                    CalculateTotal()
                ' Here the post-rate price is the input, and the post-rate amount is always
                ' recomputed from it. Example: a price of 1100 at rate 10 gives 1100 / 1.1 = 1000
                ' as the pre-rate price, and quantity 3 gives a pre-rate amount of 3000.
                Case colUnitPrice.Name.ToLower
                    Dim linePriceAfter As Double = SM.mGetNumberDouble(row.Cells(columnName).Value)
                    Dim quantity As Double = SM.mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                    Dim lineAmountAfter As Double = linePriceAfter * quantity
                    row.Cells(colAmount.Name).Value = SM.mFormatNumber(lineAmountAfter, SM.mIntDigit_Amount)
                    ' With rate 0 this block is skipped, and the pre-rate price and amount keep
                    ' their earlier values. Division is used here with no rounding beyond the
                    ' formatting.
                    If SM.mGetNumberDouble(row.Cells(colTaxRate.Name).Value) <> 0 Then
                        Dim discount As Double = SM.mGetNumberDouble(row.Cells(colTaxRate.Name).Value)
                        Dim price As Double = SM.mGetNumberDouble(row.Cells(colUnitPrice.Name).Value) / (1 + discount / 100)
                        Dim lineAmount As Double = price * quantity
                        row.Cells(colUnitPriceNoneVAT.Name).Value = SM.mFormatNumber(price, SM.mIntDigit_Price)
                        row.Cells(colAmountNoneVAT.Name).Value = SM.mFormatNumber(lineAmount, SM.mIntDigit_Amount)
                    End If

                    CalculateTotal()
                ' A quantity change multiplies the prices already in the row and does not re-apply
                ' the rate. Both amounts therefore follow whatever prices the row currently holds.
                Case colQuantity.Name.ToLower
                    Dim quantity As Double = SM.mGetNumberDouble(row.Cells(columnName).Value)
                    Dim price As Double = SM.mGetNumberDouble(row.Cells(colUnitPriceNoneVAT.Name).Value)
                    Dim lineAmount As Double = price * quantity

                    Dim linePriceAfter As Double = SM.mGetNumberDouble(row.Cells(colUnitPrice.Name).Value)
                    Dim lineAmountAfter As Double = linePriceAfter * quantity

                    row.Cells(colAmountNoneVAT.Name).Value = SM.mFormatNumber(lineAmount, SM.mIntDigit_Amount)

                    row.Cells(colAmount.Name).Value = SM.mFormatNumber(lineAmountAfter, SM.mIntDigit_Amount)


                    CalculateTotal()

                    ' The product is looked up again only to refresh the second unit and its
                    ' converted quantity. For an unknown product the branch stops here, after the
                    ' amounts and totals have already been written.
                    Dim product As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(row.Cells(colProductID.Name).Value & String.Empty)
                    Dim unitID As String = row.Cells(colUnit.Name).Value & String.Empty
                    unitID = unitID.ToString.ToUpper
                    If product Is Nothing Then Exit Sub
                    If product.UnitID = product.UnitID2 Then
                        row.Cells(colUnit2.Name).Value = String.Empty
                    ElseIf product.UnitID <> product.UnitID2 Then
                        row.Cells(colUnit2.Name).Value = IIf(product.UnitID = product.UnitOut, product.UnitID2, product.UnitID)
                        Dim quantityRate As Double = SM.mGetNumberDouble(row.Cells(colQtyRate.Name).Value)
                        Dim quantity2 As Double = SM.mGetConvertionQuantity(product.ID, String.Empty, SM.mGetNumberDouble(row.Cells(colQuantity.Name).Value), row.Cells(colUnit.Name).Value, row.Cells(colUnit2.Name).Value, CDate(txtDat.Text))
                        row.Cells(colQuantity2.Name).Value = SM.mFormatNumber(quantity2, SM.mIntDigit_Quantity)
                    End If
                    If product Is Nothing Or unitID = String.Empty Then
                        Exit Sub
                    End If
                ' Editing the amount back-fills the post-rate unit price only when the quantity is
                ' non-zero and the price is still 0. Example: amount 5000, quantity 4 and price 0
                ' give 1250. In every other case the typed amount stands beside an unchanged
                ' price, and the pre-rate columns are never touched.
                Case colAmount.Name.ToLower

                    Dim quantity As Double = SM.mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                    Dim linePriceAfter As Double = SM.mGetNumberDouble(row.Cells(colUnitPrice.Name).Value)
                    Dim lineAmountAfter As Double = SM.mGetNumberDouble(row.Cells(colAmount.Name).Value)
                    If quantity <> 0 And linePriceAfter = 0 Then
                        linePriceAfter = Math.Round(lineAmountAfter / quantity, SM.mIntDigit_Price)
                        row.Cells(colUnitPrice.Name).Value = SM.mFormatNumber(linePriceAfter, SM.mIntDigit_Price)
                    End If
                    CalculateTotal()
                ' Recomputes only colQuantity2 through the conversion call; the totals labels are
                ' left as they were.
                Case colQtyRate.Name.ToLower
                    Dim quantityRate As Double = SM.mGetNumberDouble(row.Cells(colQtyRate.Name).Value)
                    Dim quantity2 As Double = SM.mGetConvertionQuantity(row.Cells(colProductID.Name).Value & String.Empty, String.Empty, SM.mGetNumberDouble(row.Cells(colQuantity.Name).Value), row.Cells(colUnit.Name).Value, row.Cells(colUnit2.Name).Value, CDate(txtDat.Text))
                    row.Cells(colQuantity2.Name).Value = SM.mFormatNumber(quantity2, SM.mIntDigit_Quantity)
            End Select
        Catch ex As Exception
            SM.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Re-sums every grid row on each call and writes three totals to their labels: the post-rate
    ''' amount, the pre-rate amount and the second-unit quantity. Errors are shown, not raised.
    ''' </summary>
    Private Sub CalculateTotal()
        Try
            Dim totalAmountAfter As Double = 0
            Dim totalAmount As Double = 0
            Dim totalQuantity As Double = 0
            For Each row As DataGridViewRow In dgDetail.Rows
                totalAmountAfter += SM.mGetNumberDouble(row.Cells(colAmount.Name).Value)
                totalAmount += SM.mGetNumberDouble(row.Cells(colAmountNoneVAT.Name).Value)
                totalQuantity += SM.mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
            Next
            lblSumAmount_value.Text = SM.mFormatNumber(totalAmountAfter, SM.mIntDigit_Amount)
            lblSumNoneVAT_value.Text = SM.mFormatNumber(totalAmount, SM.mIntDigit_Amount)
            lblSumQuantitty2_value.Text = SM.mFormatNumber(totalQuantity, SM.mIntDigit_Quantity)
        Catch ex As Exception
            SM.mShowException(ex)
        End Try
    End Sub
#End Region

#Region "Subscreen Context Events"

    ''' <summary>
    ''' Enter is suppressed and focus moves to the next control. The Up and Down arrows move focus
    ''' only while blnShowList is False; otherwise they are left to the control.
    ''' </summary>
    Private Sub txtCustomerID_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtObjectID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True 'NEED SUPPRESS
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            ' In this state F4 is ignored, as is F5 below; the leave and date handlers use the
            ' same guard.
            If mState = g.ax(736423642) Then
                Exit Sub
            End If
            ' F4 opens the customer list with the item ID of the menu found by command. After the
            ' dialog closes, the customer is reloaded from whatever text is then in txtObjectID.
            Dim customerList As frmCustomerList
            Dim menu As EntityTier.MenuEntity = BussinessTier.MenuBus.GetItemByCommand(g.ax(736419993))
            customerList = New frmCustomerList(menu.itemID)
            SM.mShowFromDialog(customerList)
            LoadCustomer(txtObjectID.Text)
        ElseIf e.KeyCode = Keys.F5 Then
            If mState = g.ax(736423642) Then
                Exit Sub
            End If
            ' F5 reloads the customer from the current text without showing a dialog.
            LoadCustomer(txtObjectID.Text)

        End If
    End Sub


    ''' <summary>
    ''' Runs on Leave rather than on every text change. It does not load while blnShowList is True
    ''' or while the form is in the guarded state.
    ''' </summary>
    Private Sub txtCustomerID_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles txtObjectID.Leave
        Try
            If txtObjectID.blnShowList = True Then Exit Sub
            If mState = g.ax(736423642) Then
                Exit Sub
            End If
            Dim customerID As String = txtObjectID.Text
            LoadCustomer(customerID)
        Catch ex As Exception
            SM.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' When the date is blank it warns and returns focus to txtDat. It only shows a message; it
    ''' neither cancels anything nor changes mState.
    ''' </summary>
    Private Sub CheckDate(ByVal sender As Object, ByVal e As EventArgs)
        If mState = g.ax(736423642) Then
            Exit Sub
        End If
        If txtDat.Text.Trim = String.Empty Then
            SM.mShowMessage(g.ax(736397568), g.ax(736419948), g.ax(736397813), SM.mStrCaptionMessage)
            txtDat.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub SearchVoucher_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        ' The search is narrowed by mSearchVoucherType, intMonth and intYear. An empty retID
        ' leaves strQuotID, the loaded data and indexItem unchanged.
        Dim searchVoucher As New frmSearchVoucher(g.ax(736383167), mSearchVoucherType, intMonth, intYear)
        SM.mShowFromDialog(searchVoucher)
        If searchVoucher.retID <> String.Empty Then
            strQuotID = searchVoucher.retID
            ' If the chosen ID is not in arrQuotation, indexItem keeps its previous value.
            LoadInfo(strQuotID)
            '---------------------------------
            For Each quotation As EntityTier.QuotationEntity In arrQuotation
                ' The match is found by ID, so indexItem points at the loaded quotation before
                ' mMovingButtonEnableChanged runs.
                If quotation.ID = strQuotID Then
                    indexItem = arrQuotation.IndexOf(quotation)
                    Exit For
                End If
            Next
            mMovingButtonEnableChanged()
        End If
    End Sub
    ''' <summary>
    ''' The delete menu item removes the current detail line unless the form is in the guarded
    ''' state.
    ''' </summary>
    Private Sub Process_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuItem_Delete.Click
        ' This check compares mState in upper case. The other checks against the same state compare
        ' it as stored.
        If mState.ToUpper = g.ax(736423642) Then
            Exit Sub
        End If
        RemoveCurrentLine()
    End Sub
#End Region

End Class
