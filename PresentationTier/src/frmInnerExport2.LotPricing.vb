' Recomputes one row of the dgListProduct grid after a cell edit, choosing what to do from the
' edited column's name. Product, voucher, store and unit codes are checked through the business
' tier and replaced through chooser dialogs when unknown, and a second unit's quantity is kept in
' step through mGetConvertionQuantity. Unit price and line total are derived from each other,
' falling back to mDefaultPrice when the delivery unit or the second unit equals one of two unit
' codes from g.ax. A posted total is rebuilt from dgcQuantityPost, and money-changing branches end
' by calling mSumMuneyDocument so the document totals follow the row.
Imports SMmodule.SMmodule
Imports VELRIVIA.UserCtr
Imports EntityTier
Imports BussinessTier
Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' e is the edited column's Name, not an event argument, and the row changed is always
    ''' dgListProduct.CurrentRow, so the edit must still be current when this is called. Lowercasing
    ''' both e and each column name makes the dispatch case-insensitive.
    ''' </summary>
    Private Sub dgProduct_CellEndEdit(ByVal e As String)
        Try
            Dim QuantityDocument As Double = 0
            Dim QuantityPost As Double = 0
            Dim row As DataGridViewRow = dgListProduct.CurrentRow
            ' This value is passed to every chooser dialog opened below.
            Dim strStoreOutID As String = g.ax(736425043)
            Select Case e.ToLower
                Case dgcProductID.Name.ToLower
                    ' Appending String.Empty turns a Nothing cell value into an empty string, so
                    ' Trim and the comparison never see Nothing; the same idiom is used on every
                    ' cell read below.
                    Dim ProductID As String = row.Cells(e).Value & String.Empty
                    If ProductID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' An unknown code is not rejected: the chooser opens pre-filled with what was
                    ' typed, and its retProductID replaces it.
                    Dim product As ProductEntity = ProductBus.GetItemByKey(ProductID)
                    If product Is Nothing Then
                        Dim frm As New frmProductChoice(strStoreOutID, ProductID)
                        mShowFromDialog(frm)
                        ProductID = frm.retProductID
                        ' An empty choice clears the code and every cell that depends on the
                        ' product, then stops, so no price or total is recomputed.
                        If ProductID = String.Empty Then
                            row.Cells(e).Value = ProductID
                            row.Cells(dgcProductN.Name).Value = String.Empty
                            row.Cells(dgcUnit.Name).Value = String.Empty
                            row.Cells(dgcUnitID.Name).Value = String.Empty
                            row.Cells(dgcSpec.Name).Value = String.Empty
                            row.Cells(dgcStoreID.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    ' The product is read again because ProductID may now be the chooser's result
                    ' rather than the typed code.
                    product = ProductBus.GetItemByKey(ProductID)
                    row.Cells(e).Value = product.ID
                    ' The spec is shown inside the name between two strings from g.ax, and only
                    ' when it is not empty.
                    row.Cells(dgcProductN.Name).Value = product.Name & IIf(product.Spec <> String.Empty, g.ax(736397636) + product.Spec + g.ax(736397629), String.Empty)
                    row.Cells(dgcUnit.Name).Value = product.UnitOut
                    row.Cells(dgcSpec.Name).Value = product.Spec
                    ' The unit price starts from the product's BuyPrice; the default-price rules
                    ' below may overwrite it.
                    row.Cells(dgcUnitPrice.Name).Value = mFormatNumber(product.BuyPrice, mIntDigit_Price)

                    ' A product whose two unit IDs are equal has no second unit, so the
                    ' second-unit cell is blanked and dgcAmount2 is left as it was.
                    If product.UnitID = product.UnitID2 Then
                        row.Cells(dgcUnitID.Name).Value = String.Empty
                    ElseIf product.UnitID <> product.UnitID2 Then
                        ' The second unit is the member of the pair that is not the delivery unit
                        ' just written from UnitOut; with UnitID "A", UnitID2 "B" and UnitOut "A",
                        ' the second unit becomes "B". IIf evaluates both arms, which is harmless
                        ' here because both are plain fields.
                        row.Cells(dgcUnitID.Name).Value = IIf(product.UnitID = product.UnitOut, product.UnitID2, product.UnitID)
                        ' The current delivery quantity is converted into the second unit as of
                        ' the date in txtDate; if that text is not a valid date, CType throws and
                        ' the Catch below reports it.
                        Dim Exchange As Double = mGetConvertionQuantity(product.ID, String.Empty, mGetNumberDouble(row.Cells(dgcAmount.Name).Value), row.Cells(dgcUnit.Name).Value, _
                                                    row.Cells(dgcUnitID.Name).Value, CType(Me.txtDate.Text, Date))
                        row.Cells(dgcAmount2.Name).Value = mFormatNumber(Exchange, mIntDigit_Quantity)
                    End If
                    row.Cells(dgcStoreID.Name).Value = mStoreID

                    ' The voucher cell takes the product-ID column of the first row of DgList1,
                    ' and is left unchanged when DgList1 is empty.
                    If DgList1.Rows.Count > 0 Then
                        row.Cells(dgcVoucherID.Name).Value = DgList1.Rows(0).Cells(dgcProductID1.Name).Value & String.Empty
                    End If
                    Dim iCopy As Integer = 0
                    Dim iProperty As Integer = 0
                    Dim LotID As String = row.Cells(dgcLotID.Name).Value & String.Empty 'Số lô
                    ProductID = row.Cells(dgcProductID.Name).Value & String.Empty
                    ' Builds a yyMMdd stamp from mDateWorking: the year gives its last two digits
                    ' (2024 gives "24"), and month and day each keep the last two characters of a
                    ' fixed prefix joined to the number.
                    Dim strDate As String = Strings.Right(mDateWorking.Year.ToString, 2) & Strings.Right(g.ax(736391079) & mDateWorking.Month.ToString, 2) & Strings.Right(g.ax(736391079) & mDateWorking.Day.ToString, 2)

                    ' Lot numbers are managed only for the two voucher types tested here; for
                    ' other types dgcLotID is left as it was.
                    If mVoucherType = g.ax(736421666) Or mVoucherType = g.ax(736421660) Then
                        If CategoriesBus.GetItemByKey(ProductBus.GetItemByKey(ProductID).CategoryID).IsCode = True Then
                            ' Only products whose category has IsCode set get a lot, and a lot
                            ' already in the cell is kept.
                            If LotID = String.Empty Then
                                Dim strPrefix As String
                                If mVoucherType = g.ax(736421666) Then
                                    strPrefix = String.Empty
                                Else
                                    strPrefix = mVoucherPrefix
                                End If
                                ' The date stamp is the fallback lot when DgList1 has no usable
                                ' code.
                                Dim strVoucherNumber As String = strDate & String.Empty
                                If DgList1.Rows.Count > 0 Then
                                    ' Each non-empty product code seen replaces the candidate, so
                                    ' without a match the last non-empty code in DgList1 wins; a
                                    ' row whose product ID matches this product ends the search
                                    ' with its own code, even if that code is empty.
                                    For Each rowGet As DataGridViewRow In DgList1.Rows
                                        If (rowGet.Cells(dgcProductCode.Name).Value & String.Empty) <> String.Empty Then
                                            strVoucherNumber = rowGet.Cells(dgcProductCode.Name).Value & String.Empty
                                        End If
                                        If (rowGet.Cells(dgcProductID1.Name).Value & String.Empty) = ProductID Then
                                            strVoucherNumber = rowGet.Cells(dgcProductCode.Name).Value & String.Empty
                                            Exit For
                                        End If
                                    Next
                                End If
                                row.Cells(dgcLotID.Name).Value = strVoucherNumber.ToUpper
                            End If
                        Else
                            ' A product whose category lacks IsCode never keeps a lot number.
                            row.Cells(dgcLotID.Name).Value = String.Empty
                        End If
                    End If

                    ' The first pricing pass sets the unit price and total from mDefaultPrice, but
                    ' only when one of the two unit cells holds one of the tested codes; otherwise
                    ' the BuyPrice and the existing total are left alone.
                    Dim AmountOutput As Double = mGetNumberDouble(row.Cells(dgcAmount.Name).Value) 'SỐ lƯỢNG CHUẨN  
                    Dim UnitPrice As Double = 0 'Giá chuẩn
                    Dim TotalPrice As Double = 0
                    If (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        row.Cells(dgcUnitPrice.Name).Value = mFormatNumber(mDefaultPrice, mIntDigit_Price)
                        ' Here UnitPrice holds the line total: mDefaultPrice times the delivery
                        ' quantity, rounded away from zero to mIntDigit_Amount digits.
                        UnitPrice = Math.Round(mDefaultPrice * AmountOutput, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        row.Cells(dgcTotal.Name).Value = mFormatNumber(UnitPrice, mIntDigit_Amount)
                    ElseIf ((row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And AmountOutput <> 0 Then
                        ' When only the second unit matches, the total is priced on the
                        ' second-unit quantity and the delivery-unit price is derived from it; the
                        ' AmountOutput check in the condition prevents a division by zero.
                        Dim AmountOutput2 As Double = mGetNumberDouble(row.Cells(dgcAmount2.Name).Value)
                        UnitPrice = Math.Round(mDefaultPrice * AmountOutput2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        ' With mDefaultPrice 100, dgcAmount2 24 and dgcAmount 2, the total is 2400
                        ' and the unit price 1200.
                        TotalPrice = Math.Round(UnitPrice / AmountOutput, mIntDigit_Price, MidpointRounding.AwayFromZero)
                        row.Cells(dgcUnitPrice.Name).Value = mFormatNumber(TotalPrice, mIntDigit_Price)
                        row.Cells(dgcTotal.Name).Value = mFormatNumber(UnitPrice, mIntDigit_Amount)
                    End If

                    ' The second pass builds the posted total: dgcQuantityPost is multiplied by
                    ' the quantity in whichever unit matches the tested codes, the delivery unit
                    ' taking precedence. When neither matches the quantity stays 0, so the posted
                    ' total becomes 0.
                    TotalPrice = mGetNumberDouble(row.Cells(dgcQuantityPost.Name).Value)
                    AmountOutput = 0
                    If (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        AmountOutput = mGetNumberDouble(row.Cells(dgcAmount.Name).Value)
                    ElseIf (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        AmountOutput = mGetNumberDouble(row.Cells(dgcAmount2.Name).Value)
                    End If
                    UnitPrice = Math.Round(TotalPrice * AmountOutput, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    row.Cells(dgcTotalPost.Name).Value = mFormatNumber(UnitPrice, mIntDigit_Amount)
                    ' Refreshes the document-level sums after the row's money cells have changed.
                    mSumMuneyDocument()

                ' The voucher column is only checked against products; a known code is kept as
                ' typed, and an unknown one is replaced by the chooser's result, even an empty
                ' one.
                Case dgcVoucherID.Name.ToLower
                    Dim ProductID As String = row.Cells(e).Value & String.Empty
                    If ProductID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    Dim ProductOld As ProductEntity = ProductBus.GetItemByKey(ProductID)
                    If ProductOld Is Nothing Then
                        Dim frm As New frmProductChoice(strStoreOutID, ProductID)
                        mShowFromDialog(frm)
                        ProductID = frm.retProductID
                        row.Cells(e).Value = ProductID
                    End If
                Case dgcStoreID.Name.ToLower
                    Dim StoreID As String = row.Cells(e).Value & String.Empty
                    If StoreID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' Store codes are checked in upper case, and a known code is written back
                    ' upper-cased so the cell matches the stored form.
                    If StoreBus.isExist(StoreID.ToUpper) = False Then
                        Dim frm As New frmStoreChoice(strStoreOutID)
                        mShowFromDialog(frm)
                        StoreID = frm.retStoreID
                        row.Cells(e).Value = StoreID
                    Else
                        row.Cells(e).Value = StoreID.ToUpper
                    End If
                ' With no product on the row there is nothing to check the unit against, so both
                ' unit cells are cleared.
                Case dgcUnit.Name.ToLower 'Đơn vị giao
                    If row.Cells(dgcProductID.Name).Value & String.Empty = String.Empty Then
                        row.Cells(dgcUnit.Name).Value = String.Empty
                        row.Cells(dgcUnitID.Name).Value = String.Empty
                        Exit Sub
                    End If
                    Dim product As ProductEntity = ProductBus.GetItemByKey(row.Cells(dgcProductID.Name).Value & String.Empty)
                    Dim ID As String = (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper

                    ' The typed unit, upper-cased, must equal one of the product's two units;
                    ' otherwise the unit chooser for this product decides. Upper-casing means a
                    ' lower-case stored unit ID never matches.
                    If Not product.UnitID = ID And Not product.UnitID2 = ID Then
                        Dim unit As New frmUnitChoice(strStoreOutID, product.ID)
                        mShowFromDialog(unit)
                        ID = unit.retUnitID
                        row.Cells(dgcUnit.Name).Value = ID
                    Else
                        row.Cells(dgcUnit.Name).Value = ID
                    End If

                    ' An empty unit from the chooser clears both unit cells and still refreshes
                    ' the document sums before stopping.
                    If ID = String.Empty Then
                        row.Cells(dgcUnit.Name).Value = String.Empty
                        row.Cells(dgcUnitID.Name).Value = String.Empty
                        mSumMuneyDocument()
                        Exit Sub
                    End If

                    ' As for a new product, the second unit becomes the other member of the pair
                    ' and its quantity is re-converted from the delivery quantity.
                    If product.UnitID <> product.UnitID2 Then
                        row.Cells(dgcUnitID.Name).Value = IIf(product.UnitID = ID, product.UnitID2, product.UnitID)
                        Dim Exchange As Double = mGetConvertionQuantity(product.ID, String.Empty, mGetNumberDouble(row.Cells(dgcAmount.Name).Value), row.Cells(dgcUnit.Name).Value, _
                                                    row.Cells(dgcUnitID.Name).Value, CType(Me.txtDate.Text, Date))
                        row.Cells(dgcAmount2.Name).Value = mFormatNumber(Exchange, mIntDigit_Quantity)
                    End If

                    Dim DocQuantity As Double = mGetNumberDouble(row.Cells(dgcAmount.Name).Value)
                    Dim UnitPrice As Double = 0
                    Dim PostPrice As Double = 0
                    ' The pricing and posting passes below repeat the product branch's rules with
                    ' the newly chosen unit.
                    If (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        row.Cells(dgcUnitPrice.Name).Value = mFormatNumber(mDefaultPrice, mIntDigit_Price)
                        UnitPrice = Math.Round(mDefaultPrice * DocQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        row.Cells(dgcTotal.Name).Value = mFormatNumber(UnitPrice, mIntDigit_Amount)

                    ElseIf ((row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And DocQuantity <> 0 Then

                        Dim QuantityDocument2 As Double = mGetNumberDouble(row.Cells(dgcAmount2.Name).Value)
                        UnitPrice = Math.Round(mDefaultPrice * QuantityDocument2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        ' The DocQuantity condition above keeps this division from being by zero.
                        PostPrice = Math.Round(UnitPrice / DocQuantity, mIntDigit_Price, MidpointRounding.AwayFromZero)
                        row.Cells(dgcUnitPrice.Name).Value = mFormatNumber(PostPrice, mIntDigit_Price)
                        row.Cells(dgcTotal.Name).Value = mFormatNumber(UnitPrice, mIntDigit_Amount)
                    End If

                    ' The posted total is recomputed here because a change of unit can change
                    ' which quantity the tested codes select.
                    PostPrice = mGetNumberDouble(row.Cells(dgcQuantityPost.Name).Value)
                    DocQuantity = 0
                    If (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        DocQuantity = mGetNumberDouble(row.Cells(dgcAmount.Name).Value)
                    ElseIf (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        DocQuantity = mGetNumberDouble(row.Cells(dgcAmount2.Name).Value)
                    End If
                    UnitPrice = Math.Round(PostPrice * DocQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    row.Cells(dgcTotalPost.Name).Value = mFormatNumber(UnitPrice, mIntDigit_Amount)

                    mSumMuneyDocument()

                Case dgcUnitPrice.Name.ToLower
                    ' Editing the price only recomputes the total as price times delivery
                    ' quantity; with price 12.5 and quantity 4, the total is 50.
                    Dim Price As Double = mGetNumberDouble(row.Cells(e).Value)
                    Dim Quantity As Double = mGetNumberDouble(row.Cells(dgcAmount.Name).Value)
                    Dim Total As Double = 0
                    Total = Math.Round(Price * Quantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    row.Cells(dgcTotal.Name).Value = mFormatNumber(Total, mIntDigit_Amount)
                    mSumMuneyDocument()

                Case dgcAmount.Name.ToLower 'Số lượng giao
                    Dim documentQuantity1 As Double = mGetNumberDouble(row.Cells(e).Value)
                    ' The product may not exist here, so the second-unit conversion is guarded by
                    ' IsNot Nothing.
                    Dim product As ProductEntity = ProductBus.GetItemByKey(row.Cells(dgcProductID.Name).Value & String.Empty)
                    Dim ID As String = (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper
                    Dim UnitName2 As String = row.Cells(dgcUnitID.Name).Value & String.Empty

                    ' The second unit is derived again from the delivery unit and the new quantity
                    ' converted into it as of txtDate.
                    If product IsNot Nothing AndAlso product.UnitID <> product.UnitID2 Then
                        row.Cells(dgcUnitID.Name).Value = IIf(product.UnitID = ID, product.UnitID2, product.UnitID)
                        UnitName2 = row.Cells(dgcUnitID.Name).Value & String.Empty
                        Dim Exchange As Double = mGetConvertionQuantity(product.ID, String.Empty, documentQuantity1, ID, UnitName2, CType(Me.txtDate.Text, Date))
                        row.Cells(dgcAmount2.Name).Value = mFormatNumber(Exchange, mIntDigit_Quantity)
                    End If

                    Dim UnitPrice As Double = mGetNumberDouble(row.Cells(dgcUnitPrice.Name).Value)
                    ' A zero unit price is treated as unset and filled by the default-price rules;
                    ' a non-zero price typed or loaded earlier is kept and only the total is
                    ' recomputed.
                    If UnitPrice = 0 Then
                        If (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                            row.Cells(dgcUnitPrice.Name).Value = mFormatNumber(mDefaultPrice, mIntDigit_Price)
                            Dim UnitPrice2 As Double = Math.Round(mDefaultPrice * documentQuantity1, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                            row.Cells(dgcTotal.Name).Value = mFormatNumber(UnitPrice2, mIntDigit_Amount)

                        ElseIf ((row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And documentQuantity1 <> 0 Then
                            Dim DocumentQuantity2 As Double = mGetNumberDouble(row.Cells(dgcAmount2.Name).Value)
                            Dim UnitPrice2 As Double = Math.Round(mDefaultPrice * DocumentQuantity2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                            ' The delivery-unit price is the second-unit total spread over the
                            ' delivery quantity, rounded to mIntDigit_Price digits.
                            Dim price As Double = Math.Round(UnitPrice2 / documentQuantity1, mIntDigit_Price, MidpointRounding.AwayFromZero)
                            row.Cells(dgcUnitPrice.Name).Value = mFormatNumber(price, mIntDigit_Price)

                            row.Cells(dgcTotal.Name).Value = mFormatNumber(UnitPrice2, mIntDigit_Amount)
                        End If

                    Else
                        Dim Total As Double = Math.Round(UnitPrice * documentQuantity1, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        row.Cells(dgcTotal.Name).Value = mFormatNumber(Total, mIntDigit_Amount)
                    End If

                    ' From here UnitPrice holds the dgcQuantityPost value, and documentQuantity1
                    ' is reset so the quantity is chosen again by which unit matches the tested
                    ' codes.
                    UnitPrice = mGetNumberDouble(row.Cells(dgcQuantityPost.Name).Value)
                    documentQuantity1 = 0
                    If (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        documentQuantity1 = mGetNumberDouble(row.Cells(dgcAmount.Name).Value)
                    ElseIf (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        documentQuantity1 = mGetNumberDouble(row.Cells(dgcAmount2.Name).Value)
                    End If

                    Dim totalduyet As Double = Math.Round(UnitPrice * documentQuantity1, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    row.Cells(dgcTotalPost.Name).Value = mFormatNumber(totalduyet, mIntDigit_Amount)

                    mSumMuneyDocument()

                Case dgcTotal.Name.ToLower 'Thành tiền
                    ' Editing the total works backwards to the unit price; with total 100,
                    ' quantity 3 and mIntDigit_Price 2, the price becomes 33.33. A zero quantity
                    ' gives a price of 0 instead of a division.
                    Dim quantity As Double = mGetNumberDouble(row.Cells(dgcAmount.Name).Value)
                    Dim price As Double = 0
                    Dim result As Double = mGetNumberDouble(row.Cells(dgcTotal.Name).Value)
                    If quantity <> 0 Then
                        price = Math.Round(result / quantity, mIntDigit_Price, MidpointRounding.AwayFromZero)

                    End If
                    row.Cells(dgcUnitPrice.Name).Value = mFormatNumber(price, mIntDigit_Price)
                    mSumMuneyDocument()

                Case dgcLotID.Name.ToLower 'Sô lô :
                    ' For the two lot-managed voucher types, a lot typed for a product whose
                    ' category lacks IsCode is cleared; the product must exist, or the lookup
                    ' chain throws and the Catch reports it.
                    If mVoucherType = g.ax(736421666) Or mVoucherType = g.ax(736421660) Then
                        Dim product As ProductEntity = ProductBus.GetItemByKey(row.Cells(dgcProductID.Name).Value)
                        If CategoriesBus.GetItemByKey(product.CategoryID).IsCode = False Then
                            row.Cells(dgcLotID.Name).Value = String.Empty
                        End If
                    End If
                    ' Every lot number is stored upper-cased, whatever the voucher type.
                    row.Cells(dgcLotID.Name).Value = (row.Cells(dgcLotID.Name).Value & String.Empty).ToString.ToUpper

                Case dgcQuantityPost.Name.ToLower
                    ' The posted value times the quantity in the matching unit gives the posted
                    ' total; when neither unit cell holds one of the tested codes the quantity
                    ' stays 0, and so does the total.
                    Dim PostQuantity As Double = mGetNumberDouble(row.Cells(e).Value)
                    Dim DocumentQuantity As Double = 0
                    If (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnit.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        DocumentQuantity = mGetNumberDouble(row.Cells(dgcAmount.Name).Value)
                    ElseIf (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(dgcUnitID.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        DocumentQuantity = mGetNumberDouble(row.Cells(dgcAmount2.Name).Value)
                    End If
                    Dim TotalPost As Double = 0
                    TotalPost = Math.Round(PostQuantity * DocumentQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    row.Cells(dgcTotalPost.Name).Value = mFormatNumber(TotalPost, mIntDigit_Amount)
                    mSumMuneyDocument()

            End Select
        Catch ex As Exception
            ' Any failure in any branch, including a missing product or an unparseable date, is
            ' reported here; cells already written before the failure keep their new values.
            mShowException(ex)
        End Try
    End Sub
End Class
