' Recalculates one row of the export grid after a single cell is edited, choosing the work by the
' edited column's name. Product, store, unit and lot-code edits are checked against the business
' tier, and a choice dialog opens when the typed value is not found. Each branch then fills the
' dependent cells: name, units, price, conversion and Quantity2. Several branches recompute the
' line amount as sale price times colQuantity, or times colConvertion when colUnit2 holds "Thng"
' and chkConvertOption is checked. Most branches finish by calling UpdateDataGridSP,
' UpdateSalePriceforSale and UpdateInventoryProductBy, in an order set by the branch.
#Region "Imports"

Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

#End Region
Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

#Region "Grid function"

    ''' <summary>
    ''' The argument e is a column name, and it is matched without regard to case against each
    ''' column's Name. The row changed is always dgrList.CurrentRow, so the edited row must still be
    ''' current when this runs. The Select Case has no Case Else, so a column not listed changes
    ''' nothing.
    ''' </summary>
    Private Sub UpdateRowByColumn(ByVal e As String)
        Try
            Dim preQuantity, curQuantity As Double
            preQuantity = 0
            curQuantity = 0
            Dim current As DataGridViewRow = dgrList.CurrentRow
            Dim productid As String
            Dim storeID As String
            ' Each choice dialog opened below receives this form name.
            Dim formname As String = Forms.frmExport.Name
            Dim columnname As String
            Dim lorcode As String
            Dim convertion As Double

            ' Each Case lowercases its column's Name as well, so the match ignores case on both
            ' sides.
            columnname = e.ToLower
            Select Case columnname

                Case colProductID.Name.ToLower
                    '------------------------------------
                    productid = current.Cells(e).Value & String.Empty
                    ' A blank product ID leaves every other cell of the row as it was.
                    If productid.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' An unknown ID opens frmProductChoice seeded with the typed text. If it
                    ' returns an empty ID, the ID, name, units, spec and store cells are cleared.
                    ' Price and amount keep their old values.
                    If Not ProductBus.isExist(productid.ToUpper) Then
                        Dim r1 As New frmProductChoice(formname, productid)
                        SMmodule.mShowFromDialog(r1)
                        productid = r1.retProductID
                        If productid = String.Empty Then
                            current.Cells(e).Value = productid
                            current.Cells(colProductName.Name).Value = String.Empty
                            current.Cells(colUnit.Name).Value = String.Empty
                            current.Cells(colUnit2.Name).Value = String.Empty
                            current.Cells(colSpec.Name).Value = String.Empty
                            current.Cells(colStoreID.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    ' The record is looked up by the ID as typed or as chosen in the dialog, and
                    ' the cell is then overwritten with the record's own ID.
                    Dim obj As ProductEntity = ProductBus.GetItemByKey(productid)
                    current.Cells(e).Value = obj.ID
                    ' The spec is appended in brackets. For example, name "Bolt" with spec "M8"
                    ' shows "Bolt [M8]", and an empty spec shows the name alone.
                    current.Cells(colProductName.Name).Value = obj.Name & IIf(obj.Spec <> String.Empty, " [" & obj.Spec & "]", String.Empty)
                    current.Cells(colUnit.Name).Value = obj.UnitOut
                    current.Cells(colSpec.Name).Value = obj.Spec
                    ' The store is reset to mStoreID on every product change, whatever store the
                    ' row held before.
                    current.Cells(colStoreID.Name).Value = mStoreID & String.Empty
                    Dim objCategories As CategoriesEntity
                    objCategories = CategoriesBus.GetItemByKey(obj.CategoryID)
                    ' Products whose category exports by spec get formatstyle3 in colStyle, and
                    ' all others get an empty style.
                    If objCategories.IsExportBySpec Then
                        current.Cells(colStyle.Name).Value = formatstyle3
                    Else
                        current.Cells(colStyle.Name).Value = String.Empty
                    End If

                    ' The price is the customer's latest price for this product up to the edit
                    ' date, with the product's own SalePrice as the fallback. The customer is read
                    ' from txtOutCustumer. CDate throws when the date text does not parse, and the
                    ' Catch below handles that.
                    Dim objProductSalePrice As ProductSalePriceEntity = ProductSalePriceBus.GetLastItemByDate_ProductID_CustomerID(CDate(ctlDate_od_Edit.Text()), productid, txtOutCustumer.Text)
                    If Not objProductSalePrice Is Nothing Then
                        current.Cells(colSalePrice.Name).Value = mFormatNumber(CDbl(objProductSalePrice.SalePrice), mIntDigit_Price)
                    Else
                        current.Cells(colSalePrice.Name).Value = mFormatNumber(CDbl(obj.SalePrice), mIntDigit_Price)
                    End If

                    ' A product with a single unit has no secondary unit, and its colConvertion
                    ' keeps its old value.
                    If obj.UnitID = obj.UnitID2 Then
                        current.Cells(colUnit2.Name).Value = String.Empty
                    Else
                        If obj.UnitID <> obj.UnitID2 Then
                            ' The secondary unit is UnitID2 when the out unit is UnitID, and
                            ' UnitID otherwise. For example, UnitID "KG", UnitID2 "BOX" and
                            ' UnitOut "KG" give "BOX". The conversion uses the row's current lot
                            ' code and Quantity2.
                            current.Cells(colUnit2.Name).Value = IIf(obj.UnitID = obj.UnitOut, obj.UnitID2, obj.UnitID)
                            '---
                            convertion = mGetConvertionQuantity(obj.ID, (current.Cells(colLorCode.Name).Value) & String.Empty _
                                , mGetNumberDouble(current.Cells(colQuantity2.Name).Value), current.Cells(colUnit.Name).Value _
                                , current.Cells(colUnit2.Name).Value, ctlDate_od_Edit.Text)
                            current.Cells(colConvertion.Name).Value = mFormatNumber(convertion, mIntDigit_Quantity)
                            '---
                        End If
                    End If

                    Dim quantity As Double = mGetNumberDouble(current.Cells(colQuantity.Name).Value)
                    Dim saleprice As Double = mGetNumberDouble(current.Cells(colSalePrice.Name).Value)
                    ' This is the conversion rule. When colUnit2 is "Thng" and the option is
                    ' checked, the amount is priced on colConvertion instead of colQuantity. For
                    ' example, price 2.5 with conversion 4 gives 10.
                    If current.Cells(colUnit2.Name).Value = "Thng" And chkConvertOption.Checked = True Then

                        quantity = mGetNumberDouble(current.Cells(colConvertion.Name).Value)

                    End If
                    ' Rounding is away from zero at mIntDigit_Amount digits. With 2 digits, 0.125
                    ' becomes 0.13 instead of the banker's 0.12.
                    Dim Amount As Double = Math.Round(saleprice * quantity, mIntDigit_Amount _
                                                        , MidpointRounding.AwayFromZero)
                    current.Cells(colAmount.Name).Value = mFormatNumber(Amount, mIntDigit_Amount)

                    ' Both refreshes run only after the amount cell holds the new value.
                    UpdateDataGridSP(obj.ID, current)
                    UpdateSalePriceforSale()

                ' Store edits only validate and normalize the store code. They change no other
                ' cell.
                Case colStoreID.Name.ToLower
                    '-------------------------
                    storeID = current.Cells(e).Value & String.Empty
                    If storeID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' An unknown store opens frmStoreChoice. Its result is written as returned,
                    ' without upper-casing, and the branch ends.
                    If Not StoreBus.isExist(storeID.ToUpper) Then
                        Dim r2 As New frmStoreChoice(formname)
                        SMmodule.mShowFromDialog(r2)
                        storeID = r2.retStoreID
                        current.Cells(e).Value = storeID
                        Exit Sub
                    End If
                    ' A known store is stored in upper case, so a typed "st01" is kept as "ST01".
                    current.Cells(e).Value = storeID.ToUpper
                    '----------------------------------------
                Case colProductName.Name.ToLower
                    '------------------
                    If (current.Cells(e).Value & String.Empty) = String.Empty Then
                        Exit Sub
                    End If
                    ' The name matches by part, so the product ID taken is the only match's or
                    ' that of the first product named exactly as typed (in any case). No match, or
                    ' several none named so, leaves the ID unchanged.
                    Dim List As New ArrayList
                    List = ProductBus.SearchByName(current.Cells(e).Value)
                    For Each item As ProductEntity In List
                        If mIsProductNamed(List, item, current.Cells(e).Value) Then
                            current.Cells(colProductID.Name).Value = item.ID
                            Exit For
                        End If
                    Next

                    '-------------------------------------------------

                Case colUnit.Name.ToLower
                    '----------------
                    If (current.Cells(colProductID.Name).Value & String.Empty = String.Empty) Then
                        ' A unit cannot be checked without a product, so both unit cells are
                        ' cleared.
                        current.Cells(colUnit.Name).Value = String.Empty
                        current.Cells(colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If
                    ' The product is looked up from the ID cell, not from the unit, so the ID must
                    ' already be filled.
                    Dim item As ProductEntity = ProductBus.GetItemByKey(current.Cells(colProductID.Name).Value & String.Empty)
                    Dim rUnitID As String
                    rUnitID = current.Cells(colUnit.Name).Value & String.Empty
                    rUnitID = rUnitID.ToString.ToUpper
                    ' The typed unit is upper-cased and must equal one of the product's two units.
                    ' Otherwise frmUnitChoice lists that product's units, and its choice replaces
                    ' the cell.
                    If item.UnitID <> rUnitID And item.UnitID2 <> rUnitID Then
                        Dim r3 As New frmUnitChoice(formname, item.ID)
                        mShowFromDialog(r3)
                        rUnitID = r3.retUnitID
                        current.Cells(colUnit.Name).Value = rUnitID

                    Else
                        current.Cells(colUnit.Name).Value = rUnitID
                    End If

                    ' An empty unit, including an empty choice from the dialog, clears both unit
                    ' cells and stops before any price or amount work.
                    If rUnitID = String.Empty Then
                        current.Cells(colUnit.Name).Value = String.Empty
                        current.Cells(colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If

                    ' A processing type found by the colProcessing code is upper-cased in the
                    ' cell. Its SalePrice or SalePrice2 is then used, depending on which product
                    ' unit the row now holds.
                    If (current.Cells(colProcessing.Name).Value & String.Empty) <> String.Empty Then
                        Dim processing As Object = (current.Cells(colProcessing.Name).Value) & String.Empty
                        Dim tmp1 As Double = 0
                        Dim objProcessing As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(processing)
                        If Not objProcessing Is Nothing Then
                            current.Cells(colProcessing.Name).Value = processing.ToString.ToUpper
                            tmp1 = objProcessing.Rate
                            If item.UnitID = (current.Cells(colUnit.Name).Value) & String.Empty Then
                                current.Cells(colSalePrice.Name).Value = mFormatNumber(CDbl(objProcessing.SalePrice), mIntDigit_Price)
                            ElseIf item.UnitID2 = (current.Cells(colUnit.Name).Value) & String.Empty Then
                                current.Cells(colSalePrice.Name).Value = mFormatNumber(CDbl(objProcessing.SalePrice2), mIntDigit_Price)
                            End If
                        End If
                    End If

                    ' For a product with two different units, the product's own price for the
                    ' matched unit replaces any processing price set just above. A processing
                    ' price therefore lasts only when UnitID equals UnitID2.
                    If item.UnitID <> item.UnitID2 Then
                        If rUnitID = item.UnitID Then
                            current.Cells(colSalePrice.Name).Value = mFormatNumber(CDbl(item.SalePrice), mIntDigit_Price)

                        ElseIf rUnitID = item.UnitID2 Then
                            current.Cells(colSalePrice.Name).Value = mFormatNumber(CDbl(item.SalePrice2), mIntDigit_Price)
                        End If

                        ' The secondary unit becomes whichever product unit was not chosen. With
                        ' UnitID "KG" and UnitID2 "BOX", choosing "BOX" puts "KG" here.
                        current.Cells(colUnit2.Name).Value = IIf(item.UnitID = rUnitID, item.UnitID2, item.UnitID)
                        '---
                        convertion = mGetConvertionQuantity(item.ID, (current.Cells(colLorCode.Name).Value) & String.Empty _
                            , mGetNumberDouble(current.Cells(colQuantity2.Name).Value), current.Cells(colUnit.Name).Value _
                            , current.Cells(colUnit2.Name).Value, ctlDate_od_Edit.Text)
                        current.Cells(colConvertion.Name).Value = mFormatNumber(convertion, mIntDigit_Quantity)

                    End If
                    UpdateDataGridSP(item.ID, current)

                    ' This check runs after UpdateDataGridSP. A row with a lot code and a zero
                    ' price takes its price from colSalePriceAdd.
                    If (current.Cells(colLorCode.Name).Value & String.Empty) <> String.Empty _
                        And mGetNumberDouble(current.Cells(colSalePrice.Name).Value) = 0 Then
                        current.Cells(colSalePrice.Name).Value = current.Cells(colSalePriceAdd.Name).Value
                    End If

                    ' Here intQuantity is read from colSalePrice and is the price factor of the
                    ' amount.
                    Dim intQuantity As Double = mGetNumberDouble(current.Cells(colSalePrice.Name).Value)

                    Dim Quantity As Double = mGetNumberDouble(current.Cells(colQuantity.Name).Value)
                    If current.Cells(colUnit2.Name).Value = "Thng" And chkConvertOption.Checked = True Then

                        Quantity = mGetNumberDouble(current.Cells(colConvertion.Name).Value)


                    End If

                    Dim intAmount As Double = Math.Round(intQuantity * Quantity, mIntDigit_Amount _
                                                        , MidpointRounding.AwayFromZero)

                    current.Cells(colAmount.Name).Value = mFormatNumber(intAmount, mIntDigit_Amount)

                    UpdateSalePriceforSale()
                ' A price edit only recomputes the amount and sale totals. It does no lookup,
                ' inventory update or UpdateDataGridSP call.
                Case colSalePrice.Name.ToLower
                    '----------------

                    Dim intQuantity As Double = mGetNumberDouble(current.Cells(e).Value)
                    Dim Quantity As Double = mGetNumberDouble(current.Cells(colQuantity.Name).Value)
                    ' The same "Thng" conversion rule applies as in the product branch.
                    If current.Cells(colUnit2.Name).Value = "Thng" And chkConvertOption.Checked = True Then

                        Quantity = mGetNumberDouble(current.Cells(colConvertion.Name).Value)

                    End If

                    Dim intAmount As Double = Math.Round(intQuantity * Quantity, mIntDigit_Amount _
                                         , MidpointRounding.AwayFromZero)

                    current.Cells(colAmount.Name).Value = mFormatNumber(intAmount, mIntDigit_Amount)

                    UpdateSalePriceforSale()
                    '-----------------------------------------
                Case colQuantity2.Name.ToLower
                    '------------------------------

                    Dim quantity2 As Double = mGetNumberDouble(current.Cells(e).Value)

                    Dim saleprice2 As Double = mGetNumberDouble(current.Cells(colSalePrice.Name).Value)
                    ' The product may be Nothing here when the ID cell is blank or unknown, and
                    ' the check below handles that case.
                    Dim obj As ProductEntity = ProductBus.GetItemByKey(current.Cells(colProductID.Name).Value & String.Empty)
                    Dim tmpRUnitID As String
                    tmpRUnitID = current.Cells(colUnit.Name).Value & String.Empty
                    tmpRUnitID = tmpRUnitID.ToString.ToUpper
                    ' This is read again after colUnit2 is rewritten below, so the conversion gets
                    ' the secondary unit just written.
                    Dim tmpRUnitID2 As String = current.Cells(colUnit2.Name).Value & String.Empty
                    ' With no product record or no unit, only the inventory is refreshed. It uses
                    ' the raw ID, the store, the lot code and the edit date as both dates, and
                    ' then the branch exits without touching the conversion.
                    If obj Is Nothing Or tmpRUnitID = String.Empty Then
                        UpdateInventoryProductBy(If(obj Is Nothing, current.Cells(colProductID.Name).Value & String.Empty, obj.ID), (current.Cells(colStoreID.Name).Value & String.Empty), (current.Cells(colLorCode.Name).Value & String.Empty), CDate(ctlDate_od_Edit.Text), CDate(ctlDate_od_Edit.Text))
                        Exit Sub

                    ElseIf obj.UnitID <> obj.UnitID2 Then
                        ' The conversion uses quantity2 as just typed, together with the unit pair
                        ' written here.
                        current.Cells(colUnit2.Name).Value = IIf(obj.UnitID = tmpRUnitID, obj.UnitID2, obj.UnitID)
                        tmpRUnitID2 = current.Cells(colUnit2.Name).Value & String.Empty
                        '---
                        convertion = mGetConvertionQuantity(obj.ID, (current.Cells(colLorCode.Name).Value) & String.Empty _
                            , quantity2, tmpRUnitID, tmpRUnitID2, ctlDate_od_Edit.Text)
                        current.Cells(colConvertion.Name).Value = mFormatNumber(convertion, mIntDigit_Quantity)
                        '---

                    End If
                    ' This branch refreshes the inventory and the grid but does not recompute the
                    ' amount, since Quantity2 is not a factor of it.
                    UpdateInventoryProductBy((obj.ID), (current.Cells(colStoreID.Name).Value), (current.Cells(colLorCode.Name).Value & String.Empty), CDate(ctlDate_od_Edit.Text), CDate(ctlDate_od_Edit.Text))
                    UpdateDataGridSP(obj.ID, current)

                ' A processing edit does nothing on its own. Its formula, rate and prices take
                ' effect when the quantity or unit cells are next edited.
                Case colProcessing.Name.ToLower
                    '-------------------------

                    '-----------------------
                Case colQuantity.Name.ToLower
                    '-----------------------

                    Dim quantity As Double = mGetNumberDouble(current.Cells(colQuantity.Name).Value)
                    Dim processing As Object = (current.Cells(colProcessing.Name).Value) & String.Empty
                    Dim lorCode2 As String = String.Empty
                    Dim tmp As Double = 0
                    Dim convertionrate As Double = 0
                    ' A processing type that is missing or has no formula leaves lorCode2 empty,
                    ' so the rate cell is used instead.
                    Dim objProcessing As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(processing)
                    If Not objProcessing Is Nothing Then
                        lorCode2 = objProcessing.Formula & String.Empty
                    Else
                        lorCode2 = String.Empty
                    End If

                    ' A processing formula "n/d" sets the conversion rate to n/d (4 decimals) and
                    ' Quantity2 to n × quantity / d. For example, "3/2" with quantity 10 gives
                    ' rate 1.5000 and Quantity2 15. The part before the last slash must convert
                    ' with CDbl. A denominator of zero or less leaves both cells unchanged.
                    If lorCode2.Contains("/") Then
                        Dim nume As Double = CDbl(lorCode2.Substring(0, lorCode2.LastIndexOf("/")))
                        Dim deno As Double = CDbl(lorCode2.Substring(lorCode2.LastIndexOf("/") + 1, lorCode2.Length - (lorCode2.LastIndexOf("/") + 1)))
                        If deno > 0 Then
                            current.Cells(colConvertionRate.Name).Value = mFormatNumber(nume / deno, 4)
                            tmp = nume * quantity / deno
                            current.Cells(colQuantity2.Name).Value = mFormatNumber(tmp, mIntDigit_Quantity)
                        End If
                    Else
                        ' Without a formula, colConvertionRate is used, and a blank or zero rate
                        ' counts as 1, making Quantity2 equal to the rounded quantity. For
                        ' example, rate 0.5 with quantity 7 and 0 quantity digits gives 3.5, which
                        ' rounds to 4.
                        convertionrate = mGetNumberDouble(current.Cells(colConvertionRate.Name).Value)
                        If convertionrate = 0 Then
                            convertionrate = 1
                        End If
                        tmp = Math.Round(convertionrate * quantity, mIntDigit_Quantity _
                                                        , MidpointRounding.AwayFromZero)
                        current.Cells(colQuantity2.Name).Value = mFormatNumber(tmp, mIntDigit_Quantity)
                    End If

                    Dim obj As ProductEntity = ProductBus.GetItemByKey(current.Cells(colProductID.Name).Value & String.Empty)
                    Dim rUnitID As String = current.Cells(colUnit.Name).Value & String.Empty
                    rUnitID = rUnitID.ToString.ToUpper


                    Dim tmpRUnitID2 As String = current.Cells(colUnit2.Name).Value & String.Empty
                    ' The fallback matches the Quantity2 branch: the inventory is refreshed from
                    ' raw cell values, and the branch exits before any amount is computed.
                    If obj Is Nothing Or rUnitID = String.Empty Then
                        UpdateInventoryProductBy(If(obj Is Nothing, current.Cells(colProductID.Name).Value & String.Empty, obj.ID), (current.Cells(colStoreID.Name).Value & String.Empty), (current.Cells(colLorCode.Name).Value & String.Empty), CDate(ctlDate_od_Edit.Text), CDate(ctlDate_od_Edit.Text))
                        Exit Sub

                    ElseIf obj.UnitID <> obj.UnitID2 And tmpRUnitID2 <> String.Empty Then
                        ' Unlike the Quantity2 branch, the unit pair and conversion are recomputed
                        ' only when colUnit2 already held a value. The conversion uses tmp, the
                        ' Quantity2 value worked out above, which stays 0 when a formula's
                        ' denominator is zero or less.
                        current.Cells(colUnit2.Name).Value = IIf(obj.UnitID = rUnitID, obj.UnitID2, obj.UnitID)
                        tmpRUnitID2 = current.Cells(colUnit2.Name).Value & String.Empty
                        '---
                        convertion = mGetConvertionQuantity(obj.ID, (current.Cells(colLorCode.Name).Value) & String.Empty _
                            , tmp, rUnitID, tmpRUnitID2, ctlDate_od_Edit.Text)
                        current.Cells(colConvertion.Name).Value = mFormatNumber(convertion, mIntDigit_Quantity)
                    End If

                    ' The inventory refresh follows the conversion update, and the amount is
                    ' computed after both.
                    UpdateInventoryProductBy((obj.ID), (current.Cells(colStoreID.Name).Value & String.Empty), (current.Cells(colLorCode.Name).Value & String.Empty), CDate(ctlDate_od_Edit.Text), CDate(ctlDate_od_Edit.Text))

                    ' The amount multiplies by colQuantity, not by Quantity2, unless the "Thng"
                    ' rule switches it to colConvertion.
                    Dim salePrice As Double = mGetNumberDouble(current.Cells(colSalePrice.Name).Value)
                    If (current.Cells(colUnit2.Name).Value = "Thng") And chkConvertOption.Checked = True Then
                        quantity = mGetNumberDouble(current.Cells(colConvertion.Name).Value)

                    End If

                    Dim intAmount As Double = Math.Round(salePrice * quantity, mIntDigit_Amount _
                                             , MidpointRounding.AwayFromZero)

                    current.Cells(colAmount.Name).Value = mFormatNumber(intAmount, mIntDigit_Amount)

                    UpdateSalePriceforSale()

                    UpdateDataGridSP(obj.ID, current)

                Case colConvertion.Name.ToLower
                    ' A conversion edit reprices the row only under the "Thng" rule.
                    ' UpdateDataGridSP runs in either case.
                    If (current.Cells(colUnit2.Name).Value = "Thng") And chkConvertOption.Checked = True Then

                        Dim conversion As Object = mGetNumberDouble(current.Cells(colConvertion.Name).Value)
                        Dim salePrice As Double = mGetNumberDouble(current.Cells(colSalePrice.Name).Value)

                        Dim Amount As Double = System.Math.Round(salePrice * conversion, mIntDigit_Amount, MidpointRounding.AwayFromZero)

                        current.Cells(colAmount.Name).Value = mFormatNumber(Amount, mIntDigit_Amount)

                        UpdateSalePriceforSale()

                    End If
                    ' The product ID is passed straight from the cell, without checking that it
                    ' exists.
                    UpdateDataGridSP(current.Cells(colProductID.Name).Value & String.Empty, current)

                ' A lot-code edit normalizes and validates the code for the row's product and then
                ' refreshes the conversion and price.
                Case colLorCode.Name.ToLower
                    productid = current.Cells(colProductID.Name).Value & String.Empty
                    ' The code is upper-cased in the cell before the existence check, so the check
                    ' always sees upper case.
                    current.Cells(colLorCode.Name).Value = (current.Cells(colLorCode.Name).Value & String.Empty).ToString.ToUpper
                    lorcode = current.Cells(colLorCode.Name).Value & String.Empty
                    ' A nonblank code unknown for this product opens frmCodeChoice, seeded with
                    ' the product, the code and the edit date, and its result replaces the cell.
                    If lorcode.Trim <> String.Empty AndAlso Not GlobalBus.IsExistCode(productid, lorcode) Then
                        Dim r As New frmCodeChoice(formname, productid, lorcode, CDate(ctlDate_od_Edit.Text))

                        SMmodule.mShowFromDialog(r)
                        lorcode = r.retCode
                        current.Cells(colLorCode.Name).Value = lorcode
                    End If
                    ' A blank code, whether typed or returned by the dialog, ends the branch after
                    ' normalizing.
                    If lorcode.Trim <> String.Empty Then
                        Dim obj As ProductEntity = ProductBus.GetItemByKey(current.Cells(colProductID.Name).Value & String.Empty)
                        Dim rUnitID As String = current.Cells(colUnit.Name).Value & String.Empty
                        rUnitID = rUnitID.ToString.ToUpper
                        Dim rUnitID2 As String = current.Cells(colUnit2.Name).Value & String.Empty

                        Dim intQuantity2 As Double = mGetNumberDouble(current.Cells(colQuantity2.Name).Value)
                        ' The conversion is recomputed so that it reflects the new lot code, using
                        ' the current Quantity2 and the unit pair.
                        If obj.UnitID <> obj.UnitID2 Then
                            current.Cells(colUnit2.Name).Value = IIf(obj.UnitID = rUnitID, obj.UnitID2, obj.UnitID)
                            rUnitID2 = current.Cells(colUnit2.Name).Value & String.Empty
                            '---
                            convertion = mGetConvertionQuantity(obj.ID, (current.Cells(colLorCode.Name).Value) & String.Empty _
                                , intQuantity2, rUnitID, rUnitID2, ctlDate_od_Edit.Text)
                            current.Cells(colConvertion.Name).Value = mFormatNumber(convertion, mIntDigit_Quantity)
                            '---
                        End If

                        UpdateDataGridSP(obj.ID, current)

                        ' A zero price takes its value from colSalePriceAdd after UpdateDataGridSP
                        ' runs. The amount is then price times colQuantity, with no "Thng"
                        ' conversion rule here.
                        If mGetNumberDouble(current.Cells(colSalePrice.Name).Value) = 0 Then
                            current.Cells(colSalePrice.Name).Value = current.Cells(colSalePriceAdd.Name).Value

                            Dim Quantity As Double = mGetNumberDouble(current.Cells(colQuantity.Name).Value)
                            Dim intQuantity As Double = mGetNumberDouble(current.Cells(colSalePrice.Name).Value)

                            Dim intAmount As Double = Math.Round(intQuantity * Quantity, mIntDigit_Amount _
                                                        , MidpointRounding.AwayFromZero)

                            current.Cells(colAmount.Name).Value = mFormatNumber(intAmount, mIntDigit_Amount)

                            UpdateSalePriceforSale()
                        End If

                    End If

            End Select
        Catch ex As Exception
            ' Any exception is shown to the user instead of being passed on, including a CDate
            ' failure on the edit date text. Cells written before the failure keep their new
            ' values.
            mShowException(ex)
        End Try
    End Sub

#End Region
End Class
