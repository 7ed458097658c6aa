' Loads a quotation's lines into the order form's detail table and grid, and handles a few form
' events. GetQoutationData clears mDetailTable, copies each quotation detail row column by column,
' appends one empty row and calls DgvPreview. GetPiecesDetail then walks mDetailTable by index and
' changes grdDetail rows at the same index, so it relies on both listing rows in the same order.
' AddRow inserts a blank line above the current grid row on the detail tab.
Imports SMmodule.SMmodule
Imports EntityTier
Imports BussinessTier
Partial Public Class frmOrder
    Inherits Form
    Private mIsFullPay As String
    Private mTaxCode As String
    Private mDetailTable As DataTable
    Private Sub GetQoutationData(ByVal id As String)
        mDetailTable.Rows.Clear()
        Dim row, newRow As DataRow
        Dim quotationDetailTable As DataTable
        quotationDetailTable = QuotationDetailBus.ListByQuotationID(id)
        Dim defauleStoreID As String
        defauleStoreID = String.Empty
        ' Prefers the store marked as default, falls back to the first listed store, and stays
        ' empty when there is no store.
        If StoreBus.GetItemDefault IsNot Nothing Then
            defauleStoreID = StoreBus.GetItemDefault.ID
        Else
            If StoreBus.GetListArr.Count >= 1 Then
                defauleStoreID = CType(StoreBus.GetListArr()(0), StoreEntity).ID
            End If
        End If
        For Each row In quotationDetailTable.Rows
            newRow = mDetailTable.NewRow
            ' Values are copied by grid column name, so the quotation detail table must have
            ' columns with exactly these names.
            newRow(colID.Name) = row(colID.Name)
            newRow(colItemID.Name) = row(colItemID.Name)
            newRow(colItemIDName.Name) = row(colItemIDName.Name)
            newRow(colPackage.Name) = row(colPackage.Name)
            newRow(colStoreID.Name) = row(colStoreID.Name)
            newRow(colPackageQuantity.Name) = row(colPackageQuantity.Name)
            newRow(colBarCode.Name) = row(colBarCode.Name)
            newRow(colQuantity.Name) = row(colQuantity.Name)
            newRow(colUnitPrice.Name) = row(colUnitPrice.Name)
            newRow(colVAT.Name) = row(colVAT.Name)
            newRow(CInterestCutRate.Name) = row(CInterestCutRate.Name)
            newRow(colUnit.Name) = row(colUnit.Name)
            newRow(colAmount.Name) = row(colAmount.Name)
            newRow(colAmountByVND.Name) = row(colAmountByVND.Name)
            newRow(colQuotationDetailNote.Name) = row(colQuotationDetailNote.Name)
            mDetailTable.Rows.Add(newRow)
        Next
        ' Appends one empty row after the copied lines.
        newRow = mDetailTable.NewRow
        mDetailTable.Rows.Add(newRow)
        DgvPreview()
    End Sub
    Private Sub HandselectWholeBuy(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkIsGetBuyWhole.Checked Then
            chkIsGetPieceBuy.Checked = False
        End If
    End Sub
    Private Sub HandleSelectTaxChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Keeps the last four characters of the tax text; Right returns the whole text when it is
        ' shorter than four.
        mTaxCode = Microsoft.VisualBasic.Right(TxtTax.Text, 4)
    End Sub
    Private Sub GetPiecesDetail()
        Dim detailRow As DataRow
        Dim pieceTable, shipTable As DataTable
        Dim row As Integer
        row = 0
        ' An index loop is used because the same index addresses both mDetailTable.Rows and
        ' grdDetail.Rows.
        For row = 0 To mDetailTable.Rows.Count() - 1
            detailRow = mDetailTable.Rows(row)
            ' Appending String.Empty turns DBNull into an empty string, so rows without an item,
            ' such as the empty last row, are skipped.
            If detailRow(colItemID.Name) & String.Empty = String.Empty Then
                Continue For
            End If
            pieceTable = QuotationDetail2Bus.ListByQuotationDetailID(detailRow(colID.Name) & String.Empty)
            If pieceTable.Rows.Count > 0 Then
                ' Each detail row that has quotation pieces gets its own table, filled with the
                ' item, quantity and package of each piece.
                shipTable = OrderDetail2Bus.ListByOrderDetailID(String.Empty)
                Dim shipRow, pieceRow As DataRow
                For Each pieceRow In pieceTable.Rows
                    shipRow = shipTable.NewRow()
                    shipRow(colItemID2.Name) = pieceRow(colItemID2.Name)
                    shipRow(colOrderQTY.Name) = pieceRow(colOrderQTY.Name)
                    shipRow(colPackage2.Name) = pieceRow(colPackage2.Name)
                    shipTable.Rows.Add(shipRow)
                Next
                ' The table is stored in the grid row's Tag, the options cell is set to
                ' ChitietText, and the store cell is locked.
                grdDetail.Rows(row).Tag = shipTable
                grdDetail.Rows(row).Cells(colOptions.Name).Value = ChitietText
                grdDetail.Rows(row).Cells(colStoreID.Name).ReadOnly = True
            End If

        Next
    End Sub
    Private Sub HandleChoiceCustomNameDefault(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mIsFullPay.ToUpper = "INDETERMINATE" Then
            Exit Sub
        End If
        AddRow()
    End Sub
    Private Sub AddRow()
        Try
            Dim strTab As String = tabMng.SelectedTab.Name
            Dim lstrTabName As String = strTab.ToLower()
            If lstrTabName = pageDetail.Name.ToLower AndAlso grdDetail.CurrentCell IsNot Nothing Then
                ' On row 0 nothing is inserted, and Return also skips DgvPreview.
                If grdDetail.CurrentCell.RowIndex = 0 Then
                    Return
                End If
                Dim rowIndex As Object
                rowIndex = grdDetail.CurrentCell.RowIndex
                ' Inserting at the current index places the blank row above the current one; for
                ' example, with row 3 current, the new row takes index 3, the old row moves to 4,
                ' and the cursor stays on 3.
                mDetailTable.Rows.InsertAt(mDetailTable.NewRow(), CInt(rowIndex))
                grdDetail.Rows(CInt(rowIndex)).Cells(0).Selected = True
                grdDetail.CurrentCell = grdDetail.Rows(CInt(rowIndex)).Cells(0)
                grdDetail.Refresh()
            End If
            DgvPreview()
        Catch ex As Exception
            ' Exceptions are shown through mShowException and not rethrown.
            mShowException(ex)
        End Try
    End Sub
End Class
