' Handles edits to the product grid of frmInnerExport2 and keeps each row's dependent cells
' consistent. CellEndEdit passes the edited column's name to mEditedCell, which branches on that
' column. For product, store, unit and post code it checks the typed value through the business
' classes, opens a choice dialog when the value is unknown, and refills the linked cells. Most
' branches end in the three-argument mEditedCell call and in mDisplayTotal. The validating and
' data-error handlers append a blank row unless _state is the add action, and two paint handlers
' draw merged header captions.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with gc_ActionAdd by both row-appending handlers; while it equals that value,
    ''' neither handler adds rows.
    ''' </summary>
    Private _state As String
    ''' <summary>
    ''' Only its row count is read here. The count decides when validation is on the last row and
    ''' when the data has no rows at all.
    ''' </summary>
    Private objData As DataTable

    ''' <summary>
    ''' The test is against objData's row count, not the grid's. With 3 table rows, validating a
    ''' cell on row index 2 appends a new row through mAddNewRow.
    ''' </summary>
    Private Sub dtgrdProduct_CellValidating(sender As Object, e As DataGridViewCellCancelEventArgs)
        If _state = gc_ActionAdd Then Exit Sub
        If e.RowIndex = objData.Rows.Count - 1 Then
            mAddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' When a data error occurs and the table is empty, mAddNewRow is called so the grid has a row
    ''' to edit.
    ''' </summary>
    Private Sub dtgrdProduct_DataError(sender As Object, e As EventArgs)
        If _state = gc_ActionAdd Then Exit Sub
        If objData.Rows.Count = 0 Then
            mAddNewRow()
        End If
    End Sub

    Private Sub dtgrdProduct_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        Try
            Dim strColName As String
            ' The column's Name, not its header text, is what mEditedCell matches against.
            strColName = dtgrdProduct.Columns(e.ColumnIndex).Name
            Call mEditedCell(strColName)
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works on the grid's CurrentRow, so it must run while the edited row is still current.
    ''' Matching is case-insensitive because both the argument and each column Name are lowercased.
    ''' </summary>
    Private Sub mEditedCell(ByVal argColName As String)
        Try
            Dim blnQty As Double = 0
            Dim dblPrice As Double = 0
            Dim dblProductID As String
            Dim strProductID As String
            Dim objProduct As ProductEntity
            Dim frm As frmProductChoice
            Dim strStoreID As String
            Dim frmS As frmStoreChoice
            Dim dr As DataGridViewRow = dtgrdProduct.CurrentRow
            Dim strGroupID As String = PercentGroup
            Select Case argColName.ToLower

                Case ProductID.Name.ToLower
                    dblProductID = dr.Cells(argColName).Value & String.Empty
                    ' A blank product ID leaves every other cell in the row unchanged.
                    If dblProductID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    objProduct = ProductBus.GetItemByKey(dblProductID)
                    If objProduct Is Nothing Then
                        ' The dialog is seeded with the group and the typed text. Its retProductID
                        ' becomes the ID used from here on.
                        frm = New frmProductChoice(strGroupID, dblProductID)
                        Call mShowFromDialog(frm)
                        dblProductID = frm.retProductID
                        ' The dialog returned nothing, so the identity, unit, spec and store cells
                        ' are cleared. Price, quantity and amount keep their old values.
                        If dblProductID = String.Empty Then
                            dr.Cells(argColName).Value = dblProductID
                            dr.Cells(ProductName.Name).Value = String.Empty
                            dr.Cells(UnitID.Name).Value = String.Empty
                            dr.Cells(UnitID2.Name).Value = String.Empty
                            dr.Cells(Specification.Name).Value = String.Empty
                            dr.Cells(ColumnStoreID.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    ' Looked up again so that a dialog choice and a directly typed ID reach the
                    ' same fill-in code below.
                    objProduct = ProductBus.GetItemByKey(dblProductID)
                    dr.Cells(argColName).Value = objProduct.ID
                    ' The spec is appended in parentheses only when it is non-empty. For example,
                    ' name "Bolt" with spec "M6" displays as "Bolt (M6)".
                    dr.Cells(ProductName.Name).Value = objProduct.Name & IIf(objProduct.Spec <> String.Empty, " (" & objProduct.Spec & ")", String.Empty)
                    dr.Cells(UnitID.Name).Value = objProduct.UnitOut
                    dr.Cells(Specification.Name).Value = objProduct.Spec
                    dr.Cells(ColumnPrice.Name).Value = SMmodule.mFormatNumber(CDbl(objProduct.BuyPrice), mIntDigit_Price)
                    Dim dblConvertQuantity As Double
                    If objProduct.UnitID = objProduct.UnitID2 Then
                        dr.Cells(UnitID2.Name).Value = String.Empty
                    ElseIf objProduct.UnitID <> objProduct.UnitID2 Then
                        ' The second unit is whichever stored unit is not the outgoing one. For
                        ' example, UnitID "BOX", UnitID2 "PCS" and UnitOut "BOX" put "PCS" here.
                        ' When UnitOut matches neither unit, UnitID is used.
                        dr.Cells(UnitID2.Name).Value = IIf(objProduct.UnitID = objProduct.UnitOut, objProduct.UnitID2, objProduct.UnitID)
                        ' Converts the current quantity from the first unit to the second using
                        ' the date in txtDate. Non-date text makes CDate throw, and the Catch
                        ' below handles it.
                        dblConvertQuantity = SMmodule.mGetConvertionQuantity(objProduct.ID, String.Empty, SMmodule.mGetNumberDouble(dr.Cells(ColumnQuantity.Name).Value), dr.Cells(UnitID.Name).Value, dr.Cells(UnitID2.Name).Value, CDate(txtDate.Text))
                        dr.Cells(ColumnQuantity2.Name).Value = mFormatNumber(dblConvertQuantity, mIntDigit_Quantity)
                    End If
                    ' A new product row starts with the default store from SMmodule.mStoreID.
                    dr.Cells(ColumnStoreID.Name).Value = SMmodule.mStoreID
                    Call mEditedCell(dr.Cells(ColumnStoreID.Name).Value & String.Empty, objProduct.ID, dr)

                    Call mDisplayTotal()

                    ' Rows after the first copy warehouse, value and department from row 0, so
                    ' those three cells follow the first line.
                    If dr.Index > 0 Then
                        dr.Cells(ColumWareHouse.Name).Value = dtgrdProduct.Rows(0).Cells(ColumWareHouse.Name).Value & String.Empty
                        dr.Cells(ColumValue.Name).Value = dtgrdProduct.Rows(0).Cells(ColumValue.Name).Value & String.Empty
                        dr.Cells(ColumnDepartment.Name).Value = dtgrdProduct.Rows(0).Cells(ColumnDepartment.Name).Value & String.Empty
                    End If

                Case ColumnStoreID.Name.ToLower
                    strStoreID = dr.Cells(argColName).Value & String.Empty
                    If strStoreID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' Existence is checked on the uppercased code. An unknown code is replaced by
                    ' the dialog's choice, even when that choice is empty.
                    If Not StoreBus.isExist(strStoreID.ToUpper) Then
                        frmS = New frmStoreChoice(strGroupID)
                        Call mShowFromDialog(frmS)
                        strStoreID = frmS.retStoreID
                        dr.Cells(argColName).Value = strStoreID
                    Else
                        dr.Cells(argColName).Value = strStoreID.ToUpper()
                    End If
                    Call mEditedCell(dr.Cells(ColumnStoreID.Name).Value & String.Empty, dr.Cells(ProductID.Name).Value & String.Empty, dr)

                Case UnitID.Name.ToLower
                    ' With no product, both unit cells are emptied, because there is nothing to
                    ' check the unit against.
                    If dr.Cells(ProductID.Name).Value & String.Empty = String.Empty Then
                        dr.Cells(UnitID.Name).Value = String.Empty
                        dr.Cells(UnitID2.Name).Value = String.Empty
                        Exit Sub
                    ElseIf dr.Cells(ProductID.Name).Value & String.Empty = String.Empty Then
                        Exit Sub
                    End If
                    Dim objProductEntity As ProductEntity = ProductBus.GetItemByKey(dr.Cells(ProductID.Name).Value & String.Empty)
                    Dim strUnitID As String = (dr.Cells(UnitID.Name).Value & String.Empty).ToString().ToUpper()
                    ' A unit that matches neither of the product's two units sends the user to
                    ' frmUnitChoice for that product.
                    If objProductEntity.UnitID <> strUnitID And objProductEntity.UnitID2 <> strUnitID Then
                        Dim frmU As New frmUnitChoice(strGroupID, objProductEntity.ID)
                        Call mShowFromDialog(frmU)
                        strUnitID = frmU.retUnitID
                        dr.Cells(UnitID.Name).Value = strUnitID
                    Else
                        dr.Cells(UnitID.Name).Value = strUnitID
                    End If
                    ' When no unit was chosen, both unit cells are cleared and totals are
                    ' refreshed. No quantity conversion is attempted.
                    If strUnitID = String.Empty Then
                        dr.Cells(UnitID.Name).Value = String.Empty
                        dr.Cells(UnitID2.Name).Value = String.Empty
                        Call mDisplayTotal()
                        Exit Sub
                    End If
                    Dim dblConvertQuantity As Double
                    ' Products whose two units are equal skip this block, so UnitID2 and Quantity2
                    ' keep their prior values.
                    If objProductEntity.UnitID <> objProductEntity.UnitID2 Then
                        dr.Cells(UnitID2.Name).Value = IIf(objProductEntity.UnitID = strUnitID, objProductEntity.UnitID2, objProductEntity.UnitID)
                        dblConvertQuantity = SMmodule.mGetConvertionQuantity(objProductEntity.ID, String.Empty, SMmodule.mGetNumberDouble(dr.Cells(ColumnQuantity.Name).Value), dr.Cells(UnitID.Name).Value, dr.Cells(UnitID2.Name).Value, CDate(txtDate.Text))
                        dr.Cells(ColumnQuantity2.Name).Value = mFormatNumber(dblConvertQuantity, mIntDigit_Quantity)
                    End If
                    Call mEditedCell(dr.Cells(ColumnStoreID.Name).Value & String.Empty, objProductEntity.ID, dr)

                    Call mDisplayTotal()

                Case ColumnPrice.Name.ToLower
                    Dim dblQuantity As Double
                    Dim dblPriceDouble As Double
                    Dim dblAmount As Double
                    dblPriceDouble = mGetNumberDouble(dr.Cells(argColName).Value)
                    dblQuantity = mGetNumberDouble(dr.Cells(ColumnQuantity.Name).Value)
                    ' For example, price 12.5 × quantity 4 gives amount 50, formatted to
                    ' mIntDigit_Amount digits. No product is needed for this.
                    dblAmount = dblPriceDouble * dblQuantity
                    dr.Cells(ColumnAmount.Name).Value = mFormatNumber(dblAmount, mIntDigit_Amount)

                    Call mDisplayTotal()

                Case ColumnQuantity.Name.ToLower
                    ' Without a product, quantity edits leave amount, conversion and stock
                    ' untouched.
                    If dr.Cells(ProductID.Name).Value & String.Empty = String.Empty Then
                        Exit Sub
                    End If
                    Dim dblPriceDouble As Double
                    Dim dblQuantity As Double
                    Dim dblAmount As Double
                    dblQuantity = mGetNumberDouble(dr.Cells(argColName).Value)
                    dblPriceDouble = mGetNumberDouble(dr.Cells(ColumnPrice.Name).Value)
                    dblAmount = dblPriceDouble * dblQuantity
                    dr.Cells(ColumnAmount.Name).Value = SMmodule.mFormatNumber(dblAmount, mIntDigit_Amount)

                    Dim objProductEntity As ProductEntity = ProductBus.GetItemByKey(dr.Cells(ProductID.Name).Value & String.Empty)
                    Dim strUnitID As String = (dr.Cells(UnitID.Name).Value & String.Empty).ToString().ToUpper()
                    Dim strUnitID2 As String = dr.Cells(UnitID2.Name).Value & String.Empty
                    ' When the product is unknown or the unit is blank, stock is still fetched for
                    ' the raw ID and the row's store, with txtDate as both ends of the range. Unit
                    ' conversion is skipped.
                    If objProductEntity Is Nothing Or strUnitID = String.Empty Then
                        Call mGetStockQuantity(If(objProductEntity Is Nothing, dr.Cells(ProductID.Name).Value & String.Empty, objProductEntity.ID), dr.Cells(ColumnStoreID.Name).Value & String.Empty, CDate(txtDate.Text), CDate(txtDate.Text))
                        Call mDisplayTotal()
                        Exit Sub
                    End If

                    If objProductEntity.UnitID <> objProductEntity.UnitID2 Then
                        dr.Cells(UnitID2.Name).Value = IIf(objProductEntity.UnitID = strUnitID, objProductEntity.UnitID2, objProductEntity.UnitID)
                        strUnitID2 = dr.Cells(UnitID2.Name).Value & String.Empty
                        Dim dblQuantityNew As Double
                        ' strUnitID2 is read again from the rewritten UnitID2 cell, so this
                        ' conversion targets the second unit just written.
                        dblQuantityNew = SMmodule.mGetConvertionQuantity(objProductEntity.ID, String.Empty, dblQuantity, strUnitID, strUnitID2, CDate(txtDate.Text))
                        dr.Cells(ColumnQuantity2.Name).Value = mFormatNumber(dblQuantityNew, mIntDigit_Quantity)
                    End If

                    Call mDisplayTotal()
                    ' Stock is fetched after totals, for a single-day range on txtDate.
                    Call mGetStockQuantity(objProductEntity.ID, dr.Cells(ColumnStoreID.Name).Value, CDate(txtDate.Text), CDate(txtDate.Text))

                Case ColumnAmount.Name.ToLower
                    Dim dblQuantity As Double
                    Dim dblPriceNew As Double
                    Dim dblAmount As Double
                    dblQuantity = SMmodule.mGetNumberDouble(dr.Cells(ColumnQuantity.Name).Value)
                    dblPriceNew = 0
                    dblAmount = SMmodule.mGetNumberDouble(dr.Cells(ColumnAmount.Name).Value)
                    ' A zero or negative quantity leaves the price at 0, so no division happens.
                    If dblQuantity > 0 Then
                        ' Rounded to a whole number away from zero before formatting with
                        ' mIntDigit_Price. For example, 100 / 3 becomes 33, and 5 / 2 becomes 3.
                        dblPriceNew = Math.Round(dblAmount / dblQuantity, 0, MidpointRounding.AwayFromZero)
                    End If
                    dr.Cells(ColumnPrice.Name).Value = mFormatNumber(dblPriceNew, mIntDigit_Price)
                    Call mDisplayTotal()

                Case ColumnPostID.Name.ToLower
                    strProductID = dr.Cells(ProductID.Name).Value & String.Empty
                    ' Uppercased in the cell first, so the existence check and the dialog both see
                    ' the uppercase code.
                    dr.Cells(ColumnPostID.Name).Value = (dr.Cells(ColumnPostID.Name).Value & String.Empty).ToString.ToUpper
                    Dim strPostID As String = dr.Cells(ColumnPostID.Name).Value & String.Empty
                    If strPostID.Trim <> String.Empty Then
                        ' Codes are checked against the row's product. An unknown code opens
                        ' frmCodeChoice, and its retCode replaces the cell, even when it is empty.
                        If Not GlobalBus.IsExistCode(strProductID, strPostID) Then
                            Dim frmP As New frmCodeChoice(PercentGroup, strProductID, strPostID, CDate(txtDate.Text))
                            Call mShowFromDialog(frmP)
                            strPostID = frmP.retCode
                            dr.Cells(ColumnPostID.Name).Value = strPostID
                        End If
                    End If
                    ' A blank code, typed or returned by the dialog, skips conversion, the
                    ' three-argument mEditedCell call and totals.
                    If strPostID.Trim <> String.Empty Then
                        Dim objProdcut As ProductEntity = ProductBus.GetItemByKey(dr.Cells(ProductID.Name).Value & String.Empty)
                        Dim strUnitID As String = (dr.Cells(UnitID.Name).Value & String.Empty).ToString.ToUpper
                        Dim strUnitID2 As String = dr.Cells(UnitID2.Name).Value & String.Empty
                        Dim dblQuantity2 As Double
                        dblQuantity2 = SMmodule.mGetNumberDouble(dr.Cells(ColumnQuantity.Name).Value)
                        If objProdcut IsNot Nothing AndAlso objProdcut.UnitID <> objProdcut.UnitID2 Then
                            dr.Cells(UnitID2.Name).Value = IIf(objProdcut.UnitID = strUnitID, objProdcut.UnitID2, objProdcut.UnitID)
                            strUnitID2 = dr.Cells(UnitID2.Name).Value & String.Empty
                            Dim dblQuantityNew As Double
                            ' This is the only conversion in the method that passes the post code
                            ' instead of an empty string.
                            dblQuantityNew = SMmodule.mGetConvertionQuantity(objProdcut.ID, dr.Cells(ColumnPostID.Name).Value & String.Empty, dblQuantity2, strUnitID, strUnitID2, CDate(txtDate.Text))
                            dr.Cells(ColumnQuantity2.Name).Value = mFormatNumber(dblQuantityNew, mIntDigit_Quantity)
                        End If
                        ' Falls back to the typed product ID when the lookup found no product.
                        Call mEditedCell(dr.Cells(ColumnStoreID.Name).Value & String.Empty, If(objProdcut Is Nothing, strProductID, objProdcut.ID), dr)
                        Call mDisplayTotal()
                    End If
            End Select
        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub

    Private Sub mMerge_Header_Quantity_ImportExcel(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            ' Column indexes 10 and 11 are fixed, so adding or reordering grid columns moves the
            ' span the caption covers. The caption text comes from mGetStringByLang.
            Call mMergeHeader(dtgrdProduct, sender, e, 10, 11, mGetStringByLang(gc_VieGroupNameProduct, gc_VieColumnNameQuantity), mBackColorString, mColorString, True)
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

    Private Sub mMerge_HeaderSpecial_MoneyCurrency(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            ' Works on dtgrdMoney, not the product grid, with fixed indexes 12 and 13. The caption
            ' comes from the same product-quantity text pair.
            Call mMergeHeader(dtgrdMoney, sender, e, 12, 13, mGetStringByLang(gc_VieGroupNameProduct, gc_VieColumnNameQuantity), mBackColorString, mColorString, True)
        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub

End Class
