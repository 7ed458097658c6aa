' Holds the editing logic of an export voucher form: a detail grid whose rows come from dtbList,
' header boxes for customer, seller and date, and toolbar actions that remove, reorder, recompute
' or split grid rows. Most handlers check strState first; "VIEW" blocks edits, while "New" and
' "insert" choose how the receivable is worked out. sbSumTotal is the shared recalculation point,
' and row removal, row moves and customer changes all call it so the totals and balance labels
' follow the grid. Several handlers call CDate on txtDate, so they rely on txtDate_Validating
' having accepted a date first.
Imports SMmodule.SMmodule
Imports EntityTier
Imports BussinessTier


Partial Public Class frmExport2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strState is compared exactly with "insert", "New" and "VIEW" in some places and through
    ''' ToUpper with "VIEW" and "REMOVE" in others, so the casing of the stored value decides which
    ''' checks match.
    ''' </summary>
    Dim strState, strExportNumber As String
    ''' <summary>
    ''' Position of the loaded voucher inside arListObject, set after a search so that
    ''' sbLoadNavigation starts from that voucher.
    ''' </summary>
    Dim intCurrentRow As Integer
#Region ""
    ''' <summary>
    ''' Optional part of the voucher caption; when empty it is left out together with its trailing
    ''' space.
    ''' </summary>
    Dim strSubjectNum As String
    ''' <summary>
    ''' Data rows behind the detail grid. Handlers map a grid row index straight to a row index
    ''' here, which holds only while the two stay in the same order.
    ''' </summary>
    Private dtbList As DataTable
    ''' <summary>
    ''' Last date accepted by txtDate_Validating; it is not updated when validation rejects the
    ''' text.
    ''' </summary>
    Dim datDate As Date
    ''' <summary>
    ''' Runs on every paint of the grid (Handles dvgList.Paint). It merges the
    ''' headers of columns 12 and 13 under one "Product" caption.
    ''' </summary>
    Private Sub dvgList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles dvgList.Paint
        ' Because this runs on every repaint, any exception is reported through mShowException on
        ' each paint instead of stopping the form.
        Try
            mMergeHeader(dvgList, sender, e, 12, 13, mGetStringByLang("Sản phẩm", "Product"), _
                mBackColorString, mColorString)
            FormatDataGridView(dvgList)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the grid totals and then the customer's receivable and balance labels from those
    ''' totals and the header boxes; any error, including a non-date in txtDate, goes to
    ''' mShowException.
    ''' </summary>
    Private Sub sbSumTotal()
        Try
            lblResult.Text = "Tổng"
            Dim dblTotalAmount As Double = 0
            Dim dblTotalOriginalAmount As Double = 0
            Dim dblTotalImportAmount As Double = 0
            Dim dblTotalImportQuantity As Double = 0

            ' Each line adds its amount. The quantity total counts a line only when one of its
            ' import types is "NK" or "XK", using colQuantity when the first type matches and
            ' otherwise colQuantityV when the second matches.
            For Each dvr As DataGridViewRow In dvgList.Rows
                dblTotalAmount += mGetNumberDouble(dvr.Cells(colAmount.Name).Value)
                dblTotalImportAmount += mGetNumberDouble(dvr.Cells(colQuantity.Name).Value)
                If (dvr.Cells(colImportType1.Name).Value & String.Empty).ToString.ToUpper = "NK" Or (dvr.Cells(colImportType1.Name).Value & String.Empty).ToString.ToUpper = "XK" Then
                    dblTotalImportQuantity += mGetNumberDouble(dvr.Cells(colQuantity.Name).Value)
                ElseIf (dvr.Cells(colImportType2.Name).Value & String.Empty).ToString.ToUpper = "NK" Or (dvr.Cells(colImportType2.Name).Value & String.Empty).ToString.ToUpper = "XK" Then
                    dblTotalImportQuantity += mGetNumberDouble(dvr.Cells(colQuantityV.Name).Value)
                End If
            Next
            txtTotalAmount.Text = mFormatNumber(dblTotalAmount, mIntDigit_Amount)
            txtTotalImportQuantity.Text = mFormatNumber(dblTotalImportQuantity, mIntDigit_Quantity)
            Dim dblCloseReceivableObject As Double = 0
            Dim dblSumAmountExportAfter As Double = 0
            Dim dblResult As Double = 0
            Dim dblSumDeliveryAmount As Double = 0
            Dim dblInventory As Double = 0
            Dim dblAmount As Double = 0
            ' The delivery total is read back from the formatted text box, so it carries the
            ' rounding to mIntDigit_Amount.
            dblSumDeliveryAmount = mGetNumberDouble(txtTotalAmount.Text)
            dblInventory = mGetNumberDouble(txtInventory.Text)
            dblAmount = mGetNumberDouble(txtDeliveryAmount.Text)
            ' With no customer, only the balance label is refreshed and lblResult keeps the
            ' caption set at the start.
            If txtCustomer.Text <> String.Empty Then
                dblCloseReceivableObject = GlobalBus.GetCloseReceivableObject(txtCustomer.Text, CDate(txtDate.Text))

                If strState = "insert" Then
                    ' For an existing voucher, the later-exports sum is increased by this
                    ' voucher's amount less what has already been received on it.
                    dblSumAmountExportAfter = GlobalBus.GetSumAmountExportAfter(Me.strIDMaster) + (ExportBus.GetAmountByKey(Me.strIDMaster) - CDbl(ExportBus.GetItemByKey(Me.strIDMaster).ReceivedAmount))
                    dblCloseReceivableObject = dblCloseReceivableObject - dblSumAmountExportAfter + dblSumDeliveryAmount - dblInventory
                ElseIf strState = "New" Then
                    dblSumAmountExportAfter = 0
                    dblCloseReceivableObject = dblCloseReceivableObject - dblSumAmountExportAfter + dblSumDeliveryAmount - dblInventory
                Else
                    If Me.strIDMaster <> String.Empty Then
                        dblSumAmountExportAfter = GlobalBus.GetSumAmountExportAfter(Me.strIDMaster)
                    End If
                    dblCloseReceivableObject = dblCloseReceivableObject - dblSumAmountExportAfter
                End If
                dblResult = dblCloseReceivableObject + dblInventory - dblSumDeliveryAmount
                lblResult.Text = mFormatNumber(dblResult, 0)
                ' The balance is the grid total minus the delivered amount and the inventory, for
                ' example 300 - 100 - 50 = 150.
                lblBalance.Text = mFormatNumber((dblSumDeliveryAmount - dblAmount - dblInventory), 0)
            Else
                lblBalance.Text = mFormatNumber((dblSumDeliveryAmount - dblAmount - dblInventory), 0)
            End If

            If strState.ToUpper = "VIEW" Or strState.ToUpper = "REMOVE" Then Exit Sub
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus forward and swallows the key. Up and Down move focus only while the
    ''' dropdown list is closed, so they still browse the list when it is open. F4 and F5 do nothing
    ''' in "VIEW".
    ''' </summary>
    Private Sub txtCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtCustomer.blnShowList = False Then
            Me.SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtCustomer.blnShowList = False Then
            Me.SelectNextControl(ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strState = "VIEW" Then Exit Sub
            ' The list dialog is opened with the menu item ID looked up by its command name, and
            ' the combo is reloaded afterwards so entries edited in the dialog appear.
            Dim entMenu As MenuEntity = MenuBus.GetItemByCommand("frmCustomerList")
            Dim frmCustomerList As New frmCustomerList(entMenu.itemID)
            mShowFromDialog(frmCustomerList)
            Call sbLoadComboProducts()
        ElseIf e.KeyCode = Keys.F5 Then
            If strState = "VIEW" Then Exit Sub
            Call sbLoadComboProducts()
        End If
    End Sub
    ''' <summary>
    ''' Skips updates while the dropdown is open, in "VIEW" or when the box is blank, then fills the
    ''' customer and recomputes totals because the receivable depends on the customer.
    ''' </summary>
    Private Sub txtCustomer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtCustomer.blnShowList Then Exit Sub
            If strState = "VIEW" Then Exit Sub
            If txtCustomer.Text.Trim = String.Empty Then Exit Sub
            Dim str As String = txtCustomer.Text
            Call sbFillCustomer(str)
            Call sbSumTotal()
            Exit Sub
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub txtSeller_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtSeller.blnShowList = False Then
            Me.SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtSeller.blnShowList = False Then
            Me.SelectNextControl(ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strState = "VIEW" Then Exit Sub
            Dim entMenu As MenuEntity = MenuBus.GetItemByCommand("frmEmployeeList")
            Dim frmEmployeeList As New frmEmployeeList(entMenu.itemID)
            mShowFromDialog(frmEmployeeList)
            Call sbLoadComboEmployee()
        ElseIf e.KeyCode = Keys.F5 Then
            If strState = "VIEW" Then Exit Sub
            Call sbLoadComboEmployee()
        End If
    End Sub
    ''' <summary>
    ''' A blank seller clears the shown name. Otherwise the name is taken from the employee record
    ''' whose key is the typed text.
    ''' </summary>
    Private Sub txtSeller_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtSeller.blnShowList Then Exit Sub
            If strState = "VIEW" Then Exit Sub
            If txtSeller.Text.Trim = String.Empty Then
                If strState <> "VIEW" Then
                    txtName.Text = String.Empty
                End If
                Exit Sub
            End If
            Dim str As String = txtSeller.Text
            txtName.Text = EmployeeBus.GetItemByKey(str).Name
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Blank or non-date text shows a message, puts focus back and leaves datDate unchanged.
    ''' </summary>
    Private Sub txtDate_Validating(ByVal sender As Object, ByVal e As System.EventArgs)
        If strState = "VIEW" Then Exit Sub
        If txtDate.Text.Trim = String.Empty Then
            mShowMessage(CStr(17000), CStr(21014))
            txtDate.Focus()
            Exit Sub
        End If
        Dim entKey As New Protect.KeyNew
        entKey.testOK(txtDate.Text)
        If Not IsDate(txtDate.Text) Then
            mShowMessage(CStr(17000), CStr(21014))
            txtDate.Focus()
            Exit Sub
        End If
        ' Only a new voucher gets a closed-period check and a fresh number; edited vouchers keep
        ' their number.
        If strState = "New" Then
            'Load lai so phieu
            Dim dtmCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDate.Text))
            If Not dtmCloseDate Is Nothing Then
                If dtmCloseDate.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, "Đã chốt sổ kết toán tới ngày: " & dtmCloseDate.Date.ToString("dd/MM/yyyy") & ". Nhập lại ngày.")
                    ' A date inside a closed period is moved to the day after the closing date,
                    ' and the number below is built from that moved date.
                    txtDate.Text = dtmCloseDate.Date.AddDays(1).ToString("dd/MM/yyyy")
                    txtDate.Focus()
                End If
            End If

            Dim entExportType As ExportTypeEntity = ExportTypeBus.GetItemByKey(intExportTypeID)
            strExportNumber = ExportBus.GetNewNumberExport(intExportTypeID, month, year, mStoreID)
            ' The caption is the export type name, the optional subject number, the date as
            ' ddMMyyyy with no separators, and then the new number, all joined with no extra
            ' separators.
            lblSubjectNum.Text = entExportType.Name & " " & _
                                   IIf(strSubjectNum = String.Empty, String.Empty, strSubjectNum & " ") & _
                                   CDate(Me.txtDate.Text).ToString("ddMMyyyy").Replace("/", String.Empty) & _
                                   strExportNumber
        End If

        datDate = CDate(txtDate.Text)
    End Sub

#End Region

    ''' <summary>
    ''' Loads the voucher picked in the search dialog. If its ID is not found in arListObject,
    ''' intCurrentRow keeps its previous value before navigation is refreshed.
    ''' </summary>
    Private Sub txtSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frmSearchVoucher As New frmSearchVoucher("Export", intExportTypeID, month, year)
        mShowFromDialog(frmSearchVoucher)
        If frmSearchVoucher.retID <> String.Empty Then
            Me.strIDMaster = frmSearchVoucher.retID
            Call LoadInfo(strIDMaster)
            For Each entItem As ExportEntity In arListObject
                If entItem.ID = strIDMaster Then
                    intCurrentRow = arListObject.IndexOf(entItem)
                    Exit For
                End If
            Next

            Call sbLoadNavigation()
        End If
    End Sub
    Private Sub txtRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strState.ToUpper = "VIEW" Then Exit Sub
        Call sbRemoveRow()
    End Sub
    ''' <summary>
    ''' Removal happens only when the selected tab matches the grid, the current row is not the
    ''' grid's last row, the user confirms, and the index falls inside dtbList. Totals are
    ''' recomputed in every case.
    ''' </summary>
    Private Sub sbRemoveRow()

        Dim strTabName As String
        Try
            strTabName = String.Empty
            strTabName = tabDetail.SelectedTab.Name.ToLower
            Select Case strTabName.ToLower
                Case dgvList.Name.ToLower
                    If dvgList.CurrentCell IsNot Nothing Then
                        If dvgList.CurrentCell.RowIndex = dvgList.RowCount - 1 Then
                            'ko cho xoa dòng cuối
                        Else
                            If mShowMessage("Bạn có chắc chắn muốn xóa dòng hiện tại?", CStr(22000), CStr(22014)) = DialogResult.Yes AndAlso dvgList.CurrentCell.RowIndex < dtbList.Rows.Count Then
                                dtbList.Rows.RemoveAt(dvgList.CurrentCell.RowIndex)
                            End If
                        End If
                    End If
            End Select
            Call sbSumTotal()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strState.ToUpper = "VIEW" Then Exit Sub
        Call sbMoveUp()
    End Sub
    ''' <summary>
    ''' Swaps the current row with the one above it, copying every cell by column index so hidden
    ''' columns move too. The current cell stays at the same index, so it now shows the values from
    ''' the row above.
    ''' </summary>
    Private Sub sbMoveUp()
        Dim strTabName As String
        Dim dvrSelect As DataGridViewRow
        Dim dvr As DataGridViewRow
        Try
            strTabName = tabDetail.SelectedTab.Name
            Select Case strTabName.ToLower
                Case dgvList.Name.ToLower
                    If dvgList.CurrentCell IsNot Nothing Then
                        ' The top row cannot move up, and this early return also skips the totals
                        ' refresh.
                        If dvgList.CurrentCell.RowIndex = 0 Then
                            Return
                        End If
                        If dvgList.CurrentCell.RowIndex = dvgList.RowCount - 1 Then
                            Call btnAddList_Click()
                        End If

                        dvrSelect = dvgList.CurrentRow
                        dvr = dvgList.Rows(dvgList.CurrentCell.RowIndex - 1)
                        Dim intColumnIndex As Integer = 0
                        Dim intColumnCount As Integer = dvr.Cells.Count - 1
                        Dim objValue As Object
                        For intColumnIndex = 0 To intColumnCount
                            objValue = dvrSelect.Cells(intColumnIndex).Value
                            dvrSelect.Cells(intColumnIndex).Value = dvr.Cells(intColumnIndex).Value
                            dvr.Cells(intColumnIndex).Value = objValue
                        Next
                    End If
            End Select
            Call sbSumTotal()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub btnFormula_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strState.ToUpper = "VIEW" Then Exit Sub
        Call sbFormula()
    End Sub
    ''' <summary>
    ''' Works only when the current cell is in the quantity column. The dialog's result is written
    ''' formatted, then dvgList_CellLeave is called so the same recalculation as leaving that cell
    ''' runs.
    ''' </summary>
    Private Sub sbFormula()
        If dvgList.CurrentCell Is Nothing Then Return
        Dim dgv As DataGridViewRow = dvgList.CurrentRow
        If dvgList.Columns(dvgList.CurrentCell.ColumnIndex).Name <> colQuantity.Name Then Exit Sub
        Dim dblResult As Double = 0
        Dim frmFormula As New frmFormula
        mShowFromDialog(frmFormula)
        dblResult = frmFormula.dblResult
        dgv.Cells(colQuantity.Name).Value = mFormatNumber(dblResult, mIntDigit_Quantity)
        Call dvgList_CellLeave(colQuantity.Name)
    End Sub
    ''' <summary>
    ''' Splits the current line into several lines using the rates returned by frmSplittingCode. It
    ''' does nothing in "VIEW" or "New", for a grid row with no dtbList row, or for a line without a
    ''' product.
    ''' </summary>
    Private Sub btnBreakdown_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strState = "VIEW" Or strState = "New" Then Exit Sub
        Dim dblQuantity As Double
        Dim dvrTemp As DataRow
        If dvgList.CurrentCell Is Nothing Then Return
        Dim dgv As DataGridViewRow = dvgList.CurrentRow
        If dgv.Index >= dtbList.Rows.Count Then Return
        Dim dvrEdit As DataRow = dtbList.Rows(dgv.Index)
        Dim strProductID As String = dgv.Cells(colProductID.Name).Value & String.Empty
        If strProductID = String.Empty Then Exit Sub
        Dim dblAddAmount As Double = mGetNumberDouble(dgv.Cells(colAddAmount.Name).Value)
        Dim dblInvoiceQuantity As Double = mGetNumberDouble(dgv.Cells(colInvoiceQuantity.Name).Value)
        dblQuantity = mGetNumberDouble(dgv.Cells(colAmount.Name).Value)
        Dim frmSplittingCode As New frmSplittingCode(strProductID, dblAddAmount, dblInvoiceQuantity, dblQuantity)
        frmSplittingCode.datDate = CDate(txtDate.Text)
        mShowFromDialog(frmSplittingCode)
        If frmSplittingCode.strFlag = String.Empty Then Exit Sub
        Dim dtbReturn As DataTable = frmSplittingCode.tbReturn
        ' A result with one row or fewer is treated as no split, and the line is left as it was.
        If dtbReturn.Rows.Count <= 1 Then
            Exit Sub
        End If
        For Each dvrReturn As DataRow In dtbReturn.Rows
            ' Zero-rate entries produce no line.
            If mGetNumberDouble(dvrReturn(colRate.Name)) = 0 Then
                Continue For
            End If
            dvrTemp = dtbList.NewRow
            dvrTemp(colProductID.Name) = dgv.Cells(colProductID.Name).Value & String.Empty
            dvrTemp(colDescription.Name) = dgv.Cells(colDescription.Name).Value & String.Empty
            dvrTemp(colStockID.Name) = dgv.Cells(colStockID.Name).Value & String.Empty
            dvrTemp(colImportType1.Name) = dgv.Cells(colImportType1.Name).Value & String.Empty
            dvrTemp(colImportType2.Name) = dgv.Cells(colImportType2.Name).Value & String.Empty
            dvrTemp(colRate.Name) = dvrReturn(colRate.Name)
            dvrTemp(colInvoiceQuantity.Name) = dgv.Cells(colInvoiceQuantity.Name).Value & String.Empty

            dvrTemp(colQuantity.Name) = String.Empty
            dvrTemp(colQuantityV.Name) = String.Empty
            dvrTemp(colUnitID.Name) = dvrReturn(colUnitID.Name)
            dvrTemp(colPriceV.Name) = dgv.Cells(colPriceV.Name).Value & String.Empty
            dvrTemp(colOriginalQuantity.Name) = dgv.Cells(colOriginalQuantity.Name).Value & String.Empty
            dvrTemp(colName.Name) = dvrReturn(colName.Name) & String.Empty

            Dim dblOriginalRate, dblOriginalQuantity, dblOriginalPrice As Double
            dblOriginalRate = mGetNumberDouble(dvrReturn(colRate.Name))
            dblOriginalQuantity = mGetNumberDouble(dgv.Cells(colOriginalQuantity.Name).Value)
            ' A missing original quantity counts as 1, so the rate itself becomes the quantity.
            ' For example, original 10 at rate 0.25 gives 2.5, and original 0 at rate 0.5 gives
            ' 0.5.
            If dblOriginalQuantity = 0 Then
                dblOriginalQuantity = 1
            End If
            dblOriginalPrice = Math.Round(dblOriginalQuantity * dblOriginalRate, mIntDigit_Quantity, MidpointRounding.AwayFromZero)
            dvrTemp(colQuantity.Name) = mFormatNumber(dblOriginalPrice, mIntDigit_Quantity)
            Dim entProduct As ProductEntity = BussinessTier.ProductBus.GetItemByKey(dgv.Cells(colProductID.Name).Value & String.Empty)
            Dim strFromUnit, strToUnit As String
            Dim dblAmount As Double
            strFromUnit = (dgv.Cells(colImportType1.Name).Value & String.Empty).ToString.ToUpper
            strToUnit = dgv.Cells(colImportType2.Name).Value & String.Empty
            ' For a product with two different units, the target unit is the one that is not the
            ' line's first import type, and the converted quantity is stored in colQuantityV.
            If entProduct.UnitID <> entProduct.UnitID2 Then
                strToUnit = IIf(entProduct.UnitID = strFromUnit, entProduct.UnitID2, entProduct.UnitID)
                dvrTemp(colImportType2.Name) = strToUnit
                dblAmount = mGetConvertionQuantity(entProduct.ID, dgv.Cells(colLocationID2.Name).Value & String.Empty, (dblOriginalPrice), strFromUnit, strToUnit, CDate(Me.txtDate.Text))
                dvrTemp(colQuantityV.Name) = mFormatNumber(dblAmount, mIntDigit_Quantity)
            End If


            dtbList.Rows.InsertAt(dvrTemp, dgv.Index)
        Next

        ' The source line is removed by reference rather than by index because the inserts have
        ' shifted its position.
        dtbList.Rows.Remove(dvrEdit)
    End Sub


    ''' <summary>
    ''' In "VIEW" with the price button enabled, the click is passed on to btnAdd_Click; in every
    ''' other case it does nothing.
    ''' </summary>
    Private Sub btnprice_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strState = "VIEW" And btnPrice.Enabled Then
            btnAdd_Click(sender, e)
            Return
        End If
    End Sub
End Class
