' Recomputes one line of the export grid after the user edits a cell: UpdateRowValue receives the
' edited column's name and branches on it. Product, store, unit, process-type and code entries are
' checked against business-tier lookups, and an unknown entry opens a choice dialog whose returned
' value is written back into the row. Each branch then derives dependent cells of the same row,
' such as product name, units, sale price, the converted second-unit quantity, the process
' multiplier and the line total. Several branches finish by calling UpdateCodeBatchCode for the
' row, UpdateSum, or UpdatePriceFromProduct, which takes the parsed from-date for both of its date
' arguments.
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports VELRIVIATools
Imports BussinessTier
Imports EntityTier
Imports DataAccessTier
Imports SMmodule.SMmodule
Imports VELRIVIA.Protect.Markup
Imports System.Security.Cryptography
Imports SMcommon.Cryptographic
Imports SMcommon

Partial Public Class frmExport2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on grdExport.CurrentRow, so it must be called while the edited row is still current; e
    ''' is the edited column's name, compared case-insensitively against each column's Name, and a
    ''' name matching no branch does nothing.
    ''' </summary>
    Private Sub UpdateRowValue(ByVal e As String)
        Try
            Dim newValue As Double = 0
            Dim newPercentValue As Double = 0
            Dim row As DataGridViewRow = grdExport.CurrentRow
            ' Fixed literal passed as the first argument to every choice dialog opened below,
            ' whatever is in txtCustomerID.
            Dim customerID As String = "E"
            Select Case e.ToLower()
                Case colProductID.Name.ToLower
                    ' Appending String.Empty turns a Nothing cell value into an empty string, so
                    ' the Trim test below cannot fail on an empty cell; the same idiom is used
                    ' throughout.
                    Dim productID As String = row.Cells(e).Value & String.Empty
                    If productID.Trim = String.Empty Then
                        Exit Sub
                    End If

                    'kiem tra ma co hay khong
                    If Not ProductBus.isExist(productID.ToUpper) Then

                        'thong bao danh sach 
                        Dim frm As New frmProductChoice(customerID, productID)
                        ' The dialog is modal, so retProductID is read only after the user has
                        ' closed it.
                        mShowFromDialog(frm)

                        productID = frm.retProductID
                        'thong bao danh sach
                        If productID = String.Empty Then

                            ' An empty choice blanks the product cell and its dependent cells and
                            ' stops, leaving price, quantities and total as they were.
                            row.Cells(e).Value = productID
                            row.Cells(colProductName.Name).Value = String.Empty
                            row.Cells(colUnit.Name).Value = String.Empty
                            row.Cells(colUnit2.Name).Value = String.Empty
                            row.Cells(colSpec.Name).Value = String.Empty
                            row.Cells(colStoreID.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If

                    ' From here on productID is either the typed value that passed isExist or the
                    ' dialog's choice; the cell is overwritten with the entity's own ID.
                    Dim product As ProductEntity = ProductBus.GetItemByKey(productID)
                    row.Cells(e).Value = product.ID
                    ' The spec is appended in parentheses only when it is not empty, e.g. name
                    ' "Bolt" with spec "M8" gives "Bolt (M8)".
                    row.Cells(colProductName.Name).Value = product.Name & _
                        IIf(product.Spec <> String.Empty, " (" & product.Spec & ")", String.Empty)
                    row.Cells(colUnit.Name).Value = product.UnitOut
                    row.Cells(colSpec.Name).Value = product.Spec
                    ' Every product change resets the store to the form-level mStoreID.
                    row.Cells(colStoreID.Name).Value = mStoreID & String.Empty

                    Dim cate As CategoriesEntity = CategoriesBus.GetItemByKey(product.CategoryID)
                    ' Categories flagged IsExportBySpec get the literal "Auto" as batch code; all
                    ' others get a blank one.
                    If cate.IsExportBySpec Then
                        row.Cells(colBatchCode.Name).Value = "Auto"
                    Else
                        row.Cells(colBatchCode.Name).Value = String.Empty
                    End If
                    'SalePrice;Unit
                    Dim productSalePrice As ProductSalePriceEntity = _
                    ProductSalePriceBus.GetLastItemByDate_ProductID_CustomerID(CDate(txtFromDate.Text), productID, txtCustomerID.Text)

                    ' A customer price valid on the from-date, looked up with the customer in
                    ' txtCustomerID, wins; with none, the product's own SalePrice is used.
                    If Not productSalePrice Is Nothing Then
                        row.Cells(colSalePrice.Name).Value = mFormatNumber(productSalePrice.SalePrice, mIntDigit_Price)
                    Else
                        row.Cells(colSalePrice.Name).Value = mFormatNumber(product.SalePrice, mIntDigit_Price)
                    End If
                    ' A product whose two units are equal has no second unit, so colUnit2 is
                    ' blanked and no conversion is made.
                    If product.UnitID = product.UnitID2 Then
                        row.Cells(colUnit2.Name).Value = String.Empty
                    ElseIf product.UnitID <> product.UnitID2 Then
                        ' colUnit was just set to UnitOut, so the second unit is whichever of
                        ' UnitID and UnitID2 is not UnitOut: UnitID2 when UnitOut equals UnitID,
                        ' otherwise UnitID.
                        row.Cells(colUnit2.Name).Value = IIf(product.UnitID = product.UnitOut, product.UnitID2, product.UnitID)
                        'truong hop quy doi so luong

                        Dim quantity As Double = mGetConvertionQuantity(product.ID, row.Cells(colCode.Name).Value & String.Empty, _
                       mGetNumberDouble(row.Cells(colQuantityOut.Name).Value), _
                       row.Cells(colUnit.Name).Value, row.Cells(colUnit2.Name).Value, _
                       CDate(txtFromDate.Text))
                        row.Cells(colQuantityOut2.Name).Value = mFormatNumber(quantity, mIntDigit_Quantity)
                    End If
                    'Total Quantity
                    Dim quantityOut As Double = mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                    ' The total multiplies the price by colQuantity, not colQuantityOut; e.g. a
                    ' price of 12.5 and a quantity of 4 give 50, which is then formatned to
                    ' mIntDigit_Amount digits.
                    Dim salePrice As Double = mGetNumberDouble(row.Cells(colSalePrice.Name).Value)
                    Dim total As Double = salePrice * quantityOut
                    row.Cells(colTotalSale.Name).Value = mFormatNumber(total, mIntDigit_Amount)

                    ' Batch codes are refreshed before UpdateSum, so the sum is taken after all of
                    ' this row's cells have been written.
                    UpdateCodeBatchCode(product.ID, row)
                    UpdateSum()
                ' A known store is stored in upper case; an unknown one opens the store dialog.
                Case colStoreID.Name.ToLower
                    Dim storeID As String = row.Cells(e).Value & String.Empty
                    If storeID.Trim = String.Empty Then
                        Exit Sub
                    End If

                    'kiem tra ma co hay khong
                    If Not StoreBus.isExist(storeID.ToUpper) Then

                        'thong bao danh sach 
                        Dim frm As New frmStoreChoice(customerID)
                        mShowFromDialog(frm)

                        ' The dialog's value is written back as returned, even when empty, and the
                        ' branch ends there.
                        storeID = frm.retStoreID
                        row.Cells(e).Value = storeID
                        'thong bao danh sach
                        Exit Sub
                    End If
                    row.Cells(e).Value = storeID.ToUpper
                Case colProductName.Name.ToLower
                    If row.Cells(e).Value & String.Empty = String.Empty Then
                        Exit Sub
                    End If
                    Dim list As New ArrayList
                    ' The result replaces the empty list created on the line above.
                    list = ProductBus.SearchByName(row.Cells(e).Value)

                    ' The name matches by part, so the product ID taken is the only result's or
                    ' that of the first product named exactly as typed (in any case). No match, or
                    ' several none named so, leaves it unchanged.
                    For Each item As ProductEntity In list
                        If mIsProductNamed(list, item, row.Cells(e).Value) Then
                            row.Cells(colProductID.Name).Value = item.ID
                            Exit For
                        End If
                    Next

                ' A unit is meaningful only with a product, so an empty product cell clears both
                ' unit cells and stops.
                Case colUnit.Name.ToLower
                    If (row.Cells(colProductID.Name).Value & String.Empty = String.Empty) Then
                        row.Cells(colUnit.Name).Value = String.Empty
                        row.Cells(colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If

                    'Cap nhat ma san pham
                    Dim prod As ProductEntity = ProductBus.GetItemByKey(row.Cells(colProductID.Name).Value & String.Empty)
                    'Cap nhat don vi tinh
                    Dim unitID As String = (row.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                    ' A unit that is neither of the product's two units opens the unit dialog; a
                    ' valid one is written back upper-cased.
                    If (prod.UnitID <> unitID And prod.UnitID2 <> unitID) Then
                        Dim frm As New frmUnitChoice(customerID, prod.ID)
                        mShowFromDialog(frm)
                        unitID = frm.retUnitID
                        row.Cells(colUnit.Name).Value = unitID
                    Else
                        row.Cells(colUnit.Name).Value = unitID
                    End If

                    ' An empty unit, typed or returned by the dialog, clears both unit cells and
                    ' stops before any price or quantity is changed.
                    If unitID = String.Empty Then
                        row.Cells(colUnit.Name).Value = String.Empty
                        row.Cells(colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If

                    'Cap nhat gia ban
                    'Kiem tra cong doan 
                    If (row.Cells(colProcessTypeID.Name).Value & String.Empty) <> String.Empty Then
                        ' Only a process type that already exists is applied here; an unknown one
                        ' leaves the price untouched and is not replaced through a dialog.
                        Dim newProcessTypeID As Object = row.Cells(colProcessTypeID.Name).Value & String.Empty

                        Dim myRate As Double = 0
                        Dim process As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(newProcessTypeID)

                        'Kiem tra ma nay co hay khong
                        If Not process Is Nothing Then
                            row.Cells(colProcessTypeID.Name).Value = newProcessTypeID.ToString.ToUpper

                            myRate = process.Rate

                            ' The processing type keeps a price per unit: SalePrice for the
                            ' product's UnitID and SalePrice2 for its UnitID2.
                            If prod.UnitID = row.Cells(colUnit.Name).Value & String.Empty Then
                                'don vi xuat
                                row.Cells(colSalePrice.Name).Value = mFormatNumber(process.SalePrice, mIntDigit_Price)
                            ElseIf prod.UnitID2 = row.Cells(colUnit.Name).Value & String.Empty Then
                                'don vi nhap
                                row.Cells(colSalePrice.Name).Value = mFormatNumber(process.SalePrice2, mIntDigit_Price)
                            End If

                        End If

                    End If

                    ' For a product with two distinct units this block runs after the
                    ' processing-type block, so its product price replaces any processing price
                    ' set above for the same unit.
                    If prod.UnitID <> prod.UnitID2 Then
                        'Cap nhat gia ban theo don vi
                        If unitID = prod.UnitID Then
                            'don vi xuat
                            row.Cells(colSalePrice.Name).Value = mFormatNumber(prod.SalePrice, mIntDigit_Price)
                        ElseIf unitID = prod.UnitID2 Then
                            'don vi nhap
                            row.Cells(colSalePrice.Name).Value = mFormatNumber(prod.SalePrice2, mIntDigit_Price)
                        End If

                        'Cap nhat don vi 2
                        row.Cells(colUnit2.Name).Value = IIf(prod.UnitID = unitID, prod.UnitID2, prod.UnitID)
                        'cap nhat lai so luong xuat theo don vi tinh khac
                        Dim quantity As Double = mGetConvertionQuantity(prod.ID, row.Cells(colCode.Name).Value & String.Empty, _
                         mGetNumberDouble(row.Cells(colQuantityOut.Name).Value), _
                         row.Cells(colUnit.Name).Value, row.Cells(colUnit2.Name).Value, _
                         CDate(txtFromDate.Text))
                        ' The converted quantity uses the new unit pair written just above
                        ' together with the current colQuantityOut.
                        row.Cells(colQuantityOut2.Name).Value = mFormatNumber(quantity, mIntDigit_Quantity)
                    End If

                    ' The total again multiplies the price now in the cell by colQuantity,
                    ' whichever source the price came from.
                    Dim AmountOut As Double = _
                    mGetNumberDouble(row.Cells(colSalePrice.Name).Value)
                    Dim quantityOut As Double = _
                    mGetNumberDouble(row.Cells(colQuantity.Name).Value)

                    Dim total As Double = AmountOut * quantityOut
                    'cap nhat 
                    row.Cells(colTotalSale.Name).Value = mFormatNumber(total, mIntDigit_Amount)
                    UpdateCodeBatchCode(prod.ID, row)
                    UpdateSum()

                ' A price edit only recomputes this row's total and the sum, with no rounding
                ' before formatting; e.g. 3.2 times 5 gives 16.
                Case colSalePrice.Name.ToLower
                    Dim salePrice As Double = mGetNumberDouble(row.Cells(e).Value)
                    Dim quantityOut As Double = mGetNumberDouble(row.Cells(colQuantity.Name).Value)

                    Dim total As Double = salePrice * quantityOut
                    'cap nhat 
                    row.Cells(colTotalSale.Name).Value = mFormatNumber(total, mIntDigit_Amount)
                    UpdateSum()

                Case colQuantityOut.Name.ToLower
                    ' The price read here is not used by the rest of this branch.
                    Dim quantityOut As Double = mGetNumberDouble(row.Cells(e).Value)
                    Dim salePrice As Double = mGetNumberDouble(row.Cells(colSalePrice.Name).Value)
                    Dim prodID As String = row.Cells(colProductID.Name).Value & String.Empty
                    Dim prod As ProductEntity = ProductBus.GetItemByKey(prodID)
                    Dim unitID As String = (row.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                    ' colUnit2 is read before it is rewritten below, so the conversion receives
                    ' the value the cell held before this edit.
                    Dim unitID2 As String = row.Cells(colUnit2.Name).Value & String.Empty

                    ' Without a product or a unit no conversion is possible, so only the price is
                    ' refreshed, with the from-date passed as both dates.
                    If prod Is Nothing Or unitID = String.Empty Then
                        'update gia
                        'cap nhat gia ban
                        UpdatePriceFromProduct(prodID, row.Cells(colStoreID.Name).Value & String.Empty, _
                                               row.Cells(colCode.Name).Value & String.Empty, _
                                               CDate(txtFromDate.Text), CDate(txtFromDate.Text))
                        Exit Sub
                    End If

                    ' Only products with two distinct units get a second-unit quantity; for others
                    ' colQuantityOut2 is left unchanged.
                    If prod.UnitID <> prod.UnitID2 Then
                        'cap nhat lai so luong xuat theo don vi tinh khac
                        row.Cells(colUnit2.Name).Value = IIf(prod.UnitID = unitID, prod.UnitID2, prod.UnitID)
                        Dim quantity As Double = mGetConvertionQuantity(prod.ID, row.Cells(colCode.Name).Value & String.Empty, _
                        quantityOut, unitID, unitID2, _
                        CDate(txtFromDate.Text))
                        'cap nhat 
                        row.Cells(colQuantityOut2.Name).Value = mFormatNumber(quantity, mIntDigit_Quantity)
                    End If

                    'cap nhat gia ban
                    UpdatePriceFromProduct(prod.ID, row.Cells(colStoreID.Name).Value, _
                    row.Cells(colCode.Name).Value, _
                    CDate(txtFromDate.Text), CDate(txtFromDate.Text))

                    ' UpdateSum is not called in this branch.
                    UpdateCodeBatchCode(prod.ID, row)
                Case colProcessTypeID.Name.ToLower
                    ' The value is kept as Object, so Trim, ToUpper and the lookup calls on it are
                    ' resolved late at run time.
                    Dim newProcessID As Object = row.Cells(colProcessTypeID.Name).Value & String.Empty
                    Dim newRate As Double = 0
                    Dim newQuantityOut As Double
                    Dim prodID As String = row.Cells(colProductID.Name).Value & String.Empty
                    Dim prod As ProductEntity = ProductBus.GetItemByKey(prodID)
                    Dim unitID As String = String.Empty

                    ' With no product in the row nothing is changed, not even the process-type
                    ' cell.
                    If prod Is Nothing Then
                        Exit Sub
                    End If

                    'CongDoan        
                    If newProcessID.Trim = String.Empty Then
                        ' A blank process type means no multiplier; the rate of 0 is treated as 1
                        ' further down.
                        newRate = 0
                    Else
                        If ProcessingTypeBus.isExist(newProcessID.ToUpper) = False Then

                            'thong bao danh sach 
                            Dim frm As New frmProcessingTypeChoice(customerID)
                            mShowFromDialog(frm)
                            ' The dialog's choice is looked up again; if it is empty or unknown,
                            ' the rate stays 0 and unitID stays empty, so the quantity is computed
                            ' with a multiplier of 1.
                            newProcessID = frm.retProcessingTypeID

                            Dim processing As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(newProcessID)
                            If Not processing Is Nothing Then
                                row.Cells(colProcessTypeID.Name).Value = newProcessID.ToString.ToUpper
                                newRate = processing.Rate
                                ' The product name is rebuilt from the product's base name plus
                                ' the process name, e.g. "Bolt" and "Cut" give "Bolt (Cut)", which
                                ' drops any spec suffix added when the product was chosen.
                                row.Cells(colProductName.Name).Value = ProductBus.GetItemByKey(prodID).Name & _
                                " (" & processing.Name & ")"

                                If prod.UnitID = row.Cells(colUnit.Name).Value & String.Empty Then
                                    row.Cells(colSalePrice.Name).Value = mFormatNumber(processing.SalePrice, mIntDigit_Price)
                                ElseIf prod.UnitID2 = row.Cells(colUnit.Name).Value & String.Empty Then
                                    row.Cells(colSalePrice.Name).Value = mFormatNumber(processing.SalePrice2, mIntDigit_Price)
                                End If

                                ' Despite its name, unitID holds the processing type's Formula; a
                                ' formula with a slash takes precedence over Rate below.
                                unitID = processing.Formula & String.Empty
                            End If
                        Else
                            ' Same steps as the dialog branch, for a process type that already
                            ' exists.
                            Dim processing As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(newProcessID)
                            If Not processing Is Nothing Then

                                row.Cells(colProcessTypeID.Name).Value = newProcessID.ToString.ToUpper
                                newRate = processing.Rate
                                row.Cells(colProductName.Name).Value = ProductBus.GetItemByKey(prodID).Name & _
                                " (" & processing.Name & ")"

                                If prod.UnitID = row.Cells(colUnit.Name).Value & String.Empty Then
                                    row.Cells(colSalePrice.Name).Value = mFormatNumber(processing.SalePrice, mIntDigit_Price)
                                ElseIf prod.UnitID2 = row.Cells(colUnit.Name).Value & String.Empty Then
                                    row.Cells(colSalePrice.Name).Value = mFormatNumber(processing.SalePrice2, mIntDigit_Price)
                                End If

                                unitID = processing.Formula & String.Empty
                            End If
                        End If
                    End If

                    ' colQuantity is the base quantity; colQuantityOut is derived from it by the
                    ' formula or the rate.
                    newQuantityOut = mGetNumberDouble(row.Cells(colQuantity.Name).Value)

                    Dim quantityOutTotal As Double = 0
                    ' Everything before the last slash is the numerator and everything after it
                    ' the denominator; e.g. formula "3/2" with quantity 4 gives a multiplier of
                    ' 1.5 and a quantity out of 3*4/2 = 6.
                    If unitID.Contains("/") Then
                        ' CDbl throws on a non-numeric numerator. The exception is shown by the
                        ' catch below and the rest of the row is not updated.
                        Dim numerator As Double = CDbl(unitID.Substring(0, unitID.LastIndexOf("/")))
                        Dim denominator As Double = CDbl(unitID.Substring(unitID.LastIndexOf("/") + 1, unitID.Length - (unitID.LastIndexOf("/") + 1)))

                        ' A zero or negative denominator updates neither cell and leaves
                        ' quantityOutTotal at 0, and that 0 is then passed to the conversion
                        ' below.
                        If denominator > 0 Then
                            row.Cells(colQuantityX.Name).Value = mFormatNumber(numerator / denominator, 4)
                            quantityOutTotal = (numerator * newQuantityOut) / denominator

                            row.Cells(colQuantityOut.Name).Value = mFormatNumber(quantityOutTotal, mIntDigit_Quantity)
                        End If
                    Else
                        ' A rate of 0 shows as a blank multiplier cell but is used as 1, so the
                        ' quantity out then equals the base quantity.
                        If newRate = 0 Then
                            row.Cells(colQuantityX.Name).Value = String.Empty
                        Else
                            row.Cells(colQuantityX.Name).Value = mFormatNumber(newRate, 4)
                        End If

                        If newRate = 0 Then
                            newRate = 1
                        End If

                        ' Rounding is half away from zero to mIntDigit_Quantity digits; e.g. a
                        ' rate of 2.5 and a quantity of 3 give 7.5, and with 2 digits 0.125 would
                        ' become 0.13.
                        quantityOutTotal = Math.Round(newRate * newQuantityOut, _
                                                                   mIntDigit_Quantity, _
                                                              MidpointRounding.AwayFromZero)

                        row.Cells(colQuantityOut.Name).Value = mFormatNumber(quantityOutTotal, mIntDigit_Quantity)
                    End If

                    ' The row's real units are read again here, because unitID above was reused
                    ' for the formula.
                    Dim unitPrimaryID As String = (row.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                    Dim unitPrimaryID2 As String = row.Cells(colUnit2.Name).Value & String.Empty

                    If (prod Is Nothing Or unitPrimaryID = String.Empty) Then Exit Sub
                    If prod.UnitID <> prod.UnitID2 Then
                        'truong hop quy doi so luong
                        row.Cells(colUnit2.Name).Value = IIf(prod.UnitID = unitPrimaryID, prod.UnitID2, prod.UnitID)
                        ' The second-unit quantity is converted from the newly computed
                        ' quantityOutTotal, not from the cell's earlier value.
                        Dim quantity As Double = mGetConvertionQuantity(prod.ID, row.Cells(colCode.Name).Value & String.Empty, _
                        quantityOutTotal, unitPrimaryID, unitPrimaryID2, _
                        CDate(txtFromDate.Text))

                        row.Cells(colQuantityOut2.Name).Value = mFormatNumber(quantity, mIntDigit_Quantity)
                    End If

                    ' This branch neither refreshes the price nor calls UpdateSum directly.
                    UpdateCodeBatchCode(prod.ID, row)

                Case colQuantity.Name.ToLower
                    ' Despite its name, newRate is the base quantity; the total is price times
                    ' quantity and is summed before the quantity out is recomputed.
                    Dim newRate As Double = mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                    Dim newPrice As Double = mGetNumberDouble(row.Cells(colSalePrice.Name).Value)
                    Dim newAmountOut As Double = newPrice * newRate

                    row.Cells(colTotalSale.Name).Value = mFormatNumber(newAmountOut, mIntDigit_Amount)
                    UpdateSum()

                    ' unitID holds the process-type ID from the row, used only to fetch the
                    ' formula.
                    Dim unitID As Object = row.Cells(colProcessTypeID.Name).Value & String.Empty
                    Dim formula As String = String.Empty
                    Dim quantityOutTotal As Double = 0
                    Dim newRateX As Double = 0

                    Dim process As ProcessingTypeEntity = ProcessingTypeBus.GetItemByKey(unitID)
                    If Not process Is Nothing Then
                        formula = process.Formula & String.Empty
                    Else
                        formula = String.Empty
                    End If

                    ' Same fraction rule as in the process-type branch, applied to the new base
                    ' quantity; e.g. "1/4" with quantity 8 gives 2.
                    If formula.Contains("/") Then
                        Dim numerator As Double = CDbl(formula.Substring(0, formula.LastIndexOf("/")))
                        Dim denominator As Double = CDbl(formula.Substring(formula.LastIndexOf("/") + 1, formula.Length - (formula.LastIndexOf("/") + 1)))

                        If denominator > 0 Then
                            row.Cells(colQuantityX.Name).Value = mFormatNumber(numerator / denominator, 4)
                            quantityOutTotal = (numerator * newRate) / denominator
                            row.Cells(colQuantityOut.Name).Value = mFormatNumber(quantityOutTotal, mIntDigit_Quantity)
                        End If
                    Else
                        ' Without a fraction formula, the multiplier already shown in colQuantityX
                        ' is reused, with blank or 0 counting as 1, so it depends on an earlier
                        ' process-type edit having filled that cell.
                        newRateX = mGetNumberDouble(row.Cells(colQuantityX.Name).Value)
                        If newRateX = 0 Then
                            newRateX = 1
                        End If

                        quantityOutTotal = Math.Round(newRateX * newRate, _
                                                       mIntDigit_Quantity, _
                                                       MidpointRounding.AwayFromZero)

                        row.Cells(colQuantityOut.Name).Value = mFormatNumber(quantityOutTotal, mIntDigit_Quantity)
                    End If

                    Dim newID As String = row.Cells(colProductID.Name).Value & String.Empty
                    Dim newProduct As ProductEntity = ProductBus.GetItemByKey(newID)
                    Dim newUnitID As String = (row.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                    Dim newUnitID2 As String = row.Cells(colUnit2.Name).Value & String.Empty

                    ' Without a product or a unit only the price is refreshed, so colQuantityOut2
                    ' keeps its old value.
                    If (newProduct Is Nothing Or newUnitID = String.Empty) Then
                        UpdatePriceFromProduct(newID, row.Cells(colStoreID.Name).Value & String.Empty, _
                                               row.Cells(colCode.Name).Value & String.Empty, _
                                               CDate(txtFromDate.Text), CDate(txtFromDate.Text))
                        Exit Sub
                    End If
                    If newProduct.UnitID <> newProduct.UnitID2 Then
                        'truong hop quy doi so luong
                        row.Cells(colUnit2.Name).Value = _
                                           IIf(newProduct.UnitID = newUnitID, newProduct.UnitID2, newProduct.UnitID)
                        ' newUnitID2 was read before colUnit2 was rewritten just above, so the
                        ' conversion gets the cell's earlier value.
                        Dim quantity As Double = mGetConvertionQuantity(newProduct.ID, row.Cells(colCode.Name).Value & String.Empty, _
                        quantityOutTotal, newUnitID, newUnitID2, _
                        CDate(txtFromDate.Text))

                        row.Cells(colQuantityOut2.Name).Value = mFormatNumber(quantity, mIntDigit_Quantity)
                    End If

                    'cap nhat gia ban
                    UpdatePriceFromProduct(newProduct.ID, row.Cells(colStoreID.Name).Value & String.Empty, _
                                           row.Cells(colCode.Name).Value & String.Empty, _
                                           CDate(txtFromDate.Text), CDate(txtFromDate.Text))

                    ' UpdateSum was already called at the start of this branch, before the price
                    ' refresh and batch-code update.
                    UpdateCodeBatchCode(newProduct.ID, row)

                ' Editing the second-unit quantity only refreshes the batch codes for the row's
                ' product.
                Case colQuantityOut2.Name.ToLower
                    UpdateCodeBatchCode(row.Cells(colProductID.Name).Value & String.Empty, row)

                Case colCode.Name.ToLower

                    Dim productID As String = row.Cells(colProductID.Name).Value & String.Empty
                    ' The code is upper-cased in the cell before the existence check, so the
                    ' lookup and the dialog both see the upper-case value.
                    row.Cells(colCode.Name).Value = _
                    (row.Cells(colCode.Name).Value & String.Empty).ToString.ToUpper
                    Dim code As String = row.Cells(colCode.Name).Value & String.Empty

                    'kiem tra ma co ton tai hay chua
                    If code.Trim <> String.Empty AndAlso Not GlobalBus.IsExistCode(productID, code) Then
                        'thong bao danh sach 
                        Dim frm As New frmCodeChoice(customerID, productID, _
                                                               code, CDate(txtFromDate.Text))
                        ' The dialog receives the product, the typed code and the from-date; its
                        ' returned code replaces the cell even when empty, and an empty code skips
                        ' the rest.
                        mShowFromDialog(frm)

                        code = frm.retCode
                        row.Cells(colCode.Name).Value = code
                        'thong bao danh sach

                    End If

                    'cap nhat ma
                    If code.Trim <> String.Empty Then

                        Dim prod As ProductEntity = ProductBus.GetItemByKey(row.Cells(colProductID.Name).Value & String.Empty)
                        Dim unitID As String = (row.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                        Dim unitID2 As String = row.Cells(colUnit2.Name).Value & String.Empty
                        Dim quantityOut As Double = mGetNumberDouble(row.Cells(colQuantityOut.Name).Value)

                        ' The code is passed to the conversion, so changing it recomputes the
                        ' second-unit quantity with the current colQuantityOut.
                        If prod.UnitID <> prod.UnitID2 Then
                            row.Cells(colUnit2.Name).Value = IIf(prod.UnitID = unitID, prod.UnitID2, prod.UnitID)
                            Dim quantity As Double = mGetConvertionQuantity(prod.ID, row.Cells(colCode.Name).Value & String.Empty, _
                            quantityOut, unitID, unitID2, _
                            CDate(txtFromDate.Text))

                            row.Cells(colQuantityOut2.Name).Value = mFormatNumber(quantity, mIntDigit_Quantity)
                        End If

                        UpdateCodeBatchCode(row.Cells(colProductID.Name).Value & String.Empty, row)

                        ' Only a zero or blank sale price is replaced by the cost price; a price
                        ' already set is kept and the total is not recomputed.
                        If mGetNumberDouble(row.Cells(colSalePrice.Name).Value) = 0 Then
                            row.Cells(colSalePrice.Name).Value = row.Cells(colCostPrice.Name).Value

                            Dim totalCostPrice As Double = mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                            Dim costPrice As Double = mGetNumberDouble(row.Cells(colSalePrice.Name).Value)

                            ' Unlike the price-edit branch, this total is rounded half away from
                            ' zero to mIntDigit_Amount digits before formatting; e.g. 2.345 times
                            ' 2 gives 4.69.
                            Dim total As Double = Math.Round(costPrice * totalCostPrice, _
                            mIntDigit_Amount, _
                            MidpointRounding.AwayFromZero)

                            row.Cells(colTotalSale.Name).Value = mFormatNumber(total, mIntDigit_Amount)
                            UpdateSum()

                            Exit Sub
                        End If
                    End If

            End Select
        Catch ex As Exception
            ' Any exception in any branch, including an unparsable from-date or a non-numeric
            ' formula part, is shown to the user; cells written before the failure keep their new
            ' values.
            mShowException(ex)
        End Try
    End Sub


End Class
