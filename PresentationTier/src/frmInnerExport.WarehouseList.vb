' Code-behind for an inner warehouse export form that keeps two DataTables (WarehouseExportTable
' and WarehouseImportTable) behind two grids, dtgList and dtgDetailList, and recomputes their
' totals and the customer's debt through CalcTotal. Row deletes, row copies and customer lookups
' all edit the tables or the customer code and then call CalcTotal, so the total textboxes follow
' the grids. The customer and employee code boxes share one key scheme: Enter and the arrow keys
' move focus, F4 opens a lookup dialog and F5 reloads. The mode string strFormActionType gates
' every editing path, and PREVIEW blocks changes. Button KeyPress and KeyDown handlers forward to
' the Click handlers, split by whether the form is in PREVIEW.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule
Imports Protect
Imports SMcommon
Imports VELRIVIA.ComBoBoxSearch
Partial Public Class frmInnerExport
    Inherits System.Windows.Forms.Form

    'Trang thai cua form
    Dim strFormActionType As String
    ''' <summary>
    ''' Set in txtInvoiceNo_Leave to the last four characters of the voucher code number.
    ''' </summary>
    Dim strNotifyAutoCode As String
    ''' <summary>
    ''' ID picked in the voucher search dialog; LoadInfo is called with it and it is matched against
    ''' lstInnerExport.
    ''' </summary>
    Dim strDocumentRefID As String
    ''' <summary>
    ''' Position in lstInnerExport of the voucher found by btnDocumentRef_Click.
    ''' </summary>
    Dim currentIndex As Integer
    ''' <summary>
    ''' intYear and intMonth are passed to the voucher search dialog; ShowStatus also uses intYear
    ''' as the year of the stock period start.
    ''' </summary>
    Dim intYear As Integer
    Dim intMonth As Integer
    ''' <summary>
    ''' Holds InnerExportEntity items that btnDocumentRef_Click searches by ID.
    ''' </summary>
    Dim lstInnerExport As ArrayList
    ''' <summary>
    ''' Backing rows for dtgList; rows are removed by grid row index, so grid rows are expected to
    ''' map one to one and in order onto this table.
    ''' </summary>
    Dim WarehouseExportTable As DataTable
    ''' <summary>
    ''' Backing rows for dtgDetailList, handled by index in the same way as WarehouseExportTable.
    ''' </summary>
    Dim WarehouseImportTable As DataTable

#Region "function"
    ''' <summary>
    ''' Tinh tong thanh tien, tong so luong
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub CalcTotal()
        ' Accumulators start at zero, so an empty grid gives zero totals.
        Dim dblTotalAmount As Double = 0
        Dim dblTotalAOriginal As Double = 0
        Dim dblTotalQuantity As Double = 0
        Dim dblTotalS As Double = 0
        Dim dblTotalmQuantity As Double = 0
        Dim dblTotalmAmount As Double = 0
        Dim dblTotalmValue As Double = 0

        Dim rowDGV As DataGridViewRow
        Try
            ' Every grid row is summed, including the new-row placeholder.
            For Each rowDGV In dtgList.Rows
                dblTotalAmount += mGetNumberDouble(rowDGV.Cells(colximtotal.Name).Value)
                dblTotalQuantity += mGetNumberDouble(rowDGV.Cells(colximquantity.Name).Value)
                dblTotalS += mGetNumberDouble(rowDGV.Cells(colxbqty.Name).Value)
            Next
            ' Amounts use the amount digit setting and quantities the quantity digit setting when
            ' shown in the total boxes.
            txtTotalAmount.Text = mFormatNumber(dblTotalAmount, mIntDigit_Amount)
            txtimquantity.Text = mFormatNumber(dblTotalQuantity, mIntDigit_Quantity)
            txtbquanti.Text = mFormatNumber(dblTotalS, mIntDigit_Quantity)

            Dim rowDGVDetail As DataGridViewRow
            ' The detail grid sums its quantity, total and amount columns into its own three
            ' footer boxes.
            For Each rowDGVDetail In dtgDetailList.Rows
                dblTotalmQuantity += mGetNumberDouble(rowDGVDetail.Cells(colmquantity.Name).Value)
                dblTotalmAmount += mGetNumberDouble(rowDGVDetail.Cells(coltotal.Name).Value)
                dblTotalmValue += mGetNumberDouble(rowDGVDetail.Cells(colmamount.Name).Value)
            Next
            txtTotalquantity.Text = mFormatNumber(dblTotalmQuantity, mIntDigit_Quantity)
            txtDetailTotal.Text = mFormatNumber(dblTotalmAmount, mIntDigit_Quantity)
            txtDetailAmount.Text = mFormatNumber(dblTotalmValue, mIntDigit_Amount)

            Dim dblAmountOld As Double = 0
            Dim dblExchangeAmountOld As Double = 0
            Dim dblDebt As Double = 0
            Dim dblAmount As Double = 0
            Dim dblVoucherSpare As Double = 0
            Dim dblVoucherAmount As Double = 0

            ' The amount used from here on is read back from the formatted total box, not taken
            ' from the raw sum.
            dblAmount = mGetNumberDouble(txtTotalAmount.Text)
            dblVoucherSpare = mGetNumberDouble(txtVoucherSpare.Text)

            dblVoucherAmount = mGetNumberDouble(txtVoucherAmount.Text)

            If Not txtCodeCustomer.Text = String.Empty Then
                ' Fetches the customer's closing receivable as of the invoice date; CDate throws
                ' on an unreadable date, and the Catch below reports it.
                dblAmountOld = GlobalBus.GetCloseReceivableObject(txtCodeCustomer.Text, CDate(txtInvoiceDate.Text))

                ' In EDIT and NEW the current voucher amount minus the spare voucher value is
                ' added to the fetched balance; other modes keep the fetched balance.
                If strFormActionType = FORMTYPE.EDIT Then
                    dblAmountOld = dblAmountOld - dblExchangeAmountOld + dblAmount - dblVoucherSpare
                ElseIf strFormActionType = FORMTYPE.NEW Then
                    dblExchangeAmountOld = 0
                    dblAmountOld = dblAmountOld - dblExchangeAmountOld + dblAmount - dblVoucherSpare
                Else
                    dblAmountOld = dblAmountOld - dblExchangeAmountOld
                End If

                ' Worked example in NEW with balance 1000, amount 300 and spare 50: the balance
                ' becomes 1000 + 300 - 50 = 1250, so debt = 1250 + 50 - 300 = 1000. In PREVIEW the
                ' same inputs give 1000 + 50 - 300 = 750.
                dblDebt = dblAmountOld + dblVoucherSpare - dblAmount

                txtDebtPayment.Text = mFormatNumber(dblDebt, 0)
                ' Amount still to pay is the total minus voucher amount minus spare, for example
                ' 300 - 100 - 50 = 150, shown with no decimals.
                txtAmount1.Text = mFormatNumber(dblAmount - dblVoucherAmount - dblVoucherSpare, 0)
            Else
                ' With no customer code the debt box is left untouched and only the amount to pay
                ' is recomputed.
                txtAmount1.Text = mFormatNumber(dblAmount - dblVoucherAmount - dblVoucherSpare, 0)
            End If

            If strFormActionType.ToUpper = FORMTYPE.PREVIEW Or strFormActionType.ToUpper = FORMTYPE.DELETE Then
                Exit Sub
            End If
        Catch ex As Exception
            ' Any failure, such as a bad date or a failed receivable lookup, is shown to the user
            ' instead of propagating out of the event.
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Xu ly phim F4 cho tung textbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub txtCodeCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter is suppressed so the textbox does not process it, and focus moves to the next
        ' control.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtCodeCustomer.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtCodeCustomer.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strFormActionType = FORMTYPE.PREVIEW Then Exit Sub
            Dim mnuItem As MenuEntity = MenuBus.GetItemByCommand(mConStrCustomer)
            Dim frm As frmCustomerList = New frmCustomerList(mnuItem.itemID)
            mShowFromDialog(frm)
            GetDebtPayment()
        ElseIf e.KeyCode = Keys.F5 Then
            If strFormActionType = FORMTYPE.PREVIEW Then Exit Sub
            GetDebtPayment()
        End If
    End Sub

    ''' <summary>
    ''' Nguoi dung nhap bo tay cai ma khach hang
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub txtCodeCustomer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Leaving the box to pick from its dropdown list must not trigger a lookup.
            If txtCodeCustomer.blnShowList Then Exit Sub
            'Khong xoa du lieu o day, nguoi dung de-lay focus ra ngoai, chuong trinh se tu dong xoa de-lieu
            'ma chua kip nhin thay du-lieu
            If strFormActionType = FORMTYPE.PREVIEW Then Exit Sub
            ' An empty code leaves the debt and totals as they are.
            If txtCodeCustomer.Text.Trim = String.Empty Then
                Exit Sub
            End If
            Dim strCustomerID As String = txtCodeCustomer.Text
            ' The debt is loaded first so that CalcTotal works from the new customer's values.
            GetDebtPayment(strCustomerID)
            CalcTotal()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same key scheme as the customer code box, but F4 and F5 reload the employee through
    ''' GetEmployee.
    ''' </summary>
    Private Sub txtCodeEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtCodeEmployee.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtCodeEmployee.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strFormActionType = FORMTYPE.PREVIEW Then Exit Sub
            Dim mnuItem As MenuEntity = MenuBus.GetItemByCommand(mConStrEmployee)
            Dim frm As frmEmployeeList = New frmEmployeeList(mnuItem.itemID)
            mShowFromDialog(frm)
            GetEmployee()
        ElseIf e.KeyCode = Keys.F5 Then
            If strFormActionType = FORMTYPE.PREVIEW Then Exit Sub

            GetEmployee()
        End If
    End Sub
    ''' <summary>
    ''' Fills the employee name from the typed code when focus leaves, skipping while the dropdown
    ''' is open or in PREVIEW.
    ''' </summary>
    Private Sub txtCodeEmployee_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            'Khong xoa du lieu o day, nguoi dung de-lay focus ra ngoai, chuong trinh se tu dong xoa de-lieu
            'ma chua kip nhin thay du-lieu
            If txtCodeEmployee.blnShowList Then Exit Sub
            If strFormActionType = FORMTYPE.PREVIEW Then Exit Sub
            ' An empty code clears the shown name.
            If txtCodeEmployee.Text.Trim = String.Empty Then
                If strFormActionType <> FORMTYPE.PREVIEW Then
                    txtNameEmployee.Text = String.Empty
                End If
                Exit Sub
            End If
            Dim strEmployeeID As String = txtCodeEmployee.Text
            ' If the lookup returns Nothing, reading Name throws and the Catch reports it.
            Dim objEmployee As EmployeeEntity = EmployeeBus.GetItemByKey(strEmployeeID)
            txtNameEmployee.Text = objEmployee.Name
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the invoice number field needs an invoice date; without one the user is warned and
    ''' sent back to the date box.
    ''' </summary>
    Private Sub txtInvoiceNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW Then Exit Sub
        If txtInvoiceDate.Text.Trim = String.Empty Then
            mShowMessage("", "", "", mStrCaptionMessage)
            txtInvoiceDate.Focus()
            Exit Sub
        End If

        Dim objKeyNew As KeyNew = New KeyNew
        objKeyNew.testOK(txtInvoiceDate.Text)
        ' Keeps the last four characters of the trimmed code, for example a code ending in 0012
        ' gives 0012; shorter codes are kept whole.
        strNotifyAutoCode = Strings.Right(txtCodeNO.Text.Trim, 4)
    End Sub

    ''' <summary>
    ''' Opens the voucher search for intMonth and intYear; nothing happens if the dialog returns an
    ''' empty ID.
    ''' </summary>
    Private Sub btnDocumentRef_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frm As frmSearchVoucher = New frmSearchVoucher(mstrMenuCode, 0, intMonth, intYear)

        mShowFromDialog(frm)
        If frm.retID <> String.Empty Then
            Me.strDocumentRefID = frm.retID
            LoadInfo(strDocumentRefID)
            ' Finds the chosen voucher in lstInnerExport by ID; if it is not there, currentIndex
            ' keeps its old value.
            For Each obj As InnerExportEntity In lstInnerExport
                If obj.ID = Me.strDocumentRefID Then
                    Me.currentIndex = lstInnerExport.IndexOf(obj)
                    Exit For
                End If
            Next
            ' Runs btnGoPrevious_Click after LoadInfo and the index update.
            btnGoPrevious_Click()
        End If
    End Sub

    ''' <summary>
    ''' Deleting rows is blocked in PREVIEW.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType.ToUpper = FORMTYPE.PREVIEW Then Exit Sub
        DeleteSelectedRow()
    End Sub
    ''' <summary>
    ''' Xử lý nút xóa hàng trong grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DeleteSelectedRow()
        ' Picks the grid from the selected tab, comparing names in lower case.
        Dim strTable As String
        Try
            strTable = String.Empty
            strTable = tabWarehouse.SelectedTab.Name.ToLower()
            Select Case strTable.ToLower
                Case tpgList.Name.ToLower
                    If Not (dtgList.CurrentCell Is Nothing) Then
                        ' The last grid row is the new-row placeholder and is never deleted.
                        If dtgList.CurrentCell.RowIndex <> dtgList.RowCount - 1 Then
                            If mShowMessage(mStrConfirmDeleteRow, "", "", mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                                ' The index is checked against the table, because the grid can
                                ' show one row more than the table holds.
                                If dtgList.CurrentCell.RowIndex < WarehouseExportTable.Rows.Count Then
                                    WarehouseExportTable.Rows.RemoveAt(dtgList.CurrentCell.RowIndex)
                                End If
                            End If
                        End If
                    End If
                Case tpgDetailList.Name.ToLower
                    If Not (dtgDetailList.CurrentCell Is Nothing) Then
                        If dtgDetailList.CurrentCell.RowIndex <> dtgDetailList.RowCount - 1 Then
                            If mShowMessage(mStrConfirmDeleteRow, "", "", mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                                If dtgDetailList.CurrentCell.RowIndex < WarehouseImportTable.Rows.Count Then
                                    WarehouseImportTable.Rows.RemoveAt(dtgDetailList.CurrentCell.RowIndex)
                                End If
                            End If
                        End If
                    End If
            End Select
            ' Totals are recomputed after every path, even when the user declines the delete.
            CalcTotal()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnAddup_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType.ToUpper = FORMTYPE.PREVIEW Then Exit Sub
        InsertSelectedRow()
    End Sub
    ''' <summary>
    ''' Copies every cell value of the row above into the current row of dtgList; other tabs are
    ''' ignored.
    ''' </summary>
    Private Sub InsertSelectedRow()
        Dim strTable As String
        Try
            strTable = tabWarehouse.SelectedTab.Name
            Select Case strTable.ToLower
                Case tpgList.Name.ToLower
                    If Not (dtgList.CurrentCell Is Nothing) Then
                        ' Row 0 has no row above it to copy from.
                        If dtgList.CurrentCell.RowIndex = 0 Then
                            Exit Sub
                        Else
                            ' When the cursor is on the placeholder row, a real table row is added
                            ' first so the copied values have a row to go to.
                            If dtgList.CurrentCell.RowIndex = dtgList.RowCount - 1 Then
                                InsertSelectedRowToGridActive()
                            End If
                            Dim objCurrentRow As DataGridViewRow = dtgList.CurrentRow
                            ' Example: with the cursor on row 3, every cell of row 2 is copied
                            ' into row 3, cell by cell in column order.
                            Dim objRow As DataGridViewRow = dtgList.Rows(dtgList.CurrentCell.RowIndex - 1)
                            Dim i As Integer = 0
                            For i = 0 To objRow.Cells.Count - 1
                                objCurrentRow.Cells(i).Value = objRow.Cells(i).Value
                            Next
                        End If
                    End If
            End Select
            CalcTotal()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnResetRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType.ToUpper = FORMTYPE.PREVIEW Then Exit Sub
        ResetSelectedRow()
    End Sub

    ''' <summary>
    ''' Only works when the current cell is in the export quantity column; other columns exit
    ''' without opening anything.
    ''' </summary>
    Private Sub ResetSelectedRow()
        If Not (dtgList.CurrentCell Is Nothing) Then
            Dim objRow As DataGridViewRow = dtgList.CurrentRow
            If dtgList.Columns(dtgList.CurrentCell.ColumnIndex).Name <> colximquantity.Name Then Exit Sub
            Dim dblResult As Double = 0
            Dim frm As New frmFormula
            ' The formula dialog's result is written as the new quantity, formatted with the
            ' quantity digits.
            mShowFromDialog(frm)
            dblResult = frm.dblResult
            objRow.Cells(colximquantity.Name).Value = mFormatNumber(dblResult, mIntDigit_Quantity)
            ' UpdateRowByColumn is then run for the quantity column.
            UpdateRowByColumn(colximquantity.Name)
        End If
    End Sub

    ''' <summary>
    ''' The KeyPress forwarders act only in PREVIEW and only when their button is enabled.
    ''' </summary>
    Private Sub btnNew_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnNew.Enabled Then
            btnNew_Click(sender, e)
        End If
    End Sub

    Private Sub btnEdit_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub btnRemove_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnRemove.Enabled Then
            btnRemove_Click(sender, e)
        End If
    End Sub

    Private Sub btnPrint_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    Private Sub btnFirst_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnFirst.Enabled Then
            btnFirst_Click(sender, e)
        End If
    End Sub

    Private Sub btnLast_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnLast.Enabled Then
            btnLast_Click(sender, e)
        End If
    End Sub

    Private Sub btnDocumentRef_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnDocumentRef.Enabled Then
            btnDocumentRef_Click(sender, e)
        End If
    End Sub

    Private Sub btnCopy_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnNext_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnNext.Enabled Then
            btnNext_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The KeyDown forwarders are the opposite: they act only outside PREVIEW, and only when the
    ''' button is enabled.
    ''' </summary>
    Private Sub btnEdit_KeyDown(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not (strFormActionType = FORMTYPE.PREVIEW) And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub btnPrevious_KeyDown(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not (strFormActionType = FORMTYPE.PREVIEW) And btnPrevious.Enabled Then
            btnPrevious_Click(sender, e)
        End If
    End Sub

    Private Sub btnPrevious_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If strFormActionType = FORMTYPE.PREVIEW And btnPrevious.Enabled Then
            btnPrevious_Click(sender, e)
        End If
    End Sub

    Private Sub dtgList_CellContentClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dtgDetailList_CellContentClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tabWarehouse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' hanh dong xay ra khi con tro di chuyen o tren datagridview
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dtgList_CellEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each move to a new cell refreshes the info label for that cell's column.
        Try
            If Not (dtgList.CurrentCell Is Nothing) Then
                Dim strColumnName As String = dtgList.Columns(dtgList.CurrentCell.ColumnIndex).Name
                ShowStatus(strColumnName)
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hien thi thong tin san pham tai o dang chon trong dtgList
    ''' </summary>
    ''' <param name="strColumnName"></param>
    ''' <remarks></remarks>
    Private Sub ShowStatus(ByVal strColumnName As String)
        Try
            Dim strcell As String = String.Empty
            Dim strBarCode As String = String.Empty
            Dim strLotNumber As String = String.Empty
            Dim strSerialNumber As String = String.Empty
            Dim strProductIDName As String = String.Empty
            Dim strAmount As String = String.Empty
            Dim dblQuantity As Double = 0
            Dim dblQuantityOld As Double = 0
            ' Concatenating with String.Empty turns a Nothing cell value into an empty string, so
            ' the ID checks below work on text.
            Dim strPoductID As String = dtgList.CurrentRow.Cells(colximidse.Name).Value & String.Empty
            Dim strWarehouseID As String = dtgList.CurrentRow.Cells(colWarehouseID.Name).Value & String.Empty
            strcell = dtgList.CurrentCell.Value & String.Empty
            Dim intColumnIndex As Integer = dtgList.CurrentCell.ColumnIndex
            ' An empty cell shows the default info text and skips the product and stock lookups.
            If strcell.Trim = String.Empty Then
                lblInfo.Text = mStrDefaultInfo
                Exit Sub
            End If

            Select Case strColumnName.ToLower
                ' Only the product and quantity columns show product details; any other column
                ' gets the default text.
                Case colProductID.Name.ToLower, colximidse.Name.ToLower, colximquantity.Name.ToLower, colProductID1.Name.ToLower
                    Dim objProduct As ProductEntity = ProductBus.GetItemByKey(strPoductID)
                    If Not (objProduct Is Nothing) Then
                        strProductIDName = objProduct.ID & mStrSpace2 & objProduct.Name
                    End If
                    Dim dttitinfo As Date
                    Dim dttinfo As Date
                    ' The stock period runs from day 1 of the invoice month, taken in intYear, to
                    ' the invoice date. For example, an invoice on the 15th of month 3 gives day 1
                    ' to day 15 of month 3 in intYear.
                    dttitinfo = New Date(intYear, CDate(txtInvoiceDate.Text).Month, 1)
                    dttinfo = CDate(txtInvoiceDate.Text)
                    ' Stock is only looked up when both product and warehouse IDs are filled in;
                    ' otherwise the label shows the product name with an empty amount.
                    If (strPoductID <> String.Empty) And (strWarehouseID <> String.Empty) Then
                        strAmount = GetAmountProductInWH(strPoductID, strWarehouseID, dttitinfo, dttinfo)
                    End If
                    lblInfo.Text = mGetTextForLabelInfo(lblInfo, strProductIDName, strAmount)
                Case Else
                    lblInfo.Text = mStrDefaultInfo
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Appends a blank row to the export table and redraws dtgList; InsertSelectedRow relies on
    ''' this to turn the placeholder row into a real row.
    ''' </summary>
    Private Sub InsertSelectedRowToGridActive()
        Try
            If WarehouseExportTable.Rows.Count = 0 Then
                WarehouseExportTable.Rows.Add(WarehouseExportTable.NewRow())
                Me.dtgList.Refresh()
            Else
                WarehouseExportTable.Rows.Add(WarehouseExportTable.NewRow())
                Me.dtgList.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Appends a blank row to the import table and redraws dtgDetailList.
    ''' </summary>
    Private Sub InsertSelectedRowToGridDeactive()
        Try
            If WarehouseImportTable.Rows.Count = 0 Then
                WarehouseImportTable.Rows.Add(WarehouseImportTable.NewRow())
                Me.dtgDetailList.Refresh()
            Else
                WarehouseImportTable.Rows.Add(WarehouseImportTable.NewRow())
                Me.dtgDetailList.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
End Class
