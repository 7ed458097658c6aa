' Recalculates the current export grid row after one of its cells changes, choosing the work by
' the changed column's name. Product and unit edits look up the product and fill in its name,
' units, spec, price, store and the quantity converted to the second unit. Price, quantity and
' amount edits keep amount equal to price times quantity, rounding away from zero. When either
' unit of the row is one of two special unit codes, the price comes from mExchangeRate instead.
' Most branches end with calSumAtCurrency to refresh the totals, and any exception goes to
' mShowException instead of propagating.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Partial Public Class frmInnerExport
    Inherits Form

    ''' <summary>
    ''' Compared with two key codes; only for those two values are barcode cells filled in or
    ''' cleared.
    ''' </summary>
    Private mIn_OutType As String
    ''' <summary>
    ''' Read only in the product branch's barcode step, when mIn_OutType matches the second of the
    ''' two key codes.
    ''' </summary>
    Private mRefSourceID As String
    ''' <summary>
    ''' Used as the unit price when unit 1 is a special code (amount = rate × quantity), or as the
    ''' rate per converted quantity when unit 2 is a special code.
    ''' </summary>
    Private mExchangeRate As Double

    ''' <summary>
    ''' theMessage is the name of the column that changed; each Case compares it with a column Name
    ''' lowered, so the match ignores case.
    ''' </summary>
    Private Sub calculateCell(ByVal theMessage As String)
        Try
            Dim txtNumber As Double = 0
            Dim txtNumber1 As Double = 0

            Dim mcurrRow As DataGridViewRow = dgrvExport.CurrentRow
            ' mChoiceKey is passed to every chooser dialog opened below.
            Dim mChoiceKey As String = g.ax(736425043)
            Select Case theMessage.ToLower
                'Products---------------------------------------------------------------------------------------------------
                Case colProduct.Name.ToLower
                    ' Appending String.Empty turns an empty cell into "" so the trim and lookup
                    ' below work on a blank cell too.
                    Dim mProductID As String = CStr(mcurrRow.Cells(theMessage).Value & String.Empty)
                    If mProductID.Trim <> String.Empty Then
                        Dim pro As ProductEntity = ProductBus.GetItemByKey(mProductID)
                        ' An unknown ID opens the product chooser, pre-filled with the typed text.
                        If pro Is Nothing Then
                            Dim frm As New frmProductChoice(mChoiceKey, mProductID)
                            mShowFromDialog(frm)
                            mProductID = frm.retProductID
                            ' No selection from the chooser clears the product, name, units, spec
                            ' and store cells and skips every later step, including totals.
                            If mProductID = String.Empty Then
                                mcurrRow.Cells(theMessage).Value = mProductID
                                mcurrRow.Cells(colProductName.Name).Value = String.Empty
                                mcurrRow.Cells(colUnitID1.Name).Value = String.Empty
                                mcurrRow.Cells(colUnitID2.Name).Value = String.Empty
                                mcurrRow.Cells(colSpec.Name).Value = String.Empty
                                mcurrRow.Cells(colStoreID.Name).Value = String.Empty
                                Exit Select
                            End If
                        End If
                        ' Reloaded so pro is the product picked in the chooser when the typed ID
                        ' was unknown.
                        pro = ProductBus.GetItemByKey(mProductID)

                        mcurrRow.Cells(theMessage).Value = pro.ID
                        ' The spec is appended between two separator strings only when it is
                        ' non-empty.
                        mcurrRow.Cells(colProductName.Name).Value = pro.Name & IIf(pro.Spec <> String.Empty, g.ax(736397636) & pro.Spec & g.ax(736397629), String.Empty)
                        mcurrRow.Cells(colUnitID1.Name).Value = pro.UnitOut
                        mcurrRow.Cells(colSpec.Name).Value = pro.Spec
                        ' The product's buy price is the default price and may be replaced below
                        ' by the exchange-rate rule.
                        mcurrRow.Cells(Me.colPrice.Name).Value = mFormatNumber(CDbl(pro.BuyPrice), mIntDigit_Price)

                        ' A product whose two units are equal has no second unit, and the
                        ' conversion cell is left as it was.
                        If pro.UnitID = pro.UnitID2 Then
                            mcurrRow.Cells(colUnitID2.Name).Value = String.Empty
                        ElseIf pro.UnitID <> pro.UnitID2 Then
                            ' Unit 2 is whichever of the product's two units is not the out unit:
                            ' with UnitID "BOX", UnitID2 "PCS" and UnitOut "BOX" it becomes "PCS".
                            ' The conversion then uses the row quantity and the form date, and a
                            ' date text that CDate cannot read raises an error that the outer
                            ' handler shows.
                            mcurrRow.Cells(colUnitID2.Name).Value = IIf(pro.UnitID = pro.UnitOut, pro.UnitID2, pro.UnitID)
                            Dim intNumber As Double = mGetConvertionQuantity(pro.ID, _
                                                    String.Empty, _
                                                    mGetNumberDouble(mcurrRow.Cells(colQuantity.Name).Value), _
                                                    CStr(mcurrRow.Cells(colUnitID1.Name).Value), _
                                                    CStr(mcurrRow.Cells(colUnitID2.Name).Value), _
                                                    CDate(txtDate.Text))
                            mcurrRow.Cells(colConvert.Name).Value = mFormatNumber(intNumber, mIntDigit_Quantity)
                        End If
                        ' A new product always gets the form's mStoreID as its store.
                        mcurrRow.Cells(colStoreID.Name).Value = mStoreID
                        ' Copies the product cell of the first import row, if any, into
                        ' colButtons.
                        If dgrvImport.Rows.Count > 0 Then
                            mcurrRow.Cells(colButtons.Name).Value = dgrvImport.Rows(0).Cells(colImportProduct.Name).Value & String.Empty
                        End If

                        'Mã vạch
                        Dim Count As Integer = 0
                        Dim i As Integer = 0
                        Dim mCurrBarCode As String = CStr(mcurrRow.Cells(colBarcode.Name).Value & String.Empty)
                        Dim mProID As String = CStr(mcurrRow.Cells(colProduct.Name).Value & String.Empty)
                        ' Builds a six-character date key from the working date: the last two
                        ' characters of the year, then of the month and of the day, each month and
                        ' day first prefixed by the same string.
                        Dim mLastDate As String = CStr(Strings.Right(mDateWorking.Year.ToString, 2) & Strings.Right(g.ax(736391079) & mDateWorking.Month.ToString, 2) & Strings.Right(g.ax(736391079) & mDateWorking.Day.ToString, 2)) 'key cuối cùng
                        ' Barcodes are only touched for the two key In/Out types; for every other
                        ' type the barcode cell keeps its value.
                        If mIn_OutType = g.ax(736421666) Or mIn_OutType = g.ax(736421660) Then
                            ' The product's category IsCode flag decides whether the row carries a
                            ' barcode at all; a non-code category has its barcode cleared.
                            If CategoriesBus.GetItemByKey(ProductBus.GetItemByKey(mProID).CategoryID).IsCode = True Then
                                If mCurrBarCode = String.Empty Then
                                    Dim mStoreIDHelp As String
                                    If mIn_OutType = g.ax(736421666) Then
                                        mStoreIDHelp = String.Empty
                                    Else
                                        mStoreIDHelp = mRefSourceID
                                    End If
                                    ' Only an empty barcode gets the date key, so a barcode typed
                                    ' earlier survives choosing the product again.
                                    mcurrRow.Cells(colBarcode.Name).Value = (CStr(mLastDate & String.Empty)).ToUpper
                                End If
                            Else
                                mcurrRow.Cells(colBarcode.Name).Value = String.Empty
                            End If
                        End If

                        ' Despite its name, this holds the row quantity in unit 1.
                        Dim localCurrencyConvert As Double = mGetNumberDouble(mcurrRow.Cells(colQuantity.Name).Value)
                        Dim localPrice As Double = 0
                        ' Unit 1 as a special code makes the price the exchange rate and the
                        ' amount rate × quantity, so rate 23000 and quantity 2 give 46000.
                        ' Otherwise, with unit 2 as a special code and a non-zero quantity, the
                        ' amount comes from the converted quantity and the price is worked back
                        ' from it. If neither holds, the price and amount cells are left
                        ' unchanged.
                        Dim localAmount As Double = 0

                        'kiểm tra tính giá theo loại tiền hay theo giá
                        If (mcurrRow.Cells(colUnitID1.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (mcurrRow.Cells(colUnitID1.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                            'tính số lượng
                            mcurrRow.Cells(Me.colPrice.Name).Value = mFormatNumber(mExchangeRate, mIntDigit_Price)

                            'tính thành tiền
                            localAmount = Math.Round(mExchangeRate * localCurrencyConvert, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                            mcurrRow.Cells(Me.colAmount.Name).Value = mFormatNumber(localAmount, mIntDigit_Amount)
                        ElseIf ((mcurrRow.Cells(colUnitID2.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (mcurrRow.Cells(colUnitID2.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And localCurrencyConvert <> 0 Then
                            'tính số lượng
                            Dim localQuantity2 As Double = mGetNumberDouble(mcurrRow.Cells(colConvert.Name).Value)
                            'tính thành tiền
                            localAmount = Math.Round(mExchangeRate * localQuantity2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                            'tính giá
                            localPrice = Math.Round(localAmount / localCurrencyConvert, mIntDigit_Price, MidpointRounding.AwayFromZero)
                            ' Example: rate 23000, converted quantity 10, quantity 2 give amount
                            ' 230000 and price 115000. The non-zero quantity check in the
                            ' condition keeps this division safe.
                            mcurrRow.Cells(Me.colPrice.Name).Value = mFormatNumber(localPrice, mIntDigit_Price)
                            mcurrRow.Cells(Me.colAmount.Name).Value = mFormatNumber(localAmount, mIntDigit_Amount)
                        End If
                        'tính tổng theo mặc định của đơn vị tiền
                        calSumAtCurrency()

                    End If

                ' The colButtons cell is only checked: an unknown ID is replaced by the chooser's
                ' result (possibly empty), and no other cell or total is recalculated.
                Case colButtons.Name.ToLower
                    Dim mProductID As String = CStr(mcurrRow.Cells(theMessage).Value & String.Empty)
                    If mProductID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    If ProductBus.GetItemByKey(mProductID) Is Nothing Then
                        Dim frm As New frmProductChoice(mChoiceKey, mProductID)
                        mShowFromDialog(frm)
                        mProductID = frm.retProductID
                        mcurrRow.Cells(theMessage).Value = mProductID
                        Exit Sub
                    End If

                    'colStoreID----------------------------------------------------------------------------------------------
                Case colStoreID.Name.ToLower
                    'Kho hàng
                    Dim mStoreNameOut As String = CStr(mcurrRow.Cells(theMessage).Value & String.Empty)
                    ' An empty store is accepted without any check.
                    If mStoreNameOut.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' A known store is stored uppercased; an unknown one opens the store chooser
                    ' without pre-filled text, and its result is written as returned, possibly
                    ' empty.
                    If Not StoreBus.isExist(mStoreNameOut.ToUpper) Then
                        Dim frm As New frmStoreChoice(mChoiceKey)
                        mShowFromDialog(frm)
                        mStoreNameOut = frm.retStoreID
                        mcurrRow.Cells(theMessage).Value = mStoreNameOut
                    Else
                        mcurrRow.Cells(theMessage).Value = mStoreNameOut.ToUpper
                    End If

                    'unit----------------------------------------------------------------------------------------------------
                Case colUnitID1.Name.ToLower
                    ' Without a product, both unit cells are cleared and nothing else is
                    ' recalculated.
                    If mcurrRow.Cells(colProduct.Name).Value & String.Empty = String.Empty Then
                        mcurrRow.Cells(colUnitID1.Name).Value = String.Empty
                        mcurrRow.Cells(colUnitID2.Name).Value = String.Empty
                        Exit Select
                    End If
                    'Đơn vị tính
                    Dim mProductID As String = CStr(mcurrRow.Cells(colProduct.Name).Value & String.Empty)

                    Dim pro As ProductEntity = ProductBus.GetItemByKey(mProductID)
                    Dim mUnitID As String = (mcurrRow.Cells(colUnitID1.Name).Value & String.Empty).ToString.ToUpper

                    ' A unit that is neither of the product's two units opens a chooser limited to
                    ' that product; a matching unit is written back uppercased.
                    If Not (pro.UnitID = mUnitID) And Not (pro.UnitID2 = mUnitID) Then
                        Dim frm As New frmUnitChoice(mChoiceKey, pro.ID)
                        mShowFromDialog(frm)
                        mUnitID = frm.retUnitID
                        mcurrRow.Cells(colUnitID1.Name).Value = mUnitID
                    Else
                        mcurrRow.Cells(colUnitID1.Name).Value = mUnitID
                    End If
                    ' An empty unit clears both unit cells and refreshes the totals, but leaves
                    ' the price, amount and conversion cells as they were.
                    If mUnitID = String.Empty Then
                        mcurrRow.Cells(colUnitID1.Name).Value = String.Empty
                        mcurrRow.Cells(colUnitID2.Name).Value = String.Empty
                        calSumAtCurrency()
                        Exit Select
                    End If

                    ' Unit 2 becomes the other unit of the pair relative to the chosen unit 1:
                    ' with UnitID "BOX" and UnitID2 "PCS", choosing "PCS" sets unit 2 to "BOX",
                    ' and the conversion is recomputed in that direction.
                    If pro.UnitID <> pro.UnitID2 Then
                        mcurrRow.Cells(colUnitID2.Name).Value = IIf(pro.UnitID = mUnitID, pro.UnitID2, pro.UnitID)
                        'WORLD 5.9.4 tạo ra chiều ngược lại
                        Dim intNumber As Double = mGetConvertionQuantity(pro.ID, _
                                                   String.Empty, _
                                                   mGetNumberDouble(mcurrRow.Cells(colQuantity.Name).Value), _
                                                   CStr(mcurrRow.Cells(colUnitID1.Name).Value), _
                                                   CStr(mcurrRow.Cells(colUnitID2.Name).Value), _
                                                   CDate(txtDate.Text))

                        mcurrRow.Cells(colConvert.Name).Value = mFormatNumber(intNumber, mIntDigit_Quantity)
                    End If

                    ' The same exchange-rate rule as in the product branch, applied now that the
                    ' unit pair may have changed.
                    Dim localCurrencyConvert As Double = mGetNumberDouble(mcurrRow.Cells(colQuantity.Name).Value)
                    Dim localAmount As Double = 0
                    Dim localPrice As Double = 0

                    'kiểm tra tính giá theo loại tiền hay theo giá
                    If (mcurrRow.Cells(colUnitID1.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (mcurrRow.Cells(colUnitID1.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                        'tính số lượng
                        mcurrRow.Cells(Me.colPrice.Name).Value = mFormatNumber(mExchangeRate, mIntDigit_Price)

                        'tính thành tiền
                        localAmount = Math.Round(mExchangeRate * localCurrencyConvert, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        mcurrRow.Cells(colAmount.Name).Value = mFormatNumber(localAmount, mIntDigit_Amount)
                    ElseIf ((mcurrRow.Cells(colUnitID2.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (mcurrRow.Cells(colUnitID2.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And localCurrencyConvert <> 0 Then
                        'tính số lượng
                        Dim localQuantity2 As Double = mGetNumberDouble(mcurrRow.Cells(colConvert.Name).Value)
                        'tính thành tiền
                        localAmount = Math.Round(mExchangeRate * localQuantity2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        'tính giá
                        localPrice = Math.Round(localAmount / localCurrencyConvert, mIntDigit_Price, MidpointRounding.AwayFromZero)
                        mcurrRow.Cells(Me.colPrice.Name).Value = mFormatNumber(localPrice, mIntDigit_Price)
                        mcurrRow.Cells(colAmount.Name).Value = mFormatNumber(localAmount, mIntDigit_Amount)
                    End If

                    'tính tổng theo mặc định của đơn vị tiền
                    calSumAtCurrency()

                    'Giá-----------------------------------------------------------------------------------------------------
                Case colPrice.Name.ToLower
                    'Giá
                    Dim txtQuantity As Double = mGetNumberDouble(mcurrRow.Cells(theMessage).Value)
                    ' txtQuantity holds the edited price and txtQuantity2 the quantity; price 12.5
                    ' × quantity 3 gives amount 37.5, rounded to mIntDigit_Amount places.
                    Dim txtQuantity2 As Double = mGetNumberDouble(mcurrRow.Cells(colQuantity.Name).Value)

                    Dim Amount As Double = 0

                    Amount = Math.Round(txtQuantity * txtQuantity2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    mcurrRow.Cells(colAmount.Name).Value = mFormatNumber(Amount, mIntDigit_Amount)

                    calSumAtCurrency()

                    'Số lượng------------------------------------------------------------------------------------------------
                Case colQuantity.Name.ToLower
                    'Số lượng
                    Dim localQuantity As Double = mGetNumberDouble(mcurrRow.Cells(theMessage).Value)
                    ' pro may be Nothing when the row has no valid product; the conversion step
                    ' below is then skipped.
                    Dim pro As ProductEntity = ProductBus.GetItemByKey(CStr(mcurrRow.Cells(colProduct.Name).Value & String.Empty))
                    Dim mUnitID As String = (mcurrRow.Cells(colUnitID1.Name).Value & String.Empty).ToString.ToUpper
                    Dim mUnit2 As String = CStr(mcurrRow.Cells(colUnitID2.Name).Value & String.Empty)

                    ' mUnit2 is read again once colUnitID2 is rewritten, so the conversion uses
                    ' the cell's new unit 2.
                    If pro IsNot Nothing AndAlso pro.UnitID <> pro.UnitID2 Then
                        'WORLD 2.5.2 Cập nhật lại số lượng chuyển đổi
                        mcurrRow.Cells(colUnitID2.Name).Value = IIf(pro.UnitID = mUnitID, pro.UnitID2, pro.UnitID)
                        mUnit2 = CStr(mcurrRow.Cells(colUnitID2.Name).Value & String.Empty)
                        ' The conversion uses the newly entered quantity, not the old cell value.
                        Dim intNumber As Double = mGetConvertionQuantity(pro.ID, _
                                                String.Empty, _
                                                localQuantity, _
                                                mUnitID, _
                                                mUnit2, _
                                                CDate(txtDate.Text))
                        mcurrRow.Cells(colConvert.Name).Value = mFormatNumber(intNumber, mIntDigit_Quantity)
                    End If

                    Dim GetPrice As Double = mGetNumberDouble(mcurrRow.Cells(colPrice.Name).Value)
                    ' A price is derived only while the price cell is zero; a price already
                    ' entered is kept, and the amount is price × quantity, so 4 × 2.5 gives 10.
                    If GetPrice = 0.0 Then
                        'kiểm tra tính giá theo loại tiền hay theo giá
                        If (mcurrRow.Cells(colUnitID1.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (mcurrRow.Cells(colUnitID1.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                            mcurrRow.Cells(colPrice.Name).Value = mFormatNumber(mExchangeRate, mIntDigit_Price)
                            Dim amount As Double = Math.Round(mExchangeRate * localQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                            mcurrRow.Cells(colAmount.Name).Value = mFormatNumber(amount, mIntDigit_Amount)
                        ElseIf ((mcurrRow.Cells(colUnitID2.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (mcurrRow.Cells(colUnitID2.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And localQuantity <> 0 Then
                            Dim localQuantity2 As Double = mGetNumberDouble(mcurrRow.Cells(colConvert.Name).Value)
                            Dim amount As Double = Math.Round(mExchangeRate * localQuantity2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                            ' Reached only when quantity is non-zero, so the division cannot be by
                            ' zero.
                            GetPrice = Math.Round(amount / localQuantity, mIntDigit_Price, MidpointRounding.AwayFromZero)
                            mcurrRow.Cells(colPrice.Name).Value = mFormatNumber(GetPrice, mIntDigit_Price)
                            mcurrRow.Cells(colAmount.Name).Value = mFormatNumber(amount, mIntDigit_Amount)
                        End If
                    Else
                        Dim amount As Double = Math.Round(GetPrice * localQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        mcurrRow.Cells(colAmount.Name).Value = mFormatNumber(amount, mIntDigit_Amount)
                    End If
                    calSumAtCurrency()

                    'Thành tiền----------------------------------------------------------------------------------------------
                Case colAmount.Name.ToLower
                    'Thành tiền
                    Dim localQuantity As Double = mGetNumberDouble(mcurrRow.Cells(colQuantity.Name).Value)
                    Dim localPrice As Double = 0
                    ' Editing the amount back-derives the price: amount 100 over quantity 8 gives
                    ' 12.5. A zero quantity sets the price to 0 and leaves the amount as typed.
                    Dim localAmount As Double = mGetNumberDouble(mcurrRow.Cells(colAmount.Name).Value)
                    If localQuantity <> 0 Then
                        localPrice = Math.Round(localAmount / localQuantity, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                    mcurrRow.Cells(colPrice.Name).Value = mFormatNumber(localPrice, mIntDigit_Price)
                    calSumAtCurrency()

                    'colBarcode-------------------------------------------------------------------------------------------------
                Case colBarcode.Name.ToLower
                    'Mã vạch
                    If mIn_OutType = g.ax(736421666) Or mIn_OutType = g.ax(736421660) Then
                        ' For the two key In/Out types, a barcode is cleared when the row has no
                        ' valid product or its category is not a code category.
                        Dim barPro As ProductEntity = ProductBus.GetItemByKey(CStr(mcurrRow.Cells(colProduct.Name).Value & String.Empty))
                        If barPro Is Nothing OrElse Not CategoriesBus.GetItemByKey(barPro.CategoryID).IsCode Then
                            mcurrRow.Cells(colBarcode.Name).Value = String.Empty
                        End If
                    End If
                    ' Every barcode value, whatever the In/Out type, is stored uppercased.
                    mcurrRow.Cells(colBarcode.Name).Value = (mcurrRow.Cells(colBarcode.Name).Value & String.Empty).ToString.ToUpper

            End Select
        Catch ex As Exception
            ' The error is shown and not rethrown, so cells written before the failure keep their
            ' new values and totals may not be refreshed.
            mShowException(ex)
        End Try
    End Sub

End Class
