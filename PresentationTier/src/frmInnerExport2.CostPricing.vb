' Prices an inner-export row at average stock cost and spreads the result onto the detail grid;
' the remaining handlers keep the grids and text boxes in step. fcu looks up the product and a
' stock cost row for the warehouse, unit and date. It turns those into a unit price and an amount
' on the export row, then derives a per-unit figure into fcs and copies it into each matching
' detail row. fej checks the mode held in fbt before calling fdl, which inserts a blank row into
' fco at the export grid's current row. fei rebuilds the autocomplete list from the export grid.
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports SMmodule

Partial Public Class frmInnerExport2
    ''' <summary>
    ''' Mode value compared against fixed strings; it decides whether fej may insert rows and
    ''' whether fcu folds a saved detail's figures into the average.
    ''' </summary>
    Private fbt As String
    ''' <summary>
    ''' Rows are inserted here at dtgExport's current index, so its row order is expected to match
    ''' that grid's.
    ''' </summary>
    Private fco As DataTable
    ''' <summary>
    ''' Per-unit figure left by the last fcu call and applied to every detail row whose unit columns
    ''' match.
    ''' </summary>
    Private fcs As Double
    ''' <summary>
    ''' Replaced with a new collection each time fei runs on the export tab, so earlier entries
    ''' never carry over.
    ''' </summary>
    Private fct As AutoCompleteStringCollection

    Private Sub fei(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim gridRow As DataGridViewRow

        If tabCtr.SelectedTab.Name = tpExport.Name Then
            fct = New AutoCompleteStringCollection
            For Each gridRow In dtgExport.Rows
                ' Appending String.Empty turns Nothing or DBNull into "" so blank cells are
                ' skipped; repeated values are added once per row.
                If gridRow.Cells(Me.fdn.Name).Value & String.Empty <> String.Empty Then
                    fct.Add(gridRow.Cells(Me.fdn.Name).Value & String.Empty)
                End If
            Next
        End If

    End Sub

    Private Sub fej(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' In one mode no row is inserted and fdl is never reached.
        If Me.fbt.ToUpper = g.ax(736423642) Then Exit Sub
        fdl()
    End Sub

    Private Sub fdl()
        Try
            Dim tabName As String = tabCtr.SelectedTab.Name
            Select Case tabName.ToLower
                Case tpExportDetail.Name.ToLower, Me.tpExport.Name.ToLower
                    If dtgExport.CurrentCell IsNot Nothing Then
                        ' Row 0 is excluded, so nothing can be inserted above the first row.
                        If dtgExport.CurrentCell.RowIndex = 0 Then Exit Sub
                        Dim rowIndex As Object = dtgExport.CurrentCell.RowIndex
                        ' InsertAt puts the blank row before the current one, pushing the current
                        ' row down one place.
                        Me.fco.Rows.InsertAt(Me.fco.NewRow(), rowIndex)
                        dtgExport.Rows(rowIndex).Cells(0).Selected = True
                        ' Moves the cursor onto the new blank row, which now sits at the old
                        ' index.
                        dtgExport.CurrentCell = dtgExport.Rows(rowIndex).Cells(0)
                        dtgExport.Refresh()
                    End If
            End Select
            ' Runs after any insert, and also when another tab is selected and nothing was
            ' inserted.
            fdc()
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub

    Private Sub fcu(ByVal warehouseID As String, ByVal productKey As String, ByVal row As System.Windows.Forms.DataGridViewRow)
        Dim quantity As Double = SMmodule.mGetNumberDouble(row.Cells(Me.fef.Name).Value)

        Dim product As EntityTier.ProductEntity = BussinessTier.ProductBus.GetItemByKey(productKey)

        Dim stockQuantity2 As Double = 0, stockAmount As Double
        Dim stockQuantity As Double = 0, unitPrice As Double = 0

        Dim costRow As DataRow = BussinessTier.GlobalBus.GetUnitCostPrice(warehouseID, product.ID, row.Cells(Me.fdb.Name).Value & String.Empty, Me.txtNgay.Text)


        ' Only warns; the price calculation continues regardless.
        If row.Cells(Me.fdd.Name).Value & String.Empty = product.UnitID And quantity <> 0 And SMmodule.mGetNumberDouble(row.Cells(Me.feb.Name).Value) = 0 Then
            SMmodule.mShowMessage(String.Empty, g.ax(736419948), g.ax(736398279), SMmodule.SMmodule.mStrCaptionMessage)
        End If
        ' If the cost row's unit differs from the product's base unit, the two quantity columns
        ' are swapped so stockQuantity is always in base units.
        If costRow(g.ax(736425062)) & String.Empty = product.UnitID Then
            stockQuantity = IIf(costRow(g.ax(736426875)) & String.Empty = String.Empty, g.ax(736420043), costRow(g.ax(736426875)))
            stockQuantity2 = IIf(costRow(g.ax(736426955)) & String.Empty = String.Empty, g.ax(736420043), costRow(g.ax(736426955)))
        Else
            stockQuantity = IIf(costRow(g.ax(736426955)) & String.Empty = String.Empty, g.ax(736420043), costRow(g.ax(736426955)))
            stockQuantity2 = IIf(costRow(g.ax(736426875)) & String.Empty = String.Empty, g.ax(736420043), costRow(g.ax(736426875)))
        End If
        stockAmount = IIf(costRow(g.ax(736426775)) & String.Empty = String.Empty, g.ax(736420043), costRow(g.ax(736426775)))
        Dim rowQuantity As Double, rowQuantity2 As Double
        ' In this mode the row's previously saved quantity and amount are added back to stock
        ' before averaging. Example: stock 900 over 8, saved 300 over 2, gives (900+300)/(8+2) =
        ' 120 rather than 112.5.
        If Me.fbt = g.ax(736421660) Then
            Dim oldDetail As EntityTier.InnerExportDetailEntity
            Dim oldQuantity As Double = 0, oldQuantity2 As Double = 0, oldAmount As Double = 0
            If row.Cells(Me.ffa.Name).Value & String.Empty <> String.Empty Then
                oldDetail = BussinessTier.InnerExportDetailBus.GetItemByKey(row.Cells(Me.ffa.Name).Value & String.Empty)
                ' The saved quantities are swapped the same way as the stock ones, so both sides
                ' use the same unit.
                If oldDetail.UnitID = product.UnitID Then
                    oldQuantity = oldDetail.Quantity
                    oldQuantity2 = oldDetail.Quantity2
                Else
                    oldQuantity = oldDetail.Quantity2
                    oldQuantity2 = oldDetail.Quantity
                End If
                oldAmount = oldDetail.Amount
            End If

            If row.Cells(Me.fbc.Name).Value & String.Empty = product.UnitID Then
                If stockQuantity + oldQuantity <> 0 Then
                    ' If the saved amount or saved quantity is zero, only stock is averaged; if
                    ' stock quantity is zero too, unitPrice stays 0.
                    If oldAmount <> 0 And oldQuantity <> 0 Then
                        unitPrice = System.Math.Round((stockAmount + oldAmount) / (stockQuantity + oldQuantity), SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf stockQuantity <> 0 Then
                        unitPrice = System.Math.Round(stockAmount / stockQuantity, SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
            Else
                If stockQuantity2 + oldQuantity2 <> 0 Then
                    If oldAmount <> 0 And oldQuantity2 <> 0 Then
                        unitPrice = System.Math.Round((stockAmount + oldAmount) / (stockQuantity2 + oldQuantity2), SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero)
                    ElseIf stockQuantity2 <> 0 Then
                        unitPrice = System.Math.Round(stockAmount / stockQuantity2, SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                End If
            End If
        Else
            If row.Cells(Me.fbc.Name).Value & String.Empty = product.UnitID Then
                If stockQuantity <> 0 Then
                    unitPrice = System.Math.Round(stockAmount / stockQuantity, SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero)
                End If
            Else
                If stockQuantity2 <> 0 Then
                    unitPrice = System.Math.Round(stockAmount / stockQuantity2, SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero)
                End If
            End If
        End If
        Dim amount As Double = 0
        ' Example: unitPrice 120 and quantity 3 give 360, rounded to the amount digit count.
        amount = System.Math.Round(unitPrice * quantity, SMmodule.SMmodule.mIntDigit_Amount, MidpointRounding.AwayFromZero)
        row.Cells(Me.ffb.Name).Value = SMmodule.mFormatNumber(unitPrice, SMmodule.SMmodule.mIntDigit_Price)
        row.Cells(Me.ffc.Name).Value = SMmodule.mFormatNumber(amount, SMmodule.SMmodule.mIntDigit_Amount)

        rowQuantity = SMmodule.mGetNumberDouble(row.Cells(Me.fef.Name).Value)
        rowQuantity2 = SMmodule.mGetNumberDouble(row.Cells(Me.feb.Name).Value)

        ' fcs is the amount divided by whichever quantity goes with the unit column that matches
        ' one of two fixed values; if neither matches, or that quantity is 0, it is 0.
        If ((row.Cells(Me.fbc.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(Me.fbc.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And rowQuantity <> 0 Then
            fcs = System.Math.Round(amount / rowQuantity, SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero)
        ElseIf ((row.Cells(Me.fdd.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (row.Cells(Me.fdd.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And rowQuantity2 <> 0 Then
            fcs = System.Math.Round(amount / rowQuantity2, SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero)
        Else
            fcs = 0
        End If

        Dim detailRow As DataGridViewRow
        ' Detail rows whose unit cells match neither value keep their existing price and amount.
        For Each detailRow In dtgExportDetail.Rows
            rowQuantity = SMmodule.mGetNumberDouble(detailRow.Cells(faz.Name).Value)
            rowQuantity2 = SMmodule.mGetNumberDouble(detailRow.Cells(fba.Name).Value)
            If (detailRow.Cells(fca.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (detailRow.Cells(fca.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594) Then
                detailRow.Cells(fce.Name).Value = SMmodule.mFormatNumber(fcs, SMmodule.SMmodule.mIntDigit_Price)
                detailRow.Cells(fcc.Name).Value = SMmodule.mFormatNumber(System.Math.Round(fcs * rowQuantity, SMmodule.SMmodule.mIntDigit_Amount, MidpointRounding.AwayFromZero), SMmodule.SMmodule.mIntDigit_Amount)
            ElseIf ((detailRow.Cells(fcb.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397621) Or (detailRow.Cells(fcb.Name).Value & String.Empty).ToString.ToUpper = g.ax(736397594)) And rowQuantity <> 0 Then
                ' Reuses the local amount, overwriting the export row's value, which has already
                ' been written to the grid.
                amount = System.Math.Round(fcs * rowQuantity2, SMmodule.SMmodule.mIntDigit_Amount, MidpointRounding.AwayFromZero)
                detailRow.Cells(fce.Name).Value = SMmodule.mFormatNumber(System.Math.Round(amount / rowQuantity, SMmodule.SMmodule.mIntDigit_Price, MidpointRounding.AwayFromZero), SMmodule.SMmodule.mIntDigit_Price)
                detailRow.Cells(fcc.Name).Value = SMmodule.mFormatNumber(amount, SMmodule.SMmodule.mIntDigit_Amount)
            End If
        Next
    End Sub

    Private Sub fek(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Highlights the first two characters so the next keystrokes replace them.
        Me.txtNgay.Select(0, 2)
    End Sub

    Private Sub fel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same two-character selection for this text box.
        Me.txtNujoo.Select(0, 2)
    End Sub

End Class
