' Computes stock-cost prices for export lines and writes the price and line amount back, either
' into a grid row or into a detail DataRow; it also inserts blank rows into the item grid. Both
' price overloads fetch a cost row from GlobalBus.GetUnitCostPrice for the store, the product, the
' line's import date and txtDate, divide the stored cost by the quantity for the line's unit, then
' multiply by the line quantity. For Borrow exports the grid overload also folds in the cost and
' quantities of an existing export detail. Addrow and its key handler share mStrExportType and
' dtbMonHangXuatKhoA, so both must be set before either runs.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule


Partial Public Class frmExport2
    Inherits Form

    ''' <summary>
    ''' Compared against ExportType.Borrow.ToString; Borrow changes how the grid overload prices a
    ''' line and stops key-driven row insertion.
    ''' </summary>
    Private mStrExportType As String
    ''' <summary>
    ''' Table behind dgrItemA; Addrow inserts blank rows into it at the grid's current row index.
    ''' </summary>
    Private dtbMonHangXuatKhoA As DataTable

    Private Sub CalculatePriceAndAmount(ByVal ProductID As String, ByVal DGR As DataGridViewRow)
        Dim TotalQuantity As Double = 0
        TotalQuantity = mGetNumberDouble(DGR.Cells(clnQuantity.Name).Value)
        Dim product As ProductEntity = ProductBus.GetItemByKey(ProductID)
        Dim QuantityUnitNone As Double = 0
        Dim QuantityUnitSmall As Double = 0
        Dim CostUnitSmall As Double = 0
        Dim dtbUnitCost As DataRow
        Dim NewPrice As Double = 0

        ' The returned row is indexed with no check for Nothing, so a cost row must exist for
        ' every product priced here.
        dtbUnitCost = GlobalBus.GetUnitCostPrice(mStoreID, product.ID, DGR.Cells(clnImportDate.Name).Value & String.Empty, txtDate.Text)
        ' This only shows a message; the calculation still continues afterwards.
        If DGR.Cells(clnUnitID.Name).Value & String.Empty = product.UnitID _
            And TotalQuantity <> 0 _
            And mGetNumberDouble(DGR.Cells(clnQuantity2.Name).Value) = 0 Then
            mShowMessage(String.Empty, "Tonkhemtontaidonvinhonhaopheplayratontaidonvilonvalaycaigiaphanloaimonhangnayrakhoi", "truoc", mStrCaptionMessage)
        End If
        ' When the cost row's unit differs from the product's unit, the two quantities are
        ' swapped, so QuantityUnitNone always counts in the product's own unit.
        If dtbUnitCost("pro_unt_id") & String.Empty = product.UnitID Then
            ' An empty or DBNull value concatenates to an empty string and becomes 0; IIf
            ' evaluates both branches but returns only one of them.
            QuantityUnitNone = IIf(dtbUnitCost("quantity_unit_none") & String.Empty = String.Empty, 0, dtbUnitCost("quantity_unit_none"))
            QuantityUnitSmall = IIf(dtbUnitCost("quantity_unit_small") & String.Empty = String.Empty, 0, dtbUnitCost("quantity_unit_small"))
        Else
            QuantityUnitNone = IIf(dtbUnitCost("quantity_unit_small") & String.Empty = String.Empty, 0, dtbUnitCost("quantity_unit_small"))
            QuantityUnitSmall = IIf(dtbUnitCost("quantity_unit_none") & String.Empty = String.Empty, 0, dtbUnitCost("quantity_unit_none"))
        End If
        ' The total stock cost, which is divided by whichever quantity matches the export unit.
        CostUnitSmall = IIf(dtbUnitCost("cost_unit_none") & String.Empty = String.Empty, 0, dtbUnitCost("cost_unit_none"))
        If mStrExportType = ExportType.Borrow.ToString Then
            ' The detail is looked up by the ImportID cell; its quantities are swapped by the same
            ' unit rule as the stock quantities.
            Dim obj As ExportDetailEntity = ExportDetailBus.GetItemByKey(DGR.Cells(ImportID.Name).Value)
            Dim Quantity1 As Double = 0
            Dim Quantity2 As Double = 0
            If obj.UnitID = product.UnitID Then
                Quantity1 = obj.Quantity
                Quantity2 = obj.Quantity2
            Else
                Quantity1 = obj.Quantity2
                Quantity2 = obj.Quantity
            End If
            Dim CostAmount As Double = obj.CostAmount
            If DGR.Cells(clnUnitExport.Name).Value & String.Empty = product.UnitID Then
                If QuantityUnitNone + Quantity1 <> 0 Then
                    If CostAmount <> 0 And Quantity1 <> 0 Then
                        ' Example: stock cost 1000 over 10 units plus a detail cost of 200 over 2
                        ' units gives (1000+200)/(10+2) = 100. If the detail has no cost or no
                        ' quantity, the stock-only average is used; if every quantity is zero, the
                        ' price stays 0.
                        NewPrice = Math.Round((CostUnitSmall + CostAmount) / (QuantityUnitNone + Quantity1), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf QuantityUnitNone <> 0 Then
                        NewPrice = Math.Round((CostUnitSmall) / (QuantityUnitNone), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
            Else
                If QuantityUnitSmall + Quantity2 <> 0 Then
                    If CostAmount <> 0 And Quantity2 <> 0 Then
                        NewPrice = Math.Round((CostUnitSmall + CostAmount) / (QuantityUnitSmall + Quantity2), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf QuantityUnitSmall <> 0 Then
                        NewPrice = Math.Round((CostUnitSmall) / (QuantityUnitSmall), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
            End If
        Else
            If DGR.Cells(clnUnitExport.Name).Value & String.Empty = product.UnitID Then
                If QuantityUnitNone <> 0 Then
                    NewPrice = Math.Round((CostUnitSmall) / (QuantityUnitNone), mIntDigit_Price, MidpointRounding.AwayFromZero)
                End If
                TotalQuantity = mGetNumberDouble(DGR.Cells(clnQuantity.Name).Value)
            ElseIf QuantityUnitSmall <> 0 Then
                NewPrice = Math.Round((CostUnitSmall) / (QuantityUnitSmall), mIntDigit_Price, MidpointRounding.AwayFromZero)
            End If
        End If


        Dim NewAmount As Double = 0
        ' Example: price 100 × quantity 3 gives 300, rounded away from zero to mIntDigit_Amount
        ' places; a zero price always gives a zero amount.
        NewAmount = Math.Round((NewPrice * TotalQuantity), mIntDigit_Amount, MidpointRounding.AwayFromZero)

        ' Cells receive formatted strings from mFormatNumber, not numbers.
        DGR.Cells(clnPrice.Name).Value = mFormatNumber(NewPrice, mIntDigit_Price)
        DGR.Cells(clnTotalAmount.Name).Value = mFormatNumber(NewAmount, mIntDigit_Amount)
    End Sub

    ''' <summary>
    ''' Handles detail rows: it reads the quantity and unit from dtrDetail and writes to NewDetail.
    ''' There is no Borrow handling and no unit swap on the cost row.
    ''' </summary>
    Private Sub CalculatePriceAndAmount(ByVal ProductID As String, ByVal dtrDetail As DataRow, ByVal NewDetail As DataRow)
        Dim TotalQuantity As Double = 0
        TotalQuantity = mGetNumberDouble(dtrDetail(clnQuantity.Name))
        Dim product As ProductEntity = ProductBus.GetItemByKey(ProductID)
        Dim NewPrice As Double = 0
        Dim QuantityUnitNone As Double = 0
        Dim QuantityUnitSmall As Double = 0
        Dim CostUnitNone As Double = 0
        Dim dr As DataRow

        dr = GlobalBus.GetUnitCostPrice(mStoreID, product.ID, dtrDetail(clnImportDate.Name) & String.Empty, txtDate.Text)
        QuantityUnitNone = IIf(dr("quantity_unit_none") & String.Empty = String.Empty, 0, dr("quantity_unit_none"))
        QuantityUnitSmall = IIf(dr("quantity_unit_small") & String.Empty = String.Empty, 0, dr("quantity_unit_small"))
        CostUnitNone = IIf(dr("cost_unit_none") & String.Empty = String.Empty, 0, dr("cost_unit_none"))
        ' Example: a cost of 500, a base quantity of 5 and a small quantity of 50 give a price of
        ' 100 in the base unit and 10 otherwise.
        If dtrDetail(clnUnitID.Name) & String.Empty = product.UnitID Then
            If QuantityUnitNone <> 0 Then
                NewPrice = Math.Round((CostUnitNone) / (QuantityUnitNone), mIntDigit_Price, MidpointRounding.AwayFromZero)
            End If
        ElseIf QuantityUnitSmall <> 0 Then
            NewPrice = Math.Round((CostUnitNone) / (QuantityUnitSmall), mIntDigit_Price, MidpointRounding.AwayFromZero)
        End If
        Dim NewAmount As Double = 0
        NewAmount = Math.Round((NewPrice * TotalQuantity), mIntDigit_Amount, MidpointRounding.AwayFromZero)

        NewDetail(clnPrice.Name) = mFormatNumber(NewPrice, mIntDigit_Price)
        NewDetail(clnTotalAmount.Name) = mFormatNumber(NewAmount, mIntDigit_Amount)
    End Sub

    ''' <summary>
    ''' For Borrow exports the key does nothing, so no rows can be inserted.
    ''' </summary>
    Private Sub frmExport2_MyKeyDown(ByVal sender As Object, ByVal e As System.EventArgs)
        If mStrExportType.ToUpper = ExportType.Borrow.ToString.ToUpper Then Exit Sub
        Addrow()
    End Sub
    Private Sub Addrow()
        Dim stpName As String
        Dim selectedIndex As Object
        Try
            stpName = tabMonHangXuatKho.SelectedTab.Name
            Select Case stpName.ToLower
                Case grpItemA.Name.ToLower
                    If dgrItemA.CurrentCell IsNot Nothing Then
                        ' When the current row is the first one, no row is inserted.
                        If dgrItemA.CurrentCell.RowIndex = 0 Then Exit Sub
                        selectedIndex = dgrItemA.CurrentCell.RowIndex

                        ' The same index is used for the table and the grid, which assumes grid
                        ' rows follow table order one-to-one; the new blank row pushes the current
                        ' row down and becomes selected.
                        dtbMonHangXuatKhoA.Rows.InsertAt(dtbMonHangXuatKhoA.NewRow(), selectedIndex)
                        dgrItemA.Rows(selectedIndex).Cells(0).Selected = True
                        dgrItemA.CurrentCell = dgrItemA.Rows(selectedIndex).Cells(0)
                        dgrItemA.Refresh()
                    End If
            End Select
            ' Runs whether or not a row was inserted. Any exception is shown through
            ' mShowException instead of being rethrown.
            HienThiNhungThangBanGhi()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
End Class
