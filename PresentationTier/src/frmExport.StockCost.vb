' Fills in the cost price and total cost of export lines from stock cost data, and handles
' inserting a row, applying a discount percent and recalculating line amounts. For each line, the
' cost price is the stock cost amount divided by the stock quantity in the line's unit, rounded to
' mIntDigit_Price. The line total is that price times the line quantity, rounded to
' mIntDigit_Amount. In update mode, the grid overload adds back the quantity and cost already
' saved on the export detail, which gives a weighted average. The handlers finish by calling
' CalculateSummonyAll so that the totals follow any change.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on a grid row. A line whose unit is the product's base unit reads the first converted
    ''' quantity, and any other unit reads the second. When no quantity can be divided by, unitCost
    ''' stays 0 and the row gets a zero price and a zero total.
    ''' </summary>
    Private Sub SetCostPrice(ByVal strCode As String, ByVal row As DataGridViewRow)
        Dim qty As Double = mGetNumberDouble(row.Cells(nbcQty.Name).Value)
        Dim item As ProductEntity = ProductBus.GetItemByKey(strCode)
        Dim unitCost As Double
        Dim qty1stUnit As Double = 0 'Chuyen_doi_don_vi_tinh
        Dim qty2ndUnit As Double = 0
        Dim dr As DataRow = GlobalBus.GetUnitCostPrice(mStoreID, item.ID, row.Cells(NBCUnitID.Name).Value & String.Empty, nbeDocDate.Text)
        ' Warns, without stopping, when a base-unit line has a quantity but its cost price cell is
        ' still zero.
        If (row.Cells(NBCUnitID.Name).Value & String.Empty = item.UnitID And qty <> 0 And mGetNumberDouble(row.Cells(nbcCostPrice.Name).Value) = 0) Then mShowMessage(String.Empty, M_NO_PRICE_MANUAL_PLEASE_CHECK_AGAIN, M_CAPTION_INFORMATION, mStrCaptionMessage)
        ' When the cost row's unit differs from the product's base unit, the two converted
        ' quantities are swapped, so qty1stUnit always holds the base-unit quantity.
        If dr(M_PRODUCTUNITKEY) & String.Empty = item.UnitID Then
            qty1stUnit = IIf(dr(NSTOCKLEVEL.AconvertQty1) & String.Empty = String.Empty, 0, dr(NSTOCKLEVEL.AconvertQty1))
            qty2ndUnit = IIf(dr(NSTOCKLEVEL.AconvertQty2) & String.Empty = String.Empty, 0, dr(NSTOCKLEVEL.AconvertQty2))
        Else
            qty1stUnit = IIf(dr(NSTOCKLEVEL.AconvertQty2) & String.Empty = String.Empty, 0, dr(NSTOCKLEVEL.AconvertQty2))
            qty2ndUnit = IIf(dr(NSTOCKLEVEL.AconvertQty1) & String.Empty = String.Empty, 0, dr(NSTOCKLEVEL.AconvertQty1))
        End If
        Dim costAmount As Double = IIf(dr(NSTOCKLEVEL.AcostAmount) & String.Empty = String.Empty, 0, dr(NSTOCKLEVEL.AcostAmount))
        If cmt = M_UPDATE_CASE Then
            Dim costAmountED As Double
            Dim qtyED As Double = 0
            Dim qty2EDI As Double = 0
            costAmountED = 0
            If row.Cells(nbcExportDetailID.Name).Value & String.Empty <> String.Empty Then
                Dim exportobj As ExportDetailEntity = ExportDetailBus.GetItemByKey(row.Cells(nbcExportDetailID.Name).Value & String.Empty)
                ' Uses the same swap for the saved detail, so qtyED always holds its quantity in
                ' the base unit.
                If exportobj.UnitID = item.UnitID Then
                    qtyED = exportobj.Quantity
                    qty2EDI = exportobj.Quantity2
                Else
                    qtyED = exportobj.Quantity2
                    qty2EDI = exportobj.Quantity
                End If
                costAmountED = exportobj.CostAmount
            End If

            If row.Cells(NBCUnitID.Name).Value & String.Empty = item.UnitID Then
                If qty1stUnit + qtyED <> 0 Then
                    ' Example: costAmount 1000 over qty1stUnit 40, plus a saved line of 10 costing
                    ' 250, gives (1000+250)/(40+10) = 25.
                    If costAmountED <> 0 And qtyED <> 0 Then 'Tinh binh quan gia quyen
                        unitCost = Math.Round((costAmount + costAmountED) / (qty1stUnit + qtyED), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    Else 'Giu nguyen gia cu
                        ' Without a saved cost or quantity, the price is the plain stock average.
                        ' If qty1stUnit is 0, unitCost stays 0.
                        If qty1stUnit <> 0 Then unitCost = Math.Round(costAmount / qty1stUnit, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
            Else
                If qty2ndUnit + qty2EDI <> 0 Then
                    If costAmountED <> 0 And qty2EDI <> 0 Then 'Tinh binh quan gia quyen
                        unitCost = Math.Round((costAmount + costAmountED) / (qty2ndUnit + qty2EDI), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    Else 'Giu nguyen gia cu
                        If qty2ndUnit <> 0 Then unitCost = Math.Round(costAmount / qty2ndUnit, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
            End If
        ElseIf row.Cells(NBCUnitID.Name).Value & String.Empty = item.UnitID Then
            If qty1stUnit <> 0 Then
                unitCost = Math.Round(costAmount / qty1stUnit, mIntDigit_Price, MidpointRounding.AwayFromZero)
            End If
            qty = mGetNumberDouble(row.Cells(nbcQty.Name).Value)
        Else
            If qty2ndUnit <> 0 Then
                unitCost = Math.Round(costAmount / qty2ndUnit, mIntDigit_Price, MidpointRounding.AwayFromZero)
            End If
        End If

        Dim Amount As Double = 0

        ' Example: unitCost 25 and qty 4 give an Amount of 100.
        Amount = Math.Round(unitCost * qty, mIntDigit_Amount, MidpointRounding.AwayFromZero)
        row.Cells(nbcCostPrice.Name).Value = mFormatNumber(unitCost, mIntDigit_Price)
        row.Cells(NBCTotalCostAmount.Name).Value = mFormatNumber(Amount, mIntDigit_Amount)
    End Sub

    ''' <summary>
    ''' Works on DataRows. It reads the quantity and unit from rowDetail and writes the price and
    ''' total into row. It asks for the cost with an empty unit, takes the converted quantities
    ''' unswapped, and makes no update-mode adjustment.
    ''' </summary>
    Private Sub SetCostPrice(ByVal strCode As String, ByVal rowDetail As DataRow, ByVal row As DataRow)
        Dim qty As Double = mGetNumberDouble(rowDetail(nbcQty.ColumnName))
        Dim item As ProductEntity = ProductBus.GetItemByKey(strCode)
        Dim unitCost As Double = 0
        Dim dr As DataRow = GlobalBus.GetUnitCostPrice(mStoreID, item.ID, String.Empty, nbeDocDate.Text)

        Dim qty1stUnit As Double = IIf(dr(NSTOCKLEVEL.AconvertQty1) & String.Empty = String.Empty, 0, dr(NSTOCKLEVEL.AconvertQty1))
        Dim qty2ndUnit As Double = IIf(dr(NSTOCKLEVEL.AconvertQty2) & String.Empty = String.Empty, 0, dr(NSTOCKLEVEL.AconvertQty2))
        Dim costAmount As Double = IIf(dr(NSTOCKLEVEL.AcostAmount) & String.Empty = String.Empty, 0, dr(NSTOCKLEVEL.AcostAmount))

        If rowDetail(nbcUnitID.ColumnName) & String.Empty = item.UnitID Then
            If qty1stUnit <> 0 Then
                unitCost = Math.Round(costAmount / qty1stUnit, mIntDigit_Price, MidpointRounding.AwayFromZero)
            End If
        Else
            If qty2ndUnit <> 0 Then
                unitCost = Math.Round(costAmount / qty2ndUnit, mIntDigit_Price, MidpointRounding.AwayFromZero)
            End If
        End If

        Dim Amount As Double = 0

        Amount = Math.Round(unitCost * qty, mIntDigit_Amount, MidpointRounding.AwayFromZero)
        row(NBCCostPrice.ColumnName) = mFormatNumber(unitCost, mIntDigit_Price)
        row(NBCTotalCostAmount.ColumnName) = mFormatNumber(Amount, mIntDigit_Amount)
    End Sub

    Private Sub frmExport_AddRow(ByVal sender As Object, ByVal e As System.EventArgs)
        ' View mode never inserts rows.
        If cmt.ToUpper = M_VIEW_CASE Then Exit Sub
        KeyHandlerForDataGridView()
    End Sub

    ''' <summary>
    ''' Acts only when the list tab is selected. It inserts a blank row into cnk at the grid's
    ''' current row index and moves the selection to that row's first cell. It does nothing on the
    ''' first row or when no cell is current. Errors are shown with mShowException and not rethrown.
    ''' </summary>
    Private Sub KeyHandlerForDataGridView()
        Try
            Dim tabpage As String = tpg.SelectedTab.Name
            Select Case tabpage.ToLower
                Case tpgList.Name.ToLower
                    If dgv.CurrentCell IsNot Nothing Then
                        If dgv.CurrentCell.RowIndex = 0 Then Exit Sub
                        Dim introwindex As Object = dgv.CurrentCell.RowIndex
                        cnk.Rows.InsertAt(cnk.NewRow, introwindex)
                        dgv.Rows(introwindex).Cells(0).Selected = True
                        dgv.CurrentCell = dgv.Rows(introwindex).Cells(0)
                        dgv.Refresh()
                    End If
            End Select
            CalculateSummonyAll()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' The discount amount is percent times cost amount over 100; for example, 5 on 2,000,000 gives
    ''' 100,000. This is computed only in insert or update mode with a percent above zero. Otherwise
    ''' txtDisAllAmt keeps its value, and the totals are still recalculated.
    ''' </summary>
    Private Sub frmExport_Discount_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim disAllItem As Double = 0
        Dim disVATAmount As Double
        Dim amt As Double = 0
        disVATAmount = 0

        disAllItem = mGetNumberDouble(txtPercent.Text)
        amt = mGetNumberDouble(txtCostAmount.Text)

        If disAllItem > 0 And (cmt = M_INSERT_CASE Or cmt = M_UPDATE_CASE) Then
            txtDisAllAmt.Text = mFormatNumber(roundd(disAllItem * amt / 100), mIntDigit_Amount)

        End If

        CalculateSummonyAll()

    End Sub

    Private Sub CalculateRowAmounts(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim intNBCQty As Integer = 0
        ' Stops before the last row of cnk. The same index i addresses dgv.Rows, so cnk and the
        ' grid rows are expected to be in the same order.
        For i As Integer = intNBCQty To cnk.Rows.Count - 2
            Dim row As DataRow = cnk.Rows(i)
            Dim qty As Double = mGetNumberDouble(row(nbcQty.ColumnName))
            Dim price As Double = mGetNumberDouble(row(NSTOCKLEVEL.AconvertQty1))
            Dim amount As Double = 0
            Dim disAmt As Double = 0
            Dim disPer As Double = mGetNumberDouble(row(NBCDiscountPer.ColumnName))
            disAmt = Math.Round(price * disPer, 0, MidpointRounding.AwayFromZero)

            ' An approved line reads its price from the AconvertQty2 column, but only while chkAPP
            ' is checked.
            If row(nbcStatus.ColumnName) = NSTOCKLEVEL.Fapproved.ToString And chkAPP.Checked Then
                price = mGetNumberDouble(row(NSTOCKLEVEL.AconvertQty2))
            End If
            ' Rounds to whole units before formatting; for example, qty 3 at 12.5 gives 37.5,
            ' which rounds away from zero to 38.
            amount = Math.Round(qty * price, 0, MidpointRounding.AwayFromZero)
            dgv.Rows(i).Cells(NBCTotalCostAmount.Name).Value = mFormatNumber(amount, mIntDigit_Amount)
        Next
        CalculateSummonyAll()
    End Sub

End Class
