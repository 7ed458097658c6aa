' Keeps the export form's product grid in step with stock costing. A product-grid change rebuilds
' the product autocomplete list. A key event inserts a blank row into mTable at the current
' product-grid position, except in update mode. mSumMoneyUnitCost prices a product row at the
' average stock cost, then passes a per-unit figure to the grdPhuPhi rows whose unit is DVT1 or
' DVT2. mActionType decides whether rows may be inserted and whether a saved detail is added back
' into the stock figures before averaging. mSumIN_QuantityProduct carries the figure from the last
' priced product row into the grdPhuPhi loop.
Imports SMmodule

Partial Public Class frmInnerExport
    Inherits Form

    ''' <summary>
    ''' Compared with "UPDATE" to block row insertion and to switch costing to the branch that
    ''' includes the saved detail.
    ''' </summary>
    Private mActionType As String
    Private mTable As DataTable
    ''' <summary>
    ''' Per-unit figure from the last product row priced by mSumMoneyUnitCost; 0 when neither unit
    ''' column holds DVT1 or DVT2 with a nonzero quantity.
    ''' </summary>
    Private mSumIN_QuantityProduct As Double
    ''' <summary>
    ''' Rebuilt from scratch on each product-tab change, so removed products drop out; duplicates
    ''' are added as often as they appear.
    ''' </summary>
    Private mAutoProduct As AutoCompleteStringCollection
#Region "Sự kiện kiểm tra dữ liệu vào"
    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CType(tbcNhapHang.SelectedTab, TabPage).Name = tpgSanPham.Name Then
            Dim dro As DataGridViewRow
            mAutoProduct = New AutoCompleteStringCollection
            For Each dro In grdSanPham.Rows
                ' Appending String.Empty turns Nothing or DBNull cells into "", so blank rows are
                ' skipped.
                If (dro.Cells(clnSanPham.Name).Value & String.Empty) <> String.Empty Then
                    mAutoProduct.Add(dro.Cells(clnSanPham.Name).Value & String.Empty)
                End If
            Next
        End If
    End Sub

    Private Sub DataGridView1_KeyDown_Event(ByVal sender As Object, ByVal e As EventArgs)
        ' Rows are only inserted outside update mode; the comparison ignores case.
        If mActionType.ToUpper = "UPDATE" Then Exit Sub
        Call InsertDataGrid()
    End Sub
#End Region

#Region "Tạo dữ liệu vào bảng để lưu xuống bên dưới"
    Private Sub InsertDataGrid()
        Try
            Dim lLoaiVTHH As String = CType(tbcNhapHang.SelectedTab, TabPage).Name
            Select Case lLoaiVTHH.ToLower
                Case tpgPhuPhi.Name.ToLower, tpgSanPham.Name.ToLower
                    If grdSanPham.CurrentCell IsNot Nothing Then
                        ' Row 0 is never split; leaving here also skips pFormatAfterScan.
                        If grdSanPham.CurrentCell.RowIndex = 0 Then Exit Sub
                        Dim lIndex As Object = grdSanPham.CurrentCell.RowIndex
                        ' Both tabs use grdSanPham's position: the blank row goes into mTable at
                        ' the current index, pushing the current row down, and the cursor moves to
                        ' the new row's first cell.
                        mTable.Rows.InsertAt(mTable.NewRow, lIndex)
                        grdSanPham.Rows(lIndex).Cells(0).Selected = True
                        grdSanPham.CurrentCell = Me.grdSanPham.Rows(lIndex).Cells(0)
                        grdSanPham.Refresh()
                    End If
            End Select
            ' Runs for any tab, even when no row was inserted.
            Call pFormatAfterScan()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#Region "Tính giá bán sản phẩm khi nhập số lượng"
    ''' <summary>
    ''' Prices one product row at the average stock cost for its lot on the export date, then
    ''' derives the per-unit figure used by grdPhuPhi.
    ''' </summary>
    Private Sub mSumMoneyUnitCost(ByVal lSCS_Code As String, ByVal lInvetoryID As String, ByVal dr As DataGridViewRow)
        Dim lMoneyInPut As Double
        Dim lQuantity As Double = mGetNumberDouble(dr.Cells(clnSoLuong.Name).Value)
        Dim lProduct As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(lInvetoryID)
        Dim lStockAmount As Double
        Dim lStockQuantity As Double = 0
        Dim lStockQuantity2 As Double = 0
        Dim lRowQuantity, lRowQuantity2 As Double
        Dim ldr As DataRow
        Dim lMoneyUnit As Double = 0
        ldr = BussinessTier.GlobalBus.GetUnitCostPrice(lSCS_Code, lProduct.ID, dr.Cells(clnLoHang.Name).Value & String.Empty, CDate(txtNgayXuat.Text))
        ' Only a notice; pricing continues either way.
        If (dr.Cells(clnDonViTinh2.Name).Value & String.Empty) = lProduct.UnitID And lQuantity <> 0 And mGetNumberDouble(dr.Cells(clnSoLuong2.Name).Value) = 0 Then
            mShowMessage(String.Empty, "MSG_SOLUONG2", "INFO", mStrCaptionMessage)
        End If
        ' Orients stock so lStockQuantity is in the product's own unit and lStockQuantity2 in the
        ' other; blank values count as 0.
        If (ldr("UnitID") & String.Empty) = lProduct.UnitID Then
            lStockQuantity = IIf((ldr("Quantity") & String.Empty) = String.Empty, "0", ldr("Quantity"))
            lStockQuantity2 = IIf((ldr("Quantity2") & String.Empty) = String.Empty, "0", ldr("Quantity2"))
        Else
            lStockQuantity = IIf((ldr("Quantity2") & String.Empty) = String.Empty, "0", ldr("Quantity2"))
            lStockQuantity2 = IIf((ldr("Quantity") & String.Empty) = String.Empty, "0", ldr("Quantity"))
        End If
        lStockAmount = IIf((ldr("Amount") & String.Empty) = String.Empty, "0", ldr("Amount"))

        Dim lOldAmount, lOldQuantity, lOldQuantity2 As Double
        Dim lOldDetail As EntityTier.InnerExportDetailEntity
        ' When editing, the saved detail's quantity and amount are added to the stock figures
        ' before averaging. E.g. stock 10 worth 1000 plus old 5 worth 600 gives 1600/15 = 106.67
        ' at two price digits.
        If mActionType = "UPDATE" Then
            lOldQuantity = 0
            lOldQuantity2 = 0
            lOldAmount = 0
            If (dr.Cells(clnID.Name).Value & String.Empty) <> String.Empty Then
                lOldDetail = BussinessTier.InnerExportDetailBus.GetItemByKey(dr.Cells(clnID.Name).Value & String.Empty)
                ' Old quantities are swapped the same way as stock, so both sides share a unit.
                If lOldDetail.UnitID = lProduct.UnitID Then
                    lOldQuantity = lOldDetail.Quantity
                    lOldQuantity2 = lOldDetail.Quantity2
                Else
                    lOldQuantity = lOldDetail.Quantity2
                    lOldQuantity2 = lOldDetail.Quantity
                End If
                lOldAmount = lOldDetail.Amount
            End If
            ' A clnDonViTinh equal to the product unit divides by the first quantity; any other
            ' unit uses the second. Without an old amount and quantity the stock-only average
            ' applies, and a zero divisor leaves the price 0.
            If (dr.Cells(clnDonViTinh.Name).Value & String.Empty) = lProduct.UnitID Then
                If lStockQuantity + lOldQuantity <> 0 Then
                    If lOldAmount <> 0 And lOldQuantity <> 0 Then
                        lMoneyUnit = Math.Round((lStockAmount + lOldAmount) / (lStockQuantity + lOldQuantity), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf lStockQuantity <> 0 Then
                        lMoneyUnit = Math.Round(lStockAmount / lStockQuantity, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
            ElseIf lStockQuantity2 + lOldQuantity2 <> 0 Then
                If lOldAmount <> 0 And lOldQuantity2 <> 0 Then
                    lMoneyUnit = Math.Round((lStockAmount + lOldAmount) / (lStockQuantity2 + lOldQuantity2), mIntDigit_Price, MidpointRounding.AwayFromZero)
                ElseIf lStockQuantity2 <> 0 Then
                    lMoneyUnit = Math.Round(lStockAmount / lStockQuantity2, mIntDigit_Price, MidpointRounding.AwayFromZero)
                End If
            End If
        ElseIf (dr.Cells(clnDonViTinh.Name).Value & String.Empty) = lProduct.UnitID Then
            If lStockQuantity <> 0 Then
                lMoneyUnit = Math.Round(lStockAmount / lStockQuantity, mIntDigit_Price, MidpointRounding.AwayFromZero)
            End If
        ElseIf lStockQuantity2 <> 0 Then
            lMoneyUnit = Math.Round(lStockAmount / lStockQuantity2, mIntDigit_Price, MidpointRounding.AwayFromZero)
        End If

        lMoneyInPut = 0
        ' The amount always multiplies by clnSoLuong, whatever unit was chosen, e.g. 106.67 × 3 =
        ' 320.01.
        lMoneyInPut = Math.Round(lMoneyUnit * lQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
        dr.Cells(clnDonGia.Name).Value = mFormatNumber(lMoneyUnit, mIntDigit_Price)
        dr.Cells(clnThanhTien.Name).Value = mFormatNumber(lMoneyInPut, mIntDigit_Amount)

        lRowQuantity = mGetNumberDouble(dr.Cells(clnSoLuong.Name).Value)
        lRowQuantity2 = mGetNumberDouble(dr.Cells(clnSoLuong2.Name).Value)
        ' The first unit column is checked before the second; if neither matches with a nonzero
        ' quantity, the figure is 0.
        If ((dr.Cells(clnDonViTinh.Name).Value & String.Empty).ToString.ToUpper = "DVT1" Or (dr.Cells(clnDonViTinh.Name).Value & String.Empty).ToString.ToUpper = "DVT2") And lRowQuantity <> 0 Then
            mSumIN_QuantityProduct = Math.Round(lMoneyInPut / lRowQuantity, mIntDigit_Price, MidpointRounding.AwayFromZero)
        ElseIf ((dr.Cells(clnDonViTinh2.Name).Value & String.Empty).ToString.ToUpper = "DVT1" Or (dr.Cells(clnDonViTinh2.Name).Value & String.Empty).ToString.ToUpper = "DVT2") And lRowQuantity2 <> 0 Then
            mSumIN_QuantityProduct = Math.Round(lMoneyInPut / lRowQuantity2, mIntDigit_Price, MidpointRounding.AwayFromZero)
        Else
            mSumIN_QuantityProduct = 0
        End If

        Dim r As DataGridViewRow
        ' Rows whose units match neither branch keep their previous price and amount.
        For Each r In grdPhuPhi.Rows
            lRowQuantity = mGetNumberDouble(r.Cells(clnPP_SoLuong.Name).Value)
            lRowQuantity2 = mGetNumberDouble(r.Cells(clnPP_SoLuong2.Name).Value)
            If (r.Cells(clnPP_DonViTinh.Name).Value & String.Empty).ToString.ToUpper = "DVT1" Or (r.Cells(clnPP_DonViTinh.Name).Value & String.Empty).ToString.ToUpper = "DVT2" Then
                r.Cells(clnPP_DonGia.Name).Value = mFormatNumber(mSumIN_QuantityProduct, mIntDigit_Price)
                r.Cells(clnPP_ThanhTien.Name).Value = mFormatNumber(Math.Round(mSumIN_QuantityProduct * lRowQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero), mIntDigit_Amount)
            ElseIf ((r.Cells(clnPP_DonViTinh2.Name).Value & String.Empty).ToString.ToUpper = "DVT1" Or (r.Cells(clnPP_DonViTinh2.Name).Value & String.Empty).ToString.ToUpper = "DVT2") And lRowQuantity <> 0 Then
                ' The amount comes from the second quantity, and the price is that amount per
                ' first quantity. E.g. a figure of 50 with qty2 4 and qty 2 gives amount 200 and
                ' price 100.
                lMoneyInPut = Math.Round(mSumIN_QuantityProduct * lRowQuantity2, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                r.Cells(clnPP_DonGia.Name).Value = mFormatNumber(Math.Round(lMoneyInPut / lRowQuantity, mIntDigit_Price, MidpointRounding.AwayFromZero), mIntDigit_Price)
                r.Cells(clnPP_ThanhTien.Name).Value = mFormatNumber(lMoneyInPut, mIntDigit_Amount)
            End If
        Next
    End Sub
#End Region

End Class
