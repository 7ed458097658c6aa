' Prices stock leaving a warehouse on a transfer form and adds blank rows to the master grid.
' mCalculateAmount reads one grid row and fetches the warehouse's stock quantity and value as of
' the form's export date. When the transfer type is SMVT it also adds in the linked transfer
' detail's figures. It then writes a rounded average unit price and a line amount back into the
' row. CommitCurEdit checks mstrTypeTransfer and hands off to ProcessKeyPreview, which inserts
' into dtbDataSrc and then calls CalTotal.
Imports EntityTier
Imports SMmodule.SMmodule

Partial Public Class frmExportTransfer
    Inherits System.Windows.Forms.Form

#Region "Define variable"
    ''' <summary>
    ''' Transfer type code: SMVT adds the linked transfer detail into the price, and a value equal
    ''' to mstrEmpty after upper-casing makes CommitCurEdit do nothing.
    ''' </summary>
    Private mstrTypeTransfer As String
    ''' <summary>
    ''' Table behind the master grid; ProcessKeyPreview inserts into it at the grid's current row
    ''' index.
    ''' </summary>
    Private dtbDataSrc As DataTable
    ''' <summary>
    ''' Writes its result into the row's colUnitPrice and colAmount cells; the warehouse, product
    ''' and batch pick the stock record.
    ''' </summary>
    Private Sub mCalculateAmount(ByVal pstrWarehouseID As String, ByVal strProductID As String, ByVal DataRowIndex As DataGridViewRow)
        Dim decQuantity As Double = mGetNumberDouble(DataRowIndex.Cells(colQuantity.Name).Value)
        Dim objProduct As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(strProductID)

        ' tinh gia kho tu kho chuyen den
        Dim dcmDestinationQuantity1 As Double = 0, dcmDestinationQuantity2 As Double = 0
        Dim dcmAmountDest As Double = 0
        Dim dtbInfo As DataRow
        Dim dcmDestUnitPrice1 As Double = 0
        dcmAmountDest = 0
        ' Stock record as of dtExDate; its quantities and amount are the destination figures used
        ' by every pricing branch below.
        dtbInfo = BussinessTier.GlobalBus.GetUnitCostPrice(pstrWarehouseID,
                                                  objProduct.ID,
                                                  DataRowIndex.Cells(colBatchID.Name).Value & String.Empty,
                                                  dtExDate.Text)
        ' Only shows a warning; the price is still calculated.
        If (DataRowIndex.Cells(colUnitID2.Name).Value & String.Empty = objProduct.UnitID) And decQuantity <> 0 And mGetNumberDouble(DataRowIndex.Cells(colQuantity2.Name).Value) = 0 Then
            mShowMessage(String.Empty, "Chỉ cho phép nhiều đơn vị tính khi số lượng là 0", "Only allow duplicate unit quantity is zero", mStrCaptionMessage)
        End If

        ' When the stock row is not in the product's unit, Quantity2 and Quantity1 are read into the
        ' slots swapped; blank values count as 0.
        If dtbInfo(mClnUnitID) & String.Empty <> objProduct.UnitID Then
            dcmDestinationQuantity1 = IIf(dtbInfo(mClnQuantity2) & String.Empty = String.Empty, 0, dtbInfo(mClnQuantity2))
            dcmDestinationQuantity2 = IIf(dtbInfo(mClnQuantity1) & String.Empty = String.Empty, 0, dtbInfo(mClnQuantity1))
        Else
            dcmDestinationQuantity1 = IIf(dtbInfo(mClnQuantity1) & String.Empty = String.Empty, 0, dtbInfo(mClnQuantity1))
            dcmDestinationQuantity2 = IIf(dtbInfo(mClnQuantity2) & String.Empty = String.Empty, 0, dtbInfo(mClnQuantity2))
        End If
        ' Total stock value; the unit price divides it by the quantity in the row's unit.
        dcmAmountDest = IIf(dtbInfo(mClnAmount) & String.Empty = String.Empty, 0, dtbInfo(mClnAmount))
        ' tinh gia xuat kho
        If mstrTypeTransfer = SMVT Then
            Dim objInfo As EntityTier.StockTransferDetailEntity
            Dim dcmSourceQty1 As Double = 0, dcmSourceQty2 As Double = 0, dcmSourceAmount As Double = 0 ' tinh gia xuat kho
            ' With no linked detail in colSTID, the source figures stay 0 and the pooled branch
            ' reduces to the destination-only average.
            If DataRowIndex.Cells(colSTID.Name).Value & String.Empty <> String.Empty Then
                objInfo = BussinessTier.StockTransferDetailBus.GetItemByKey(
                    DataRowIndex.Cells(colSTID.Name).Value)

                ' Puts the detail's quantities in the same slots as the stock record's, so slot 1
                ' holds the product's own unit.
                If objInfo.UnitID = objProduct.UnitID Then
                    dcmSourceQty1 = objInfo.Quantity
                    dcmSourceQty2 = objInfo.Quantity2
                Else
                    dcmSourceQty1 = objInfo.Quantity2
                    dcmSourceQty2 = objInfo.Quantity
                End If
                dcmSourceAmount = objInfo.Amount
            End If

            ' The row's unit picks the quantity pair. Example: stock value 1000 for 10 plus source
            ' value 500 for 5 gives (1000+500)/(10+5)=100; a source with zero value or zero
            ' quantity falls back to 1000/10.
            If (DataRowIndex.Cells(colUnitID.Name).Value & String.Empty) = objProduct.UnitID Then
                If (dcmDestinationQuantity1 + dcmSourceQty1) <> 0 Then
                    If dcmSourceAmount <> 0 And dcmSourceQty1 <> 0 Then
                        dcmDestUnitPrice1 = Math.Round((dcmAmountDest + dcmSourceAmount) / (dcmDestinationQuantity1 + dcmSourceQty1), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf dcmDestinationQuantity1 <> 0 Then
                        dcmDestUnitPrice1 = Math.Round(dcmAmountDest / dcmDestinationQuantity1, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
                ' Rows in the product's unit are priced against colQuantity, other rows against
                ' colQuantity2.
                decQuantity = mGetNumberDouble(DataRowIndex.Cells(colQuantity.Name).Value)

            Else
                If (dcmDestinationQuantity2 + dcmSourceQty2) <> 0 Then
                    If dcmSourceAmount <> 0 And dcmSourceQty2 <> 0 Then
                        dcmDestUnitPrice1 = Math.Round((dcmAmountDest + dcmSourceAmount) / (dcmDestinationQuantity2 + dcmSourceQty2), mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf dcmDestinationQuantity2 <> 0 Then
                        dcmDestUnitPrice1 = Math.Round(dcmAmountDest / dcmDestinationQuantity2, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
                decQuantity = mGetNumberDouble(DataRowIndex.Cells(colQuantity2.Name).Value)

            End If
        Else
            ' Without SMVT only the destination stock is averaged, and a zero quantity leaves the
            ' price at 0.
            If (DataRowIndex.Cells(colUnitID.Name).Value & String.Empty) = objProduct.UnitID Then
                If dcmDestinationQuantity1 <> 0 Then
                    dcmDestUnitPrice1 = Math.Round(dcmAmountDest / dcmDestinationQuantity1, mIntDigit_Price, MidpointRounding.AwayFromZero)
                End If
                decQuantity = mGetNumberDouble(DataRowIndex.Cells(colQuantity.Name).Value)

            Else
                If dcmDestinationQuantity2 <> 0 Then
                    dcmDestUnitPrice1 = Math.Round(dcmAmountDest / dcmDestinationQuantity2, mIntDigit_Price, MidpointRounding.AwayFromZero)
                End If
                decQuantity = mGetNumberDouble(DataRowIndex.Cells(colQuantity2.Name).Value)

            End If
        End If

        Dim decTotalAmount As Double = 0
        ' Example: price 100 times quantity 3 gives 300, rounded to mIntDigit_Amount places; a
        ' price of 0 always gives 0.
        decTotalAmount = Math.Round(dcmDestUnitPrice1 * decQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)


        ' Both cells are overwritten on every call, replacing anything typed into them.
        DataRowIndex.Cells(colUnitPrice.Name).Value = mFormatNumber(dcmDestUnitPrice1, mIntDigit_Price)
        DataRowIndex.Cells(colAmount.Name).Value = mFormatNumber(decTotalAmount, mIntDigit_Amount)

    End Sub
    Private Sub CommitCurEdit(sender As Object, e As System.EventArgs)
        ' Does nothing until a transfer type is set.
        If mstrTypeTransfer.ToUpper = mstrEmpty Then
            Exit Sub
        End If
        ProcessKeyPreview()
    End Sub
    ''' <summary>
    ''' Acts only while the master tab is selected; on any other tab it just calls CalTotal.
    ''' </summary>
    Private Sub ProcessKeyPreview()
        Try
            Dim k As String = tabMaster.SelectedTab.Name
            Select Case k.ToLower
                Case tpgMaster.Name.ToLower
                    If dgvMaster.CurrentCell Is Nothing Then
                        Exit Select
                    End If
                    ' The first row gets no insertion, and this Exit Sub also skips CalTotal,
                    ' while the no-current-cell case above still reaches it.
                    If dgvMaster.CurrentCell.RowIndex = 0 Then Exit Sub
                    Dim i = dgvMaster.CurrentCell.RowIndex
                    ' The blank row pushes the current row down, and the selection moves to its
                    ' first cell.
                    dtbDataSrc.Rows.InsertAt(dtbDataSrc.NewRow, i)
                    dgvMaster.Rows(i).Cells(0).Selected = True
                    dgvMaster.CurrentCell = dgvMaster.Rows(i).Cells(0)
                    dgvMaster.Refresh()
            End Select
            ' Runs after any insertion; any exception in this method goes to mShowException
            ' instead of propagating.
            CalTotal()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region


End Class
