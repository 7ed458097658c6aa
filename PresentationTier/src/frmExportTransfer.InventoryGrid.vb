' Reacts to edits on the transfer form. A change of execute date is checked against closed periods
' and, in add mode, produces a new voucher number. A voucher search loads the chosen record and
' moves cza to its place in czl. Grid edits reach ProcessCellValue with a column name; it fills
' product, unit, store and quantity cells from the business layer and opens a choice dialog
' whenever a typed code is unknown. Quantity and price edits rewrite the row's amount cell, and
' CalAmount then sums that cell over every row into txtQuantity.
Imports System.io.file

Imports SMmodule.SMmodule
Imports UserCtr

Imports EntityTier
Imports BussinessTier

Imports Protect

Partial Public Class frmExportTransfer
    Inherits System.Windows.Forms.Form

#Region "Region Property"
    ''' <summary>
    ''' Compared with the mode values: equal to the view value, the date, delete-row and tab
    ''' handlers return at once; equal to the add value, a date change renumbers the voucher.
    ''' </summary>
    Private cyw As String
    ''' <summary>
    ''' Number from GetNewNumberStockTransfer, placed last in the voucher text; it is fetched again
    ''' on every date change in add mode.
    ''' </summary>
    Private cyx As String
    ''' <summary>
    ''' ID returned by the voucher search, loaded through LoadInfo and then looked up in czl.
    ''' </summary>
    Private cyy As String
    ''' <summary>
    ''' Index of cyy within czl, set by the search; it keeps its old value when no entry of czl has
    ''' that ID.
    ''' </summary>
    Private cza As Integer
    ''' <summary>
    ''' Passed as the second argument of GetNewNumberStockTransfer, after czk.
    ''' </summary>
    Private czj As Integer
    Private czk As Integer
    ''' <summary>
    ''' Holds StockTransferEntity items; the search walks it to find the loaded ID.
    ''' </summary>
    Private czl As ArrayList
    ''' <summary>
    ''' Rows here are removed by the grid's current row index, so grid rows and table rows must stay
    ''' in the same order.
    ''' </summary>
    Private czo As DataTable
    ''' <summary>
    ''' Written first in the voucher text, ahead of the date part and cyx.
    ''' </summary>
    Private czq As String

#End Region
#Region "Region EventHandler"

    Private Sub OnExecuteDateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objDate As CloseDateEntity
        ' In view mode the date is not validated and the voucher is not renumbered.
        If cyw = g.ax(736423642) Then Return 'mode view
        If txtExecuteDate.Text.Trim = String.Empty Then
            mShowMessage(g.ax(736397568), g.ax(736419948), g.ax(736397813), g.ax(736413063))
            txtExecuteDate.Focus()
            Return
        End If
        Dim objCheck As New Protect.KeyNew
        objCheck.testOK(txtExecuteDate.Text)
        ' Text that is not a date is refused the same way, before CDate below could raise.
        If Not IsDate(txtExecuteDate.Text) Then
            mShowMessage(g.ax(736397568), g.ax(736419948), g.ax(736397813), g.ax(736413063))
            txtExecuteDate.Focus()
            Return
        End If
        If cyw = g.ax(736421666) Then 'mode Add
            ' GetItemByKey may return Nothing when the date has no close record; that case counts
            ' as open.
            objDate = CloseDateBus.GetItemByKey(CDate(txtExecuteDate.Text))
            If Not objDate Is Nothing AndAlso objDate.IsClosed Then
                ' A closed date is replaced by the next day, e.g. a closed date D becomes D plus
                ' one, and the voucher below is built from that new date.
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) & _
                    objDate.Date.ToString(g.ax(736422815)) & g.ax(736419983), mStrCaptionMessage)
                ' Locking Transaction Period
                txtExecuteDate.Text = objDate.Date.AddDays(1).ToString(g.ax(736422815))
                txtExecuteDate.Focus()
            End If
            ' Runs on every date change in add mode, so the number and the voucher text follow the
            ' latest date.
            cyx = StockTransferBus.GetNewNumberStockTransfer(czk, czj)
            ' Voucher text is czq, a separator, the date formatted and stripped of one substring,
            ' then cyx; CDate is safe here because IsDate passed above.
            txtVoucher.Text = czq & g.ax(736421853) & CDate(txtExecuteDate.Text).ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & cyx
        End If
    End Sub

    Private Sub OnSearchVoucher(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The search is limited to the month and year of dtpSearch, with -1 as its second
        ' argument.
        Dim objForm As New frmSearchVoucher(g.ax(736396321), -1, dtpSearch.Value.Month, dtpSearch.Value.Year)
        mShowFromDialog(objForm)
        ' An empty retID means the dialog gave no voucher, and nothing is reloaded.
        If objForm.retID <> String.Empty Then
            cyy = objForm.retID
            LoadInfo(cyy)
            Dim objTransfer As StockTransferEntity
            ' IndexOf is called on the matched entry, so cza gets the index of the first element
            ' equal to it.
            For Each objTransfer In czl
                If objTransfer.ID = cyy Then
                    cza = czl.IndexOf(objTransfer)
                    Exit For
                End If
            Next
            DisplayData()
        End If
    End Sub

    Private Sub OnDeleteRow(ByVal sender As Object, ByVal e As System.EventArgs)
        If cyw.ToUpper = g.ax(736423642) Then Return 'mode view
        If dgvInventory.Focused Then
            ' The grid's last row is never deleted, and nothing is deleted unless the grid itself
            ' has focus.
            If Not dgvInventory.CurrentCell Is Nothing AndAlso dgvInventory.CurrentCell.RowIndex <> dgvInventory.RowCount - 1 Then
                If (mShowMessage(g.ax(736425201), g.ax(736420190), String.Empty, String.Empty) = System.Windows.Forms.DialogResult.Yes) Then
                    ' The bound check keeps RemoveAt from failing when the grid shows more rows
                    ' than czo holds.
                    If dgvInventory.CurrentCell.RowIndex < czo.Rows.Count Then
                        czo.Rows.RemoveAt(dgvInventory.CurrentCell.RowIndex)
                    End If
                End If
            End If
        End If
        ' The total is recomputed on every path except view mode, even when no row was removed.
        CalAmount()
    End Sub

    Private Sub OnTabAfter(ByVal sender As Object, ByVal e As System.EventArgs)
        If cyw.ToUpper = g.ax(736423642) Then Return 'mode view
        CheckTabAfterE()
    End Sub
#End Region
#Region "Region EventMenthodDgv"
    ''' <summary>
    ''' e is a column name; the Select matches it without regard to case, and any error in a branch
    ''' is shown through mShowException rather than raised to the grid.
    ''' </summary>
    Private Sub ProcessCellValue(ByVal e As String)
        Dim objRow As DataGridViewRow
        Dim strTemp As String
        Dim strTemp2 As String
        Dim strUnitID As String
        Dim dblQuantity As Double
        Dim objProduct As ProductEntity
        Try
            Dim dblCheck As Double
            Dim dbl As Double = 0.0
            Dim dblN As Double = 0.0
            objRow = dgvInventory.CurrentRow

            Dim CurrentModule As String = g.ax(736425043)
            Select Case e.ToLower
                Case colProduct.Name.ToLower
                    ' Product
                    strTemp = CStr(objRow.Cells(e).Value & String.Empty)
                    If strTemp.Trim = String.Empty Then Exit Select

                    ' Existence is checked on the upper-cased code, but the lookup below uses the
                    ' code as typed or as returned by the dialog.
                    If Not ProductBus.isExist(strTemp.ToUpper) Then
                        Dim frm As New frmProductChoice(CurrentModule)
                        mShowFromDialog(frm)
                        strTemp = frm.retProductID
                        ' Cancelling the product choice clears the product cell and the four cells
                        ' named below, so no part of the old row is left behind.
                        If strTemp = String.Empty Then
                            objRow.Cells(e).Value = strTemp
                            objRow.Cells(g.ax(736426174)).Value = String.Empty
                            objRow.Cells(g.ax(736426125)).Value = String.Empty
                            objRow.Cells(g.ax(736396671)).Value = String.Empty
                            objRow.Cells(g.ax(736396601)).Value = String.Empty
                            Exit Select
                        End If
                    End If
                    objProduct = ProductBus.GetItemByKey(strTemp)
                    objRow.Cells(e).Value = objProduct.ID
                    ' The spec, when present, is added after the name between two separator
                    ' strings.
                    objRow.Cells(colProductName.Name).Value = objProduct.Name & IIf(objProduct.Spec = String.Empty _
                        , String.Empty, g.ax(736397636) & objProduct.Spec & g.ax(736397629))
                    objRow.Cells(colUnitBy.Name).Value = objProduct.UnitID
                    ' A product whose two units are the same has no conversion target, so UnitTo
                    ' is blank.
                    If objProduct.UnitID = objProduct.UnitID2 Then
                        objRow.Cells(colUnitTo.Name).Value = String.Empty
                    ElseIf objProduct.UnitID <> objProduct.UnitID2 Then
                        objRow.Cells(colUnitTo.Name).Value = objProduct.UnitID2
                    End If
                    ' Quantity invoice
                    dblQuantity = mGetConvertionQuantity(objProduct.ID, _
                        CStr(objRow.Cells(colUnitInvoice.Name).Value & String.Empty), _
                        mGetNumberDouble(objRow.Cells(colQuantity.Name).Value), _
                        CStr(objRow.Cells(colUnitBy.Name).Value), _
                        CStr(objRow.Cells(colUnitTo.Name).Value), _
                        CDate(txtExecuteDate.Text))
                    objRow.Cells(colQuantityInvoice.Name).Value = mFormatNumber(dblQuantity, mIntDigit_Quantity)

                    ' Auto show store
                    If (Not StoreBus.GetItemDefault Is Nothing) Then
                        objRow.Cells(g.ax(736396671)).Value = CType(StoreBus.GetItemDefault, StoreEntity).ID
                        objRow.Cells(g.ax(736396601)).Value = CType(StoreBus.GetItemDefault, StoreEntity).ID
                    Else
                        If StoreBus.GetListArr.Count = 1 Then
                            objRow.Cells(g.ax(736396671)).Value = CType(StoreBus.GetListArr(0), StoreEntity).ID
                            objRow.Cells(g.ax(736396601)).Value = CType(StoreBus.GetListArr(0), StoreEntity).ID
                        End If
                    End If

                    ' strTemp is never empty at this point, since both empty cases left the Select
                    ' above.
                    If strTemp <> String.Empty Then
                        Call CheckStoreBalance(CStr(objRow.Cells(colStoreFrom.Name).Value & String.Empty), strTemp, objRow)
                        CalAmount()
                        Exit Select
                    End If
                Case colStoreFrom.Name.ToLower
                    ' Store from
                    strTemp = CStr(objRow.Cells(e).Value & String.Empty)
                    If strTemp.Trim = String.Empty Then Exit Select
                    If Not StoreBus.isExist(strTemp.ToUpper) Then
                        Dim frm As New frmStoreChoice(CurrentModule)
                        mShowFromDialog(frm)
                        strTemp = frm.retStoreID
                        ' The dialog's result is written even when empty, and the balance check
                        ' below then runs with that empty store ID.
                        objRow.Cells(e).Value = strTemp.ToUpper
                    Else
                        objRow.Cells(e).Value = strTemp.ToUpper
                    End If

                    Call CheckStoreBalance(strTemp, CStr(objRow.Cells(colProduct.Name).Value), objRow)
                    CalAmount()
                    Exit Select
                Case colStoreTo.Name.ToLower
                    ' Store to
                    strTemp = CStr(objRow.Cells(e).Value & String.Empty)
                    If strTemp.Trim = String.Empty Then Exit Select
                    ' Unlike the source store, the target store triggers no balance check and no
                    ' new total.
                    If Not StoreBus.isExist(strTemp.ToUpper) Then
                        Dim frm As New frmStoreChoice(CurrentModule)
                        mShowFromDialog(frm)
                        strTemp = frm.retStoreID
                        objRow.Cells(e).Value = strTemp.ToUpper
                        Exit Select
                    Else
                        objRow.Cells(e).Value = strTemp.ToUpper
                        Exit Select
                    End If
                Case colProductName.Name.ToLower
                    ' Product name
                    If (objRow.Cells(e).Value & String.Empty) = String.Empty Then Exit Select
                    Dim collection As New ArrayList()
                    collection = ProductBus.SearchByName(CStr(objRow.Cells(e).Value))
                    ' The name matches by part, so the product code taken is the only match's or
                    ' that of the first product named exactly as typed (in any case). With no
                    ' match, or several none named so, the code stays as it was.
                    For Each objProduct In collection
                        ' Match rule is in mIsProductNamed; the loop stops at the first product it
                        ' accepts.
                        If mIsProductNamed(collection, objProduct, objRow.Cells(e).Value) Then
                            objRow.Cells(colProduct.Name).Value = objProduct.ID
                            Exit For
                        End If
                    Next
                Case colQuantityByInvoice.Name.ToLower
                    ' Quantity by invoice
                    If (mGetNumberDouble(objRow.Cells(colQuantity.Name).Value) <> 0) And (mGetNumberDouble(objRow.Cells(colPrice.Name).Value) = 0) Then
                        Dim Quantity As Double = mGetNumberDouble(objRow.Cells(colQuantityByInvoice.Name).Value)
                        Dim unit As Double = mGetNumberDouble(objRow.Cells(colQuantity.Name).Value)
                        Dim unitis As Double = Quantity / unit
                        objRow.Cells(colPrice.Name).Value = mFormatNumber(unitis, (mIntDigit_Price))
                    End If
                    Call CalAmount()
                    Exit Select
                Case colQuantity.Name.ToLower
                    ' Quantity
                    dbl = mGetNumberDouble(objRow.Cells(e).Value)
                    dblN = mGetNumberDouble(objRow.Cells(g.ax(736426776)).Value)
                    ' Amount is this quantity times the other cell's value, e.g. 5 times 2.5 gives
                    ' 12.5, rounded to mIntDigit_Amount digits.
                    dblCheck = dblN * dbl
                    objRow.Cells(g.ax(736426756)).Value = mFormatNumber(dblCheck, mIntDigit_Amount)

                    ' Quantity invoice
                    objProduct = ProductBus.GetItemByKey(objRow.Cells(colProduct.Name).Value & String.Empty)
                    strUnitID = (objRow.Cells(colUnitBy.Name).Value & String.Empty).ToString.ToUpper
                    ' UnitTo is read before the next steps rewrite it, and this earlier value is
                    ' the one passed to the conversion.
                    strTemp = CStr(objRow.Cells(colUnitTo.Name).Value & String.Empty)
                    ' With no product or no unit the branch ends before CalAmount, so the total is
                    ' not refreshed for this edit.
                    If (objProduct Is Nothing) Or (strUnitID = String.Empty) Then Exit Select
                    If objProduct.UnitID <> objProduct.UnitID2 Then
                        ' The target unit is whichever of the product's two units was not chosen,
                        ' e.g. units BOX and PCS with PCS chosen give BOX.
                        objRow.Cells(colUnitTo.Name).Value = IIf(objProduct.UnitID = strUnitID, objProduct.UnitID2, objProduct.UnitID)
                        dblQuantity = mGetConvertionQuantity(objProduct.ID, _
                               CStr(objRow.Cells(colUnitInvoice.Name).Value & String.Empty), _
                               dbl, _
                               strUnitID, _
                               strTemp, _
                               CDate(txtExecuteDate.Text))
                        objRow.Cells(colQuantityInvoice.Name).Value = mFormatNumber(dblQuantity, mIntDigit_Quantity)
                    End If
                    Call CalAmount()
                    Exit Select
                Case colPrice.Name.ToLower
                    ' Price
                    dbl = mGetNumberDouble(objRow.Cells(g.ax(736426833)).Value)
                    dblN = mGetNumberDouble(objRow.Cells(e).Value)
                    ' Amount is the quantity cell times this price, rounded to mIntDigit_Amount
                    ' digits, before the total is summed again.
                    dblCheck = dblN * dbl
                    objRow.Cells(g.ax(736426756)).Value = mFormatNumber(dblCheck, mIntDigit_Amount)
                    Call CalAmount()
                    Exit Select
                Case colUnitBy.Name.ToLower
                    ' UnitBy
                    If (objRow.Cells(colProduct.Name).Value & String.Empty) = String.Empty Then
                        objRow.Cells(colUnitBy.Name).Value = String.Empty
                        objRow.Cells(colUnitTo.Name).Value = String.Empty
                        Exit Select
                    End If
                    objProduct = ProductBus.GetItemByKey(objRow.Cells(colProduct.Name).Value & String.Empty)
                    strUnitID = (objRow.Cells(colUnitBy.Name).Value & String.Empty).ToString.ToUpper
                    ' A unit that is neither of the product's two units opens the unit choice; if
                    ' no product matches the code, reading its units raises an exception that the
                    ' Catch shows.
                    If Not (objProduct.UnitID = strUnitID) And Not (objProduct.UnitID2 = strUnitID) Then
                        Dim frm As New frmUnitChoice(CurrentModule, objProduct.ID)
                        mShowFromDialog(frm)
                        strUnitID = frm.retUnitID
                        objRow.Cells(colUnitBy.Name).Value = strUnitID
                    Else
                        objRow.Cells(colUnitBy.Name).Value = strUnitID
                    End If
                    ' Cancelling the unit choice leaves the row with no units and skips the
                    ' balance check.
                    If strUnitID = String.Empty Then
                        objRow.Cells(colUnitBy.Name).Value = String.Empty
                        objRow.Cells(colUnitTo.Name).Value = String.Empty
                        Exit Select
                    End If
                    If objProduct.UnitID <> objProduct.UnitID2 Then
                        objRow.Cells(colUnitTo.Name).Value = IIf(objProduct.UnitID = strUnitID, objProduct.UnitID2, objProduct.UnitID)
                        ' Here the conversion reads the units back from the cells just written, so
                        ' it uses the new UnitTo.
                        dblQuantity = mGetConvertionQuantity(objProduct.ID, _
                               CStr(objRow.Cells(colUnitInvoice.Name).Value & String.Empty), _
                               mGetNumberDouble(objRow.Cells(colQuantity.Name).Value), _
                               CStr(objRow.Cells(colUnitBy.Name).Value), _
                               CStr(objRow.Cells(colUnitTo.Name).Value), CDate(txtExecuteDate.Text))
                        objRow.Cells(colQuantityInvoice.Name).Value = mFormatNumber(dblQuantity, mIntDigit_Quantity)
                    End If
                    Call CheckStoreBalance(CStr(objRow.Cells(colStoreFrom.Name).Value & String.Empty), objProduct.ID, objRow)
                    Exit Select
                Case colUnitInvoice.Name.ToLower
                    ' Code
                    strTemp2 = CStr(objRow.Cells(colProduct.Name).Value & String.Empty)
                    ' The code is upper-cased in the cell before it is checked, so existence is
                    ' tested on the upper-case form.
                    objRow.Cells(colUnitInvoice.Name).Value = (objRow.Cells(colUnitInvoice.Name).Value & String.Empty).ToString.ToUpper
                    strTemp = CStr(objRow.Cells(colUnitInvoice.Name).Value & String.Empty)
                    If strTemp.Trim = String.Empty Then Exit Select
                    If Not GlobalBus.IsExistCode(strTemp2, strTemp) Then
                        ' The choice dialog gets the product, the typed code and the execute date;
                        ' its result is written without upper-casing.
                        Dim frm As New frmCodeChoice(g.ax(736425043), strTemp2, strTemp, CDate(txtExecuteDate.Text))
                        mShowFromDialog(frm)
                        strTemp = frm.retCode
                        objRow.Cells(colUnitInvoice.Name).Value = strTemp
                    End If
                    If strTemp.Trim = String.Empty Then Exit Select

                    objProduct = ProductBus.GetItemByKey(objRow.Cells(colProduct.Name).Value & String.Empty)
                    strUnitID = (objRow.Cells(colUnitBy.Name).Value & String.Empty).ToString.ToUpper
                    ' As in the quantity branch, strTemp holds UnitTo from before the rewrite
                    ' below, and that value goes to the conversion.
                    strTemp = CStr(objRow.Cells(colUnitTo.Name).Value & String.Empty)

                    ' Quantity invoice
                    dbl = mGetNumberDouble(objRow.Cells(colQuantity.Name).Value)
                    If objProduct.UnitID <> objProduct.UnitID2 Then
                        objRow.Cells(colUnitTo.Name).Value = IIf(objProduct.UnitID = strUnitID, objProduct.UnitID2, objProduct.UnitID)
                        dblQuantity = mGetConvertionQuantity(objProduct.ID, _
                               CStr(objRow.Cells(colUnitInvoice.Name).Value & String.Empty), _
                               dbl, _
                               strUnitID, _
                               strTemp, _
                               CDate(txtExecuteDate.Text))
                        objRow.Cells(colQuantityInvoice.Name).Value = mFormatNumber(dblQuantity, mIntDigit_Quantity)
                    End If
                    Call CheckStoreBalance(CStr(objRow.Cells(colStoreFrom.Name).Value & String.Empty), objProduct.ID, objRow)
                    Exit Select
                Case Else : Exit Select
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every repaint of the grid: it merges header columns 9 and 10 under one
    ''' language-dependent caption and then calls DisplayData with the grid.
    ''' </summary>
    Private Sub PaintMergeHeader(ByVal e As Object, ByVal s As PaintEventArgs) Handles dgvInventory.Paint
        Dim objView As UserCtr.DataGridView
        Try
            objView = dgvInventory
            mMergeHeader(objView, e, s, 9, 10, CStr(mGetStringByLang(g.ax(736425096), g.ax(736396339))), mBackColorString, mColorString, True)
            DisplayData(objView)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub CalAmount()
        Dim objRow As DataGridViewRow
        Dim dblSum As Double
        Try

            dblSum = 0.0
            ' Every grid row is summed, the last row included, so the total depends on how
            ' mGetNumberDouble reads an empty amount cell.
            For Each objRow In CType(dgvInventory, System.Windows.Forms.DataGridView).Rows
                dblSum = dblSum + mGetNumberDouble(objRow.Cells(g.ax(736426756)).Value)
            Next
            ' The sum of amounts is shown with amount digits, e.g. rows of 12.5 and 7.5 give 20.
            txtQuantity.Text = mFormatNumber(dblSum, mIntDigit_Amount)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

End Class
