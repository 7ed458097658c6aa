' Event handlers and helpers for the form's two detail grids: invoice lines in dgrInvoice, backed
' by dtbGrid1, and material lines in dgrMaterial, backed by dtbGrid2. CalTotalDetails sums both
' grids into the total text boxes and works out the debt fields from the chosen customer's closing
' receivable at the voucher date. Row removal, row copy and customer code changes each call it
' again afterwards, so the totals follow the edit. Most actions first check the shared strMode and
' do nothing in MODE_VIEW. The menu handlers forward to the matching command button only when that
' button is enabled.
Imports BussinessTier
Imports SMmodule.SMmodule
Imports EntityTier

Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by cmdSearchInvoiceno_Click to the last four characters of the trimmed branch label; a
    ''' shorter label is taken whole.
    ''' </summary>
    Private strBranchCode As String
    ''' <summary>
    ''' ID of the voucher picked in the sales-note search; also the key used to find its position in
    ''' arrListInfo.
    ''' </summary>
    Private strImportID As String
    ''' <summary>
    ''' Position of the loaded voucher inside arrListInfo; it keeps its old value when the search
    ''' result is not found in the list.
    ''' </summary>
    Private intPageIndex As Integer
    ''' <summary>
    ''' intMinYear and intMaxYear are passed as the year bounds to the voucher search dialog.
    ''' </summary>
    Private intMaxYear As Integer
    Private intMinYear As Integer
    ''' <summary>
    ''' For Each in cmdSearchSalesNote_Click reads every element as an InnerExportEntity, so the
    ''' list must be filled and hold only that type before a search.
    ''' </summary>
    Private arrListInfo As ArrayList
    ''' <summary>
    ''' Row i of this table is removed when grid row i of dgrInvoice is deleted, so the two must
    ''' stay in the same order.
    ''' </summary>
    Private dtbGrid1 As DataTable
    Private dtbGrid2 As DataTable


#Region "Events Form"
#Region "Events form"
    ''' <summary>
    ''' Recomputes every total and debt box from the current grid contents; errors, such as a
    ''' voucher date that CDate cannot parse, are caught and shown rather than thrown.
    ''' </summary>
    Private Sub CalTotalDetails()
        Try
            Dim dblAmountTotal, dblAmount2, dblAmount3, dblQty, dblQty2, dblQty3, dblQty21, _
                dblQty31, dblPrice1, dblPrice2, dblPrice3, dblAmount31, dblPrice21, dblPrice31 As Double
            Dim dgr, dgrDetail As DataGridViewRow

            dblAmountTotal = 0
            dblQty = 0
            dblQty2 = 0
            dblQty3 = 0

            For Each dgr In dgrInvoice.Rows
                dblAmountTotal += mGetNumberDouble(dgr.Cells(clAmountTotal.Name).Value)
                ' dblQty2 accumulates the clAmountTotalSub column and dblQty3 the VAT column; both
                ' are shown with the quantity digit count.
                dblQty2 += mGetNumberDouble(dgr.Cells(clAmountTotalSub.Name).Value)
                dblQty3 += mGetNumberDouble(dgr.Cells(clVATAmount.Name).Value)
            Next

            ' The amount total is written as formatted text here and read back at the debt step,
            ' so the debt uses the value rounded to mIntDigit_Amount.
            txtAmount2.Text = mFormatNumber(dblAmountTotal, mIntDigit_Amount)
            txtTotalQty2.Text = mFormatNumber(dblQty2, mIntDigit_Quantity)
            txtTotalQty3.Text = mFormatNumber(dblQty3, mIntDigit_Quantity)


            dblQty21 = 0
            dblQty31 = 0
            dblPrice21 = 0
            dblPrice31 = 0
            ' Quantities and amounts of the material grid are summed separately from the invoice
            ' grid into their own four boxes.
            For Each dgrDetail In dgrMaterial.Rows
                dblQty21 += mGetNumberDouble(dgrDetail.Cells(clQuantityMaterial.Name).Value)
                dblQty31 += mGetNumberDouble(dgrDetail.Cells(clQuantitySubMaterial.Name).Value)
                dblPrice21 += mGetNumberDouble(dgrDetail.Cells(clAmountMaterial.Name).Value)
                dblPrice31 += mGetNumberDouble(dgrDetail.Cells(clAmount1.Name).Value)
            Next

            txtTotalQty21.Text = mFormatNumber(dblQty21, mIntDigit_Quantity)
            txtTotalQty31.Text = mFormatNumber(dblQty31, mIntDigit_Quantity)
            txtTotalAmount2.Text = mFormatNumber(dblPrice21, mIntDigit_Amount)
            txtTotalAmount3.Text = mFormatNumber(dblPrice31, mIntDigit_Amount)

            ''Thành tiền và các khoản giảm trừ
            dblAmount2 = 0
            dblAmount3 = 0
            dblAmount31 = 0
            dblPrice1 = 0
            dblPrice2 = 0
            dblPrice3 = 0

            ' dblPrice1 is the invoice total just shown, dblPrice2 the value in txtAmount21 and
            ' dblPrice3 the value in txtAmount3.
            dblPrice1 = mGetNumberDouble(txtAmount2.Text)
            dblPrice2 = mGetNumberDouble(txtAmount21.Text)
            dblPrice3 = mGetNumberDouble(txtAmount3.Text)

            If txtCustomerCode2.Text <> String.Empty Then
                'Tính dư nợ cuối
                dblAmount2 = GlobalBus.GetCloseReceivableObject(txtCustomerCode2.Text, CDate(txtVoucherDate.Text))

                ' dblAmount3 is still zero on every path, so only the mode decides the result.
                ' Example with receivable 1,000, dblPrice1 300 and dblPrice2 50: both add modes
                ' give dblAmount2 = 1,250, and any other mode keeps 1,000.
                If strMode = MODE_ADDNEW Then
                    '-Nợ cuối Cộng Thành tiền trừ các khoản giảm trừ
                    dblAmount2 = dblAmount2 - dblAmount3 + dblPrice1 - dblPrice2
                ElseIf strMode = MODE_ADDFROMOTHER Then
                    dblAmount3 = 0
                    dblAmount2 = dblAmount2 - dblAmount3 + dblPrice1 - dblPrice2
                Else
                    dblAmount2 = dblAmount2 - dblAmount3
                End If
                ' Undoes the add-mode adjustment. With the numbers above, the add modes show a
                ' debt of 1,000, while other modes show 1,000 + 50 - 300 = 750.
                dblAmount31 = dblAmount2 + dblPrice2 - dblPrice1

                txtDebt.Text = mFormatNumber(dblAmount31, 0)
                ' Computed the same way with or without a customer. For example, 300 - 20 - 50
                ' shows 230, with no decimals.
                txtDebtOld.Text = mFormatNumber(dblPrice1 - dblPrice3 - dblPrice2, 0)
            Else
                txtDebtOld.Text = mFormatNumber(dblPrice1 - dblPrice3 - dblPrice2, 0)
            End If

            If strMode.ToUpper = MODE_VIEW Or _
                strMode.ToUpper = MODE_EDIT Then
                Exit Sub
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub txtCustomerCode2_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter moves focus on and suppresses the key press. Up and Down move focus only while the
        ' lookup list is closed. F4 opens the customer list form modally, then reloads the lookup.
        ' F5 reloads it directly. F4 and F5 are ignored in view mode.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.Down And Not txtCustomerCode2.blnShowList Then
            SelectNextControl(ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.Up And Not txtCustomerCode2.blnShowList Then
            SelectNextControl(ActiveControl, False, True, True, True)

        ElseIf e.KeyCode = Keys.F4 Then
            If strMode = MODE_VIEW Then Exit Sub
            Dim m As MenuEntity = MenuBus.GetItemByCommand(constCMDCustomerList)
            Dim frmCust As New frmCustomerList(m.itemID)
            mShowFromDialog(frmCust)
            ShowListCustomer()
        ElseIf e.KeyCode = Keys.F5 Then
            If strMode = MODE_VIEW Then Exit Sub
            ShowListCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Runs a lookup for the typed code, then recalculates, because the debt figures depend on the
    ''' customer's receivable. It does nothing while the list is open, in view mode, or when the
    ''' text is blank.
    ''' </summary>
    Private Sub txtCustomerCode2_QueryChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If txtCustomerCode2.blnShowList Then Exit Sub
            If strMode = MODE_VIEW Then Exit Sub
            If txtCustomerCode2.Text.Trim = String.Empty Then
                Exit Sub
            End If

            Dim strCustomerCode As String = txtCustomerCode2.Text
            ShowListCustomer(strCustomerCode)
            CalTotalDetails()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same key handling as the customer code box, using the employee list form and employee
    ''' lookup.
    ''' </summary>
    Private Sub txtEmployeeCode2_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.Down And Not txtEmployeeCode2.blnShowList Then
            SelectNextControl(ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.Up And Not txtEmployeeCode2.blnShowList Then
            SelectNextControl(ActiveControl, False, True, True, True)

        ElseIf e.KeyCode = Keys.F4 Then
            If strMode = MODE_VIEW Then Exit Sub
            Dim m As MenuEntity = MenuBus.GetItemByCommand(constCMDEmployeeList)
            Dim frmEmployee As New frmEmployeeList(m.itemID)
            mShowFromDialog(frmEmployee)
            ShowListEmployee()
        ElseIf e.KeyCode = Keys.F5 Then
            If strMode = MODE_VIEW Then Exit Sub
            ShowListEmployee()
        End If
    End Sub

    ''' <summary>
    ''' A blank code or an unknown employee clears the name label; a found employee shows its Name.
    ''' </summary>
    Private Sub txtEmployeeCode2_QueryChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If txtEmployeeCode2.blnShowList Then Exit Sub
            If strMode = MODE_VIEW Then Exit Sub
            If txtEmployeeCode2.Text.Trim = String.Empty Then
                If strMode <> MODE_VIEW Then
                    lblEmployeeName2.Text = String.Empty
                End If
                Exit Sub
            End If

            Dim strEmployeeCode As String = txtEmployeeCode2.Text
            Dim employee As BaseEntity = EmployeeBus.GetItemByKey(strEmployeeCode)
            If employee Is Nothing Then
                lblEmployeeName2.Text = String.Empty
            Else
                lblEmployeeName2.Text = employee.Name
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Requires a voucher date. Without one it shows a message, puts focus on the date box and
    ''' stops before the branch code is read.
    ''' </summary>
    Private Sub cmdSearchInvoiceno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW Then Exit Sub

        If txtVoucherDate.Text.Trim = String.Empty Then
            mShowMessage(mStrMessageNotChooseOption, mStrTextSearchCtrlStarTab, "", mStrCaptionMessage)
            txtVoucherDate.Focus()
            Exit Sub
        End If
        Dim key As New Protect.KeyNew()
        key.testOK(txtVoucherDate.Text)
        strBranchCode = Microsoft.VisualBasic.Right(lblBranch.Text.Trim, 4)
    End Sub

    ''' <summary>
    ''' Opens the voucher search for sales notes bounded by intMinYear and intMaxYear. An empty
    ''' retID means nothing was chosen, and the current voucher stays.
    ''' </summary>
    Private Sub cmdSearchSalesNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmSearchSales As New frmSearchVoucher(constCMDSalesNote, 0, intMinYear, intMaxYear)
        mShowFromDialog(frmSearchSales)
        If frmSearchSales.retID <> String.Empty Then
            Me.strImportID = frmSearchSales.retID
            LoadInfo(strImportID)

            ' Finds the loaded voucher's index by ID so the navigation position matches it. The
            ' binding is then reset from that position.
            For Each InnerExportInfo As InnerExportEntity In arrListInfo
                If InnerExportInfo.ID = strImportID Then
                    intPageIndex = arrListInfo.IndexOf(InnerExportInfo)
                    Exit For
                End If
            Next
            SetBindingManagerBase()
        End If
    End Sub
#End Region
#Region "Event Grid View - Row Dele - Row Insert - Cell Change"
    Private Sub mnuRemove2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode.ToUpper = MODE_VIEW Then Exit Sub
        ShowRemove2()
    End Sub

    ''' <summary>
    ''' Works on whichever tab is selected. The last grid row is never removed, and the user must
    ''' confirm first. The row is removed from the backing table by grid row index, only if that
    ''' index exists in the table, and totals are recalculated afterwards.
    ''' </summary>
    Private Sub ShowRemove2()
        Try

            Dim strtabname As String = String.Empty
            strtabname = tab2.SelectedTab.Name.ToLower
            Select Case strtabname.ToLower
                Case tpgInvoice.Name.ToLower
                    If dgrInvoice.CurrentCell IsNot Nothing Then
                        If dgrInvoice.CurrentCell.RowIndex <> dgrInvoice.RowCount - 1 Then
                            If mShowMessage("Bạn có muốn xóa dòng đang focus trên lưới chi tiết?", mStrAddMessgNotUpdate, "Thoát", mStrCaptionMessage) = DialogResult.Yes Then
                                ' Guards against a grid row that has no table row behind it; such
                                ' a row is left alone.
                                If dgrInvoice.CurrentCell.RowIndex < dtbGrid1.Rows.Count Then
                                    dtbGrid1.Rows.RemoveAt(dgrInvoice.CurrentCell.RowIndex)
                                End If
                            End If
                        End If
                    End If
                Case tpgMaterial.Name.ToLower
                    If dgrMaterial.CurrentCell IsNot Nothing Then
                        If dgrMaterial.CurrentCell.RowIndex <> dgrMaterial.RowCount - 1 Then
                            If mShowMessage("Bạn có muốn xóa dòng đang focus trên lưới chi tiết?", mStrAddMessgNotUpdate, "Thoát", mStrCaptionMessage) = DialogResult.Yes Then
                                If dgrMaterial.CurrentCell.RowIndex < dtbGrid2.Rows.Count Then
                                    dtbGrid2.Rows.RemoveAt(dgrMaterial.CurrentCell.RowIndex)
                                End If
                            End If
                        End If
                    End If

            End Select

            ' Runs even when nothing was removed, so totals are refreshed on every call.
            CalTotalDetails()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub mnuInsert2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode.ToUpper = MODE_VIEW Then Exit Sub
        ShowInsert2()
    End Sub

    ''' <summary>
    ''' Only the invoice tab is handled. It copies every cell of the row above into the current row,
    ''' overwriting what it holds; for example, with focus on row 3 it takes row 2's values.
    ''' </summary>
    Private Sub ShowInsert2()
        Try
            Dim strtabname As String
            strtabname = tab2.SelectedTab.Name
            Select Case strtabname.ToLower
                Case tpgInvoice.Name.ToLower
                    If dgrInvoice.CurrentCell IsNot Nothing Then
                        ' Row 0 has no row above it to copy.
                        If dgrInvoice.CurrentCell.RowIndex = 0 Then Exit Sub
                        ' On the last grid row, ShowAddnewGrid is called first, and the current
                        ' row is read only after it.
                        If dgrInvoice.CurrentCell.RowIndex = dgrInvoice.RowCount - 1 Then
                            ShowAddnewGrid()
                        End If
                        Dim row As DataGridViewRow = dgrInvoice.CurrentRow
                        Dim rowcopy As DataGridViewRow = dgrInvoice.Rows(dgrInvoice.CurrentCell.RowIndex - 1)

                        Dim j As Integer = 0
                        For j = 0 To rowcopy.Cells.Count - 1
                            row.Cells(j).Value = rowcopy.Cells(j).Value
                        Next
                    End If

            End Select

            CalTotalDetails()
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    Private Sub mnuFormula2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode.ToUpper = MODE_VIEW Then Exit Sub
        ShowFormula2()
    End Sub

    ''' <summary>
    ''' Acts only when the current cell is in the clAmountTotalSub column. The result of the
    ''' frmFormula dialog is written there as text with quantity digits, then ShowUnitPrice is run
    ''' for that column.
    ''' </summary>
    Private Sub ShowFormula2()
        If dgrInvoice.CurrentCell Is Nothing Then Exit Sub
        Dim dblAmount As Double
        Dim frm As frmFormula
        Dim dgr As DataGridViewRow = dgrInvoice.CurrentRow
        If dgrInvoice.Columns(dgrInvoice.CurrentCell.ColumnIndex).Name <> clAmountTotalSub.Name Then
            Exit Sub
        End If
        dblAmount = 0
        frm = New frmFormula
        mShowFromDialog(frm)
        dblAmount = frm.dblResult
        dgr.Cells(clAmountTotalSub.Name).Value = mFormatNumber(dblAmount, mIntDigit_Quantity)
        ShowUnitPrice(clAmountTotalSub.Name)
    End Sub

    ''' <summary>
    ''' This and the following forwarders act only in view mode and only while the target button is
    ''' enabled, so a shortcut never does more than the button allows.
    ''' </summary>
    Private Sub mnuAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdAddNew.Enabled Then
            cmdAddNew_Click(sender, e)
        End If
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdClose.Enabled Then
            cmdClose_Click(sender, e)
        End If
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdEdit.Enabled Then
            cmdEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdDelete.Enabled Then
            cmdDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdPrint.Enabled Then
            cmdPrint_Click(sender, e)
        End If
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdCopy.Enabled Then
            cmdCopy_Click(sender, e)
        End If
    End Sub

    Private Sub mnuSearchSalesNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdSearchSalesNote.Enabled Then
            cmdSearchSalesNote_Click(sender, e)
        End If
    End Sub

    Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdRefresh.Enabled Then
            cmdRefresh_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Cancel and mnuFind2 work the other way round and act only outside view mode. Cancel reuses
    ''' the close button's handler.
    ''' </summary>
    Private Sub mnuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not strMode = MODE_VIEW And cmdClose.Enabled Then
            cmdClose_Click(sender, e)
        End If
    End Sub

    Private Sub mnuFind2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not strMode = MODE_VIEW And cmdFind.Enabled Then
            cmdFind_Click(sender, e)
        End If
    End Sub

    Private Sub mnuFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If strMode = MODE_VIEW And cmdFind.Enabled Then
            cmdFind_Click(sender, e)
        End If
    End Sub

    Private Sub dgrInvoice_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dgrInvoice_RowLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dgrMaterial_RowLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Shows product and stock information for the cell being left. Nothing happens when the grid
    ''' has no current cell.
    ''' </summary>
    Private Sub dgrInvoice_CellLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If dgrInvoice.CurrentCell Is Nothing Then Exit Sub
            Dim strColName As String = dgrInvoice.Columns(dgrInvoice.CurrentCell.ColumnIndex).Name
            ShowInfoOnDetail(strColName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub dgrMaterial_CellLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If dgrMaterial.CurrentCell Is Nothing Then Exit Sub
            Dim strColName As String = dgrMaterial.Columns(dgrMaterial.CurrentCell.ColumnIndex).Name
            ShowInfoOnDetail2(strColName)
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills lblInfo from the current invoice row. A blank cell shows the default text. The
    ''' product, product-name, sub-amount and unit columns show product and stock details. Any other
    ''' column shows the default text.
    ''' </summary>
    Private Sub ShowInfoOnDetail(ByVal strColName As String)
        Dim intColIndex As Integer
        Dim dblQuantity, dblPrice As Double
        Dim objProduct As Object
        Dim strProductInfo, strStockInfo, strUnitInfo, strPriceInfo, strAmountInfo, strCellValue, strProductCode, strStockCode As String
        Dim dteFromDate, dteToDate As DateTime
        Try
            strCellValue = String.Empty
            strUnitInfo = String.Empty
            strPriceInfo = String.Empty
            strAmountInfo = String.Empty
            strProductInfo = String.Empty
            strStockInfo = String.Empty
            dblPrice = 0
            dblQuantity = 0
            ' Concatenating with String.Empty turns a Nothing cell value into an empty string
            ' before the code checks below.
            strProductCode = CStr(dgrInvoice.CurrentRow.Cells(clProductCode.Name).Value & String.Empty)
            strStockCode = CStr(dgrInvoice.CurrentRow.Cells(clStockCode.Name).Value & String.Empty)
            strCellValue = CStr(dgrInvoice.CurrentCell.Value & String.Empty)
            intColIndex = dgrInvoice.CurrentCell.ColumnIndex
            If strCellValue.Trim = String.Empty Then
                lblInfo.Text = mStrDefaultInfo
                Exit Sub
            End If

            Select Case strColName.ToLower
                Case clProductName.Name.ToLower, clProductCode.Name.ToLower, clAmountTotalSub.Name.ToLower, clUnit.Name.ToLower
                    objProduct = ProductBus.GetItemByKey(strProductCode)
                    If objProduct IsNot Nothing Then
                        ' Shows the product ID followed directly by its name. If no product is
                        ' found, the product part stays empty.
                        strProductInfo = CType(objProduct, ProductEntity).ID & "" & CType(objProduct, ProductEntity).Name
                    End If
                    ' The range starts on day 1 of the voucher's month in the voucher's year, and
                    ' ends on the voucher date.
                    dteFromDate = New DateTime(CDate(txtVoucherDate.Text).Year, CDate(txtVoucherDate.Text).Month, 1)
                    dteToDate = CDate(txtVoucherDate.Text)
                    ' Stock figures need both a product code and a stock code. For a voucher dated
                    ' the 15th, they cover the 1st to the 15th of that month.
                    If Not strProductCode = String.Empty And Not strStockCode = String.Empty Then
                        strStockInfo = GetStockInfo(strProductCode, strStockCode, dteFromDate, dteToDate)
                    End If
                    lblInfo.Text = mGetTextForLabelInfo(lblInfo, strProductInfo, strStockInfo)
                Case Else
                    lblInfo.Text = mStrDefaultInfo
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#End Region
End Class
