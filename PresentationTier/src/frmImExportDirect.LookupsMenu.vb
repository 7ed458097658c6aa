' Event handlers and helpers for a direct import/export voucher form. Supplier, customer,
' warehouse and employee code boxes fill their companion fields from the business tier, and F4/F5
' open or re-read pick lists. The detail grid's row commands edit the bound table mtblDataGrid and
' then call UpdateGridSummary. Menu and context items forward to the matching button handlers.
' Every handler is gated by the shared mode string mstrOpID, and search and navigation keep
' mintIndexPositionOfItem aligned with the voucher list mList.
Imports EntityTier
Imports BussinessTier
Imports SMmodule
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource


Partial Public Class frmImExportDirect
    Inherits System.Windows.Forms.Form

#Region "Private members"
    ''' <summary>
    ''' Lưu kiểu thao tác trên form
    ''' </summary>
    ''' <remarks></remarks>
    Private mstrOpID As String

    ''' <summary>
    ''' Lưu chứng từ đang được chọn trong danh sách
    ''' </summary>
    ''' <remarks></remarks>
    Private mstrVoucherId As String
    ''' <summary>
    ''' Lưu thứ tự của chứng từ đang được chọn trong danh sách
    ''' </summary>
    ''' <remarks></remarks>
    Private mintIndexPositionOfItem As Integer
    ''' <summary>
    ''' Lưu năm của chứng từ
    ''' </summary>
    ''' <remarks></remarks>
    Private mintYearVoucher As Integer
    ''' <summary>
    ''' Lưu tháng của chứng từ
    ''' </summary>
    ''' <remarks></remarks>
    Private mintMonthVoucher As Integer
    ''' <summary>
    ''' Lưu danh sách chứng từ
    ''' </summary>
    ''' <remarks></remarks>
    Private mList As ArrayList

    ''' <summary>
    ''' Lưu DataTable 
    ''' </summary>
    ''' <remarks></remarks>
    Private mtblDataGrid As DataTable
#End Region
#Region "Event"
    ''' <summary>
    ''' Fills the supplier name, address and contact from the typed code. No lookup runs while the
    ''' box's list is shown or while mstrOpID equals gc_add_new.
    ''' </summary>
    Private Sub txtSupplierId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtSupplierId.blnShowList Then Exit Sub
            If mstrOpID = gc_add_new Then Exit Sub
            If txtSupplierId.Text.Trim() = String.Empty Then
                ' This point is reached only when mstrOpID differs from gc_add_new, because the
                ' method has already returned in that case, so the three fields are always cleared
                ' here.
                If Not mstrOpID = gc_add_new Then
                    txtSupplierName.Text = String.Empty
                    txtSupplierAddress.Text = String.Empty
                    txtSupplierContact.Text = String.Empty
                End If
                ' With no supplier code, the three fields become editable and take mColorEnable so
                ' the details can be typed by hand.
                txtSupplierName.ReadOnly = False
                txtSupplierAddress.ReadOnly = False
                txtSupplierContact.ReadOnly = False
                txtSupplierName.BackColor = mColorEnable
                txtSupplierAddress.BackColor = mColorEnable
                txtSupplierContact.BackColor = mColorEnable
                Exit Sub
            End If
            ' Any text that is not blank is passed untrimmed, so " S01 " reaches LoadSupplierInfo
            ' with its spaces.
            Dim _supplierID As String = txtSupplierId.Text
            LoadSupplierInfo(_supplierID)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter suppresses the key and moves focus forward. Up and Down move focus only while the
    ''' box's list is closed, which leaves the arrows to the list when it is open. F4 opens the
    ''' customer list and then reads the chosen entry back. F5 only reads it back. Both F keys do
    ''' nothing when mstrOpID equals gc_add_new.
    ''' </summary>
    Private Sub txtCustomerId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' The arguments ask for the next control in tab order, tab stops only, including
            ' nested controls, wrapping at the end.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtCustomerId.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtCustomerId.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If mstrOpID = gc_add_new Then Exit Sub
            ' The menu entry found for the customers command supplies the itemID that
            ' frmCustomerList is opened with.
            Dim _itemMenu As MenuEntity = MenuBus.GetItemByCommand(mc_CustomersCommandId)
            Dim frmDialog As New frmCustomerList(_itemMenu.itemID)
            mShowFromDialog(frmDialog)

            ' Runs after the dialog has closed, so the selection made in it is what gets copied
            ' into the form.
            GetDataFromItemList()
        ElseIf e.KeyCode = Keys.F5 Then
            If mstrOpID = gc_add_new Then Exit Sub
            GetDataFromItemList()
        End If
    End Sub
    ''' <summary>
    ''' Looks up the customer by the untrimmed code and fills the name, address and contact. A blank
    ''' code clears the name and address and unlocks them for typing.
    ''' </summary>
    Private Sub txtCustomerId_Textchanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtCustomerId.blnShowList Then Exit Sub
            If mstrOpID = gc_add_new Then Exit Sub
            If txtCustomerId.Text.Trim() = String.Empty Then
                If Not mstrOpID = gc_add_new Then
                    txtCustomerName.Text = String.Empty
                    txtCustomerAddress.Text = String.Empty
                End If
                txtCustomerName.ReadOnly = False
                txtCustomerAddress.ReadOnly = False
                txtCustomerName.BackColor = mColorEnable
                txtCustomerAddress.BackColor = mColorEnable
                Exit Sub
            End If
            Dim _customerID As String = txtCustomerId.Text
            Dim objCustomer As CustomerEntity = CustomerBus.GetItemByKey(_customerID)

            ' On a match, the contact is filled as well, although the blank-code branch neither
            ' clears nor unlocks it.
            If objCustomer IsNot Nothing Then
                Me.txtCustomerName.Text = objCustomer.Name
                Me.txtCustomerAddress.Text = objCustomer.Address
                Me.txtCustomerContact.Text = objCustomer.Contact
            Else
                ' On an unknown code, the code itself is cleared along with the name, contact and
                ' tax code, and only the name is unlocked for manual entry.
                Me.txtCustomerId.Text = String.Empty
                Me.txtCustomerName.Text = String.Empty
                Me.txtCustomerContact.Text = String.Empty
                Me.txtCustomerTaxCode.Text = String.Empty
                Me.txtCustomerName.ReadOnly = False
                Me.txtCustomerName.BackColor = mColorEnable
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same focus keys as the customer box. Here F4 opens nothing, and F5 reloads the warehouse
    ''' through GetWarehouseFromItemList.
    ''' </summary>
    Private Sub txtWarehouseId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtWarehouseId.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtWarehouseId.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If mstrOpID = gc_add_new Then Exit Sub
        ElseIf e.KeyCode = Keys.F5 Then
            If mstrOpID = gc_add_new Then Exit Sub
            GetWarehouseFromItemList()
        End If
    End Sub
    ''' <summary>
    ''' Only clears the warehouse name when the code is blank. A code that is not blank triggers no
    ''' lookup in this handler.
    ''' </summary>
    Private Sub txtWarehouseId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtWarehouseId.blnShowList Then Exit Sub
            If mstrOpID = gc_add_new Then Exit Sub
            If txtWarehouseId.Text.Trim() = String.Empty Then
                txtWarehouseName.Text = String.Empty
                Exit Sub
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same key scheme as the customer box. F4 opens frmEmployeeList with the itemID of the menu
    ''' entry returned for the given command, then reads the selection back.
    ''' </summary>
    Private Sub txtEmployeeId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtEmployeeId.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtEmployeeId.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If mstrOpID = gc_add_new Then Exit Sub
            Dim _itemMenu As MenuEntity = MenuBus.GetItemByCommand("")
            Dim frmDialog As New frmEmployeeList(_itemMenu.itemID)
            mShowFromDialog(frmDialog)

            GetEmployeeFromItemList()
        ElseIf e.KeyCode = Keys.F5 Then
            If mstrOpID = gc_add_new Then Exit Sub
            GetEmployeeFromItemList()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the customer box, an unknown employee code stays in the box and only the name is
    ''' blanked.
    ''' </summary>
    Private Sub txtEmployeeId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtEmployeeId.blnShowList Then Exit Sub
            If mstrOpID = gc_add_new Then Exit Sub
            If txtEmployeeId.Text.Trim() = String.Empty Then
                If Not mstrOpID = gc_add_new Then
                    txtEmployeeName.Text = String.Empty
                End If
                Exit Sub
            End If
            Dim _employeeID As String = txtEmployeeId.Text
            Dim objEmployee As BaseEntity = EmployeeBus.GetItemByKey(_employeeID)
            If objEmployee IsNot Nothing Then
                txtEmployeeName.Text = objEmployee.Name
            Else
                txtEmployeeName.Text = String.Empty
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A blank voucher date shows a message and returns focus to the box, so the user cannot leave
    ''' it empty. Any other text is passed to Protect.KeyNew.testOK.
    ''' </summary>
    Private Sub txtVoucherDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new Then Exit Sub
        If txtVoucherDate.Text.Trim() = String.Empty Then
            mShowMessage("", "", "", mStrCaptionMessage)
            txtVoucherDate.Focus()
            Exit Sub
        End If
        Dim objKey As New Protect.KeyNew()
        objKey.testOK(txtVoucherDate.Text)
    End Sub
    ''' <summary>
    ''' Opens the voucher search for the current month and year. A returned ID loads that voucher
    ''' and re-syncs the list position, so Previous and Next continue from it.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frmDialog As New frmSearchVoucher("", 0, mintMonthVoucher, mintYearVoucher)
        mShowFromDialog(frmDialog)
        If frmDialog.retID <> String.Empty Then
            mstrVoucherId = frmDialog.retID
            LoadInfo(mstrVoucherId)
            ' This is a linear scan that stops at the first ID match. For example, list IDs A, B,
            ' C with retID C set the index to 2. If there is no match, the old index is kept. Each
            ' ArrayList element is cast to ImExportDirectEntity by the typed loop variable.
            For Each objItem As ImExportDirectEntity In mList
                If objItem.ID = mstrVoucherId Then
                    mintIndexPositionOfItem = mList.IndexOf(objItem)
                    Exit For
                End If
            Next
            ' Called after the index is updated, so the button states reflect the newly loaded
            ' voucher.
            SetNavigationButtons()
        End If
    End Sub
    Private Sub mnuDeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID.ToUpper() = gc_add_new Then Exit Sub
        DeleteRow()
    End Sub
    ''' <summary>
    ''' Removes the current detail row from mtblDataGrid after confirmation, and only while the
    ''' detail tab is selected.
    ''' </summary>
    Private Sub DeleteRow()
        Dim strTabName As String
        Dim ex As Exception
        Try
            strTabName = String.Empty
            strTabName = tabMain.SelectedTab.Name.ToLower()
            Select Case strTabName.ToLower()
                Case tabPageDetail.Name.ToLower()
                    If grdDetail.CurrentCell IsNot Nothing Then
                        ' The grid's last row is never deleted. For example, with RowCount 5, row
                        ' index 4 is skipped, while index 2 removes table row 2.
                        If grdDetail.CurrentCell.RowIndex <> grdDetail.RowCount - 1 Then
                            If mShowMessage("", "", "", mStrCaptionMessage) = DialogResult.Yes Then
                                ' Removal goes through the bound table by grid index, so this
                                ' relies on grid rows lining up with table rows. The bound check
                                ' keeps RemoveAt within range.
                                If grdDetail.CurrentCell.RowIndex < mtblDataGrid.Rows.Count Then
                                    mtblDataGrid.Rows.RemoveAt(grdDetail.CurrentCell.RowIndex)
                                End If
                            End If
                        End If
                    End If
            End Select
            ' Runs whether or not a row was removed, so the totals are recomputed even after a
            ' refusal.
            UpdateGridSummary()
        Catch ex
            mShowException(ex)
        End Try
    End Sub
    Private Sub mnuCopyRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID.ToUpper() = gc_add_new Then Exit Sub
        CopyPreviousRow()
    End Sub
    ''' <summary>
    ''' Copies every cell of the previous grid row into the current row, matching cells by position,
    ''' on the detail tab only.
    ''' </summary>
    Private Sub CopyPreviousRow()
        Dim strTabName As String
        Dim rowPrevious, rowCurrent As DataGridViewRow
        Dim i As Integer
        Dim ex As Exception
        Try
            strTabName = tabMain.SelectedTab.Name
            Select Case strTabName.ToLower()
                Case tabPageDetail.Name.ToLower()
                    If grdDetail.CurrentCell IsNot Nothing Then
                        ' The first row has no predecessor. Returning here also skips
                        ' UpdateGridSummary.
                        If grdDetail.CurrentCell.RowIndex = 0 Then Exit Sub
                        ' When the cursor is on the grid's last row, a table row is added first,
                        ' so the copied values land in a real data row.
                        If grdDetail.CurrentCell.RowIndex = grdDetail.RowCount - 1 Then
                            AddNewRow()
                        End If
                        rowCurrent = grdDetail.CurrentRow
                        rowPrevious = grdDetail.Rows(grdDetail.CurrentCell.RowIndex - 1)
                        i = 0
                        ' Copying is by cell index, so hidden columns are copied too and both rows
                        ' must share the same column layout.
                        For i = 0 To rowPrevious.Cells.Count - 1
                            rowCurrent.Cells(i).Value = rowPrevious.Cells(i).Value
                        Next
                    End If
            End Select
            UpdateGridSummary()
        Catch ex
            mShowException(ex)
        End Try
    End Sub
    Private Sub mnuFormula_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID.ToUpper() = gc_add_new Then Exit Sub
        ShowFormula()
    End Sub
    ''' <summary>
    ''' Lets the user compute a quantity in frmFormula and writes the result into the quantity cell.
    ''' Any other column is ignored.
    ''' </summary>
    Private Sub ShowFormula()
        If grdDetail.CurrentCell IsNot Nothing Then
            Dim dblResult As Double
            Dim frmDialog As frmFormula
            Dim rowCurrent As DataGridViewRow = grdDetail.CurrentRow
            If grdDetail.Columns(grdDetail.CurrentCell.ColumnIndex).Name <> colQuantity.Name Then Exit Sub
            dblResult = 0
            frmDialog = New frmFormula()
            mShowFromDialog(frmDialog)
            dblResult = frmDialog.dblResult
            ' The result is formatted to mIntDigit_Quantity digits before storing. CalculateAmount
            ' is then told the quantity column changed so dependent cells update.
            rowCurrent.Cells(colQuantity.Name).Value = mFormatNumber(dblResult, mIntDigit_Quantity)
            CalculateAmount(colQuantity.Name)
        End If
    End Sub
    ''' <summary>
    ''' Each of these menu items forwards to its button handler only when mstrOpID equals gc_add_new
    ''' and the button is enabled, so a disabled button also blocks its menu shortcut.
    ''' </summary>
    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnNew.Enabled Then
            btnNew_Click(sender, e)
        End If
    End Sub
    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub
    Private Sub mnuPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnPrevious.Enabled Then
            btnPrevious_Click(sender, e)
        End If
    End Sub
    Private Sub mnuNext_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnNext.Enabled Then
            btnNext_Click(sender, e)
        End If
    End Sub
    Private Sub mnuSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnSearch.Enabled Then
            btnSearch_Click(sender, e)
        End If
    End Sub
    Private Sub mnuHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Uses the opposite mode test from the menu items above: it fires only when mstrOpID differs
    ''' from gc_add_new.
    ''' </summary>
    Private Sub ctxEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not mstrOpID = gc_add_new And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same inverted test as ctxEdit, whereas ctxSave below requires mstrOpID to equal
        ' gc_add_new.
        If Not mstrOpID = gc_add_new And btnSave.Enabled Then
            btnSave_Click(sender, e)
        End If
    End Sub
    Private Sub ctxSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mstrOpID = gc_add_new And btnSave.Enabled Then
            btnSave_Click(sender, e)
        End If
    End Sub
    Private Sub frmImExportDirect_Activated(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub grdDetail_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub grdDetail_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region
#Region "Method"
    ''' <summary>
    ''' Shows product and stock details in lblInfo for the current cell, and falls back to
    ''' mStrDefaultInfo when the cell is blank or the column is not product ID, product name or
    ''' quantity.
    ''' </summary>
    Private Sub ShowProductInfo(ByVal strColumnName As String)
        Dim intColumnIndex As Integer
        Dim dblQuantity, dblAmount As Double
        Dim objProduct As Object
        Dim strProductInfo, strInventoryInfo, strUnit, strStoreName, strLotNo, strCellValue, strProductId, strStoreId As String
        Dim dtFromDate, dtToDate As DateTime
        Dim ex As Exception
        Try
            strCellValue = String.Empty
            strUnit = String.Empty
            strStoreName = String.Empty
            strLotNo = String.Empty
            strProductInfo = String.Empty
            strInventoryInfo = String.Empty
            dblAmount = 0
            dblQuantity = 0
            ' Concatenating with String.Empty turns a Nothing or DBNull cell value into a string,
            ' so the emptiness checks below need no null tests.
            strProductId = grdDetail.CurrentRow.Cells(colProductId.Name).Value & String.Empty
            strStoreId = grdDetail.CurrentRow.Cells(colStoreId.Name).Value & String.Empty
            strCellValue = grdDetail.CurrentCell.Value & String.Empty
            intColumnIndex = grdDetail.CurrentCell.ColumnIndex
            If strCellValue.Trim() = String.Empty Then
                lblInfo.Text = mStrDefaultInfo
                Exit Sub
            End If
            Select Case strColumnName.ToLower()
                Case colProductId.Name.ToLower(), colProductName.Name.ToLower(), colQuantity.Name.ToLower()
                    objProduct = ProductBus.GetItemByKey(strProductId)
                    If objProduct IsNot Nothing Then
                        ' The product ID and name are joined with an empty string between them, so
                        ' no separator appears.
                        strProductInfo = CType(objProduct, ProductEntity).ID & "" & CType(objProduct, ProductEntity).Name
                    End If
                    ' The stock period runs from day 1 of the voucher date's month, taken in
                    ' mintYearVoucher, up to the voucher date itself. For example, a date on the
                    ' 15th of month 3 gives day 1 to day 15 of month 3. CDate uses the current
                    ' culture, and text it cannot parse throws into the Catch.
                    dtFromDate = New DateTime(mintYearVoucher, CDate(txtVoucherDate.Text).Month, 1)
                    dtToDate = CDate(txtVoucherDate.Text)
                    ' Stock is looked up only when both the product and the store codes are
                    ' present. Otherwise only the product part is shown.
                    If Not strProductId = String.Empty And Not strStoreId = String.Empty Then
                        strInventoryInfo = GetInventoryInfo(strProductId, strStoreId, dtFromDate, dtToDate)
                    End If
                    lblInfo.Text = mGetTextForLabelInfo(lblInfo, strProductInfo, strInventoryInfo)
                Case Else
                    lblInfo.Text = mStrDefaultInfo
            End Select
        Catch ex
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Appends a blank row built from mtblDataGrid's schema and refreshes grdDetail. An empty table
    ''' takes the first branch, which does the same and returns early.
    ''' </summary>
    Private Sub AddNewRow()
        Try
            If mtblDataGrid.Rows.Count = 0 Then
                mtblDataGrid.Rows.Add(mtblDataGrid.NewRow())
                grdDetail.Refresh()
                Exit Sub
            End If
            mtblDataGrid.Rows.Add(mtblDataGrid.NewRow())
            grdDetail.Refresh()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region
End Class
