' Grid and shortcut handling for the import form: it edits the detail rows bound to the dtb
' DataTable, copies the row above into the current row, fills a quantity from a formula dialog,
' and shows stock on hand for the current product and store in lblInformation. Shortcut menu items
' forward to the form's button handlers, gated by the upper-cased action state and the matching
' button's Enabled flag. Adding and deleting detail rows both finish with SumFooter so the footer
' totals follow the table. mPrepareData loads the imports for the month picked in dtpMonth, then
' either shows the last one or binds an empty detail table. The info label path runs from the
' current-cell handler through mChangeLabelInformation to mGetInfo, which adjusts stored stock by
' the grid's quantities according to whether the form is viewing, copying or editing.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule.SMmodule
Partial Public Class frmImport
    Inherits System.Windows.Forms.Form
#Region "Variable"
    ''' <summary>
    ''' This holds a StateEnum name in upper case. All state checks compare against upper-cased
    ''' names.
    ''' </summary>
    ''' <summary>
    ''' index current
    ''' </summary>
    ''' <remarks></remarks>
    ''' <summary>
    ''' list Master
    ''' </summary>
    ''' <remarks></remarks>
    ''' <summary>
    ''' data Table Detail
    ''' </summary>
    ''' <remarks></remarks>
    ''' <summary>
    ''' tên bảng chính
    ''' </summary>
    ''' <remarks></remarks>
    ''' <summary>
    ''' ngày mặc định theo month - year
    ''' </summary>
    ''' <remarks></remarks>
#End Region
#Region "FormImport"

    ''' <summary>
    ''' Xóa dòng import detail được chọn trong datagridview
    ''' </summary>
    ''' <remarks>Tạo mới (06/08/2010)</remarks>
    Private Sub mDelImportDetail()
        Try
            Dim str As String = String.Empty
            ' Both sides of the tab test are lower-cased, so tab names match regardless of case;
            ' only the import detail tab has a delete action.
            str = Me.tabDetail.SelectedTab.Name.ToLower()
            Select Case str.ToLower()
                Case tabImportDetail.Name.ToLower()
                    If Me.dgDetail.CurrentCell IsNot Nothing Then
                        ' The last grid row is never deleted, even when it is the current row.
                        If Me.dgDetail.CurrentCell.RowIndex <> Me.dgDetail.RowCount - 1 Then
                            If mShowMessage(SysMessage.Delete_Confirm, SysMessageLabel.Immediately_Info, SysMessage.Question_Delete, mStrCaptionMessage) = DialogResult.Yes Then
                                ' The grid row index is used directly as the DataTable position,
                                ' so the row is removed only when that index exists in dtb; this
                                ' matches the intended row only while grid rows follow table
                                ' order.
                                If Me.dgDetail.CurrentCell.RowIndex < Me.dtb.Rows.Count Then
                                    Me.dtb.Rows.RemoveAt(Me.dgDetail.CurrentCell.RowIndex)
                                End If
                            End If
                        End If
                    End If
            End Select
            ' Totals are recalculated whether or not a row was removed, including after a "No"
            ' answer.
            Call SumFooter()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub cmdAddImportDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddDetail1.Click
        ' In view state the grid is read-only for this button, so nothing is added.
        If action.ToUpper = StateEnum.CheckView.ToString.ToUpper Then
            Exit Sub
        End If
        Call mAddImportDetail()
    End Sub
    ''' <summary>
    ''' thêm một dòng import detail trong datagridview
    ''' </summary>
    ''' <remarks>Tạo mới (06/08/2010)</remarks>
    Private Sub mAddImportDetail()
        Try
            Dim str As String = Me.tabDetail.SelectedTab.Name
            Select Case str.ToLower()
                Case tabImportDetail.Name.ToLower()
                    If Me.dgDetail.CurrentCell IsNot Nothing Then
                        ' Row 0 has no row above it to copy from, so the action stops there.
                        If Me.dgDetail.CurrentCell.RowIndex = 0 Then
                            Exit Sub
                        End If
                        ' When the cursor is on the last grid row, a blank table row is appended
                        ' first so the copied values have a row to go into.
                        If Me.dgDetail.CurrentCell.RowIndex = Me.dgDetail.RowCount - 1 Then
                            Call Me.mAddNewRowDatagridView()
                        End If
                        Dim dtgRowFirst As DataGridViewRow = Me.dgDetail.CurrentRow
                        ' Every cell of the row just above is copied into the current row by
                        ' column position; for example, with the cursor on row 3, row 2's values
                        ' overwrite row 3.
                        Dim dtgRowSecond As DataGridViewRow = Me.dgDetail.Rows(Me.dgDetail.CurrentCell.RowIndex - 1)
                        Dim I As Integer = 0
                        For I = 0 To dtgRowSecond.Cells.Count - 1
                            dtgRowFirst.Cells(I).Value = dtgRowSecond.Cells(I).Value
                        Next
                    End If
            End Select
            ' Totals are refreshed because the copied row now carries quantities.
            Call SumFooter()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub cmdUseFormula_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItem_Formula.Click
        ' The formula dialog is not offered in view state.
        If action.ToUpper = StateEnum.CheckView.ToString.ToUpper Then
            Exit Sub
        End If
        Call mUseFormula()
    End Sub
    ''' <summary>
    ''' thao tác công thức nhập
    ''' </summary>
    ''' <remarks>Tạo mới (26/08/2010)</remarks>
    Private Sub mUseFormula()
        If Me.dgDetail.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Dim dtgCurrentRow As DataGridViewRow = Me.dgDetail.CurrentRow
        ' The formula applies only to the quantity column; any other column is ignored.
        If Not Me.dgDetail.Columns(Me.dgDetail.CurrentCell.ColumnIndex).Name = Me.colQuantity.Name Then
            Exit Sub
        End If
        Dim dblResult As Double = 0
        Dim frm As New frmFormula
        ' The dialog is shown modally, and its dblResult is read only after it closes.
        mShowFromDialog(frm)
        dblResult = frm.dblResult
        ' The result is rounded to mIntDigit_Quantity digits before it is stored in the cell.
        dtgCurrentRow.Cells(Me.colQuantity.Name).Value = mFormatNumber(dblResult, mIntDigit_Quantity)
        ' The quantity column name is passed to CellEndEdit so the value goes through the same
        ' end-of-edit handling as a typed quantity.
        Call Me.CellEndEdit(colQuantity.Name)
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        ' Like the other shortcut items, this runs only when the form is in the state shown and
        ' the matching button is enabled, so a shortcut cannot do what the toolbar would refuse.
        If action = StateEnum.CheckView.ToString.ToUpper And btnAdd.Enabled Then
            Call btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If action = StateEnum.CheckView.ToString.ToUpper And btnEdit.Enabled Then
            ' In view state with edit enabled, this shortcut calls the save handler.
            Call cmdSave_Click(sender, e)
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If action = StateEnum.CheckView.ToString.ToUpper And btnDelete.Enabled Then
            Call cmdDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Copy.Click
        If action = StateEnum.CheckView.ToString.ToUpper And btnCopy.Enabled Then
            ' The copy shortcut is gated on btnCopy but calls the add handler.
            Call btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Search.Click
        If action = StateEnum.CheckView.ToString.ToUpper And btnSearch.Enabled Then
            Call btnSearch_Click(sender, e)
        End If
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If action = StateEnum.CheckView.ToString.ToUpper And btnSearch.Enabled Then
            ' Refreshing reloads the current month by running the month picker's change handler.
            Call dtpMonth_ValueChanged(sender, e)
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If action = StateEnum.CheckView.ToString.ToUpper And btnPrint.Enabled Then
            Call cmdPrintDocument_Click(sender, e)
        End If
    End Sub

    Private Sub mnuPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Nothing runs even when the condition holds.
        If action = StateEnum.CheckView.ToString.ToUpper And btnPrint.Enabled Then
        End If
    End Sub

    Private Sub mnuExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If action = StateEnum.CheckView.ToString.ToUpper And btnPrint.Enabled Then
            Call cmdPrintDocument_Click(sender, e)
        End If
    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Not binds tighter than And here, so this reads as "not in view state, and edit enabled":
        ' saving is offered only while editing.
        If Not action = StateEnum.CheckView.ToString.ToUpper And btnEdit.Enabled Then
            Call cmdSave_Click(sender, e)
        End If
    End Sub

    Private Sub mnuCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        ' Cancel is available only outside view state; it goes through the close handler.
        If Not action = StateEnum.CheckView.ToString.ToUpper And btnExit.Enabled Then
            Call cmdClose_Click(sender, e)
        End If
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        ' Close runs only in view state, whereas Cancel covers the other states.
        If action = StateEnum.CheckView.ToString.ToUpper And btnExit.Enabled Then
            Call cmdClose_Click(sender, e)
        End If
    End Sub

    Private Sub dtgDetailList_CellEnter(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dtgDetailList_CellLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dtgDetailList_CellValidated(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dtgDetailList_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' This is also called directly with Nothing arguments from mPrepareData, so a grid
            ' without a current cell must simply return.
            If Me.dgDetail.CurrentCell Is Nothing Then
                Exit Sub
            End If
            Dim strColumnName As String = Me.dgDetail.Columns(Me.dgDetail.CurrentCell.ColumnIndex).Name
            ' The column name decides whether the label shows stock information or the default
            ' text.
            Call Me.mChangeLabelInformation(strColumnName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' thay đổi label thông tin
    ''' </summary>
    ''' <remarks>Tạo mới (05/08/2010)</remarks>
    Private Sub mChangeLabelInformation(ByVal strColumnChange As String)
        Try
            Dim strProductID As String = String.Empty
            Dim strUnitID As String = String.Empty
            Dim strFromStoreID As String = String.Empty
            Dim strToStoreID As String = String.Empty
            Dim strProductName As String = String.Empty
            Dim strInfo As String = String.Empty
            Dim dblCurrentSum As Double = 0
            Dim dblCurrentSumProduct As Double = 0

            ' Cell values are appended to String.Empty so that null or DBNull cells become empty
            ' strings instead of failing.
            strProductID = Me.dgDetail.CurrentRow.Cells(Me.colProductID.Name).Value & String.Empty
            strFromStoreID = Me.dgDetail.CurrentRow.Cells(Me.colStoreID.Name).Value & String.Empty
            ' This holds the current cell's value, whatever its column; an empty current cell
            ' gives the default label.
            strUnitID = Me.dgDetail.CurrentCell.Value & String.Empty
            Dim intColumnCurrent As Integer = Me.dgDetail.CurrentCell.ColumnIndex
            If strUnitID.Trim = String.Empty Then
                Me.lblInformation.Text = mStrDefaultInfo

                Exit Try
            End If
            ' Only the product, store and quantity columns show stock figures; every other column
            ' shows mStrDefaultInfo.
            Select Case strColumnChange.ToLower()
                Case Me.colProductID.Name.ToLower(), Me.colStoreID.Name.ToLower(), Me.colQuantity.Name.ToLower()
                    Dim objProduct As ProductEntity
                    objProduct = ProductBus.GetItemByKey(strProductID)
                    If Not objProduct Is Nothing Then
                        strProductName = objProduct.ID & " - " & objProduct.Name
                    End If
                    ' The period starts on day 1 of txtDat's month, but the year comes from the
                    ' form's year field set from dtpMonth; a txtDat value that cannot be read as a
                    ' date throws and is reported by the Catch.
                    Dim dtmBeginDate As New Date(year, CDate(txtDat.Text).Month, 1)
                    Dim dtmEndDate As Date = CDate(txtDat.Text)
                    ' Stock is looked up only when both product and store are filled; otherwise
                    ' strInfo stays empty and the label shows the product name alone.
                    If Not strProductID = String.Empty And Not strFromStoreID = String.Empty Then
                        ' No destination store is passed, so the stock figure covers the source
                        ' store only.
                        strInfo = Me.mGetInfo(strProductID, strFromStoreID, Nothing, dtmBeginDate, dtmEndDate)
                    End If


                    ' mGetTextForLabelInfo combines the product name and the stock text into the
                    ' label's text.
                    Me.lblInformation.Text = mGetTextForLabelInfo(Me.lblInformation, strProductName, strInfo)
                Case Else
                    Me.lblInformation.Text = mStrDefaultInfo
            End Select


        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' thêm một dòng trong datagridview
    ''' </summary>
    ''' <remarks>Tạo mới (26/08/2010)</remarks>
    Private Sub mAddNewRowDatagridView()
        Try
            ' The grid is bound to dtb, so adding to the table and refreshing is what makes the
            ' new row appear.
            If Me.dtb.Rows.Count = 0 Then
                Me.dtb.Rows.Add(Me.dtb.NewRow)
                Me.dgDetail.Refresh()
            Else
                Me.dtb.Rows.Add(Me.dtb.NewRow)
                Me.dgDetail.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Function mGetInfo(ByVal strProductID As String, ByVal strFromStoreID As String, ByVal strToStoreID As String, ByVal dtmStartDate As Date, ByVal dtmToday As Date) As String
        Dim strReturn As String = String.Empty
        ' Every non-empty result starts with mStrQuantityInStock.
        Dim strFirstInfo As String = mStrQuantityInStock
        If strProductID = String.Empty Then
            Return strReturn
        End If
        ' The returned row holds stock for the period in the product's two units; a DBNull in
        ' either column is treated as 0.
        Dim rowQuantity As DataRow = GlobalBus.getQuantityInventory_2Unit(strProductID, strFromStoreID, strToStoreID, dtmStartDate, dtmToday)
        Dim dblQuantityInventoryFirst As Double = 0
        Dim dblQuantityInventorySecond As Double = 0
        If Not IsDBNull(rowQuantity.Item("QuantityInventory_First")) Then
            dblQuantityInventoryFirst = rowQuantity.Item("QuantityInventory_First")
        End If
        If Not IsDBNull(rowQuantity("QuantityInventory_Second")) Then
            dblQuantityInventorySecond = CDbl(rowQuantity("QuantityInventory_Second"))
        End If
        Dim dblQuantityOutFirst As Double = 0
        Dim dblQuantityOutSECOND As Double = 0
        Dim dblSumInFirst As Double = 0
        Dim dblSumInSECOND As Double = 0

        Dim strCurrentUnitID As String = String.Empty
        Dim strExchangeUnitID As String = String.Empty
        ' An unknown product gives an empty result because its units cannot be resolved.
        Dim objProduct As ProductEntity = ProductBus.GetItemByKey(strProductID)
        If objProduct Is Nothing Then
            Return strReturn
        End If
        ' UnitID is the product's main unit and UnitID2 its exchange unit; the two running totals
        ' below track each unit separately.
        strCurrentUnitID = objProduct.UnitID
        strExchangeUnitID = objProduct.UnitID2

        ' Only view, copy and edit states produce text; any other action value leaves the result
        ' empty.
        Select Case action
            Case StateEnum.CheckView.ToString.ToUpper
                ' In view state the stored stock is shown as it is, with no grid quantities added.
                If strCurrentUnitID <> strExchangeUnitID Then
                    strReturn = strFirstInfo & mFormatNumber(dblQuantityInventoryFirst, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strCurrentUnitID).Name & " - " & _
                                                              mFormatNumber(dblQuantityInventorySecond, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strExchangeUnitID).Name & String.Empty
                Else
                    strReturn = strFirstInfo & mFormatNumber(dblQuantityInventoryFirst, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strCurrentUnitID).Name
                End If
            Case StateEnum.CheckCopy.ToString.ToUpper
                ' In copy state nothing is saved yet, so quantities of grid rows for the same
                ' product and store are added to the stored stock.
                For Each objDGVRow As DataGridViewRow In Me.dgDetail.Rows
                    If objDGVRow.Cells(Me.colProductID.Name).Value & String.Empty = strProductID And objDGVRow.Cells(Me.colStoreID.Name).Value & String.Empty = strFromStoreID Then
                        ' A row counts toward a unit if either of its unit columns names that
                        ' unit, taking the paired quantity; for example, with units U1 and U2 and
                        ' a row of colUnit=U1, qty 2, colUnit2=U2, qty 24, the first total gains 2
                        ' and the second gains 24.
                        If strCurrentUnitID = objDGVRow.Cells(Me.colUnit.Name).Value & String.Empty Then
                            dblSumInFirst += mGetNumberDouble(objDGVRow.Cells(Me.colQuantity.Name).Value)
                        ElseIf strCurrentUnitID = objDGVRow.Cells(Me.colUnit2.Name).Value & String.Empty Then
                            dblSumInFirst += mGetNumberDouble(objDGVRow.Cells(Me.colQuantity2.Name).Value)
                        End If
                        If strExchangeUnitID = objDGVRow.Cells(Me.colUnit.Name).Value & String.Empty Then
                            dblSumInSECOND += mGetNumberDouble(objDGVRow.Cells(Me.colQuantity.Name).Value)
                        ElseIf strExchangeUnitID = objDGVRow.Cells(Me.colUnit2.Name).Value & String.Empty Then
                            dblSumInSECOND += mGetNumberDouble(objDGVRow.Cells(Me.colQuantity2.Name).Value)
                        End If
                    End If
                Next
                dblQuantityInventoryFirst += dblSumInFirst
                dblQuantityInventorySecond += dblSumInSECOND
                ' When the main and exchange units are the same, only one figure is shown.
                If strCurrentUnitID <> strExchangeUnitID Then
                    strReturn = strFirstInfo & mFormatNumber(dblQuantityInventoryFirst, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strCurrentUnitID).Name & " - " & _
                                                              mFormatNumber(dblQuantityInventorySecond, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strExchangeUnitID).Name & String.Empty
                Else
                    strReturn = strFirstInfo & mFormatNumber(dblQuantityInventoryFirst, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strCurrentUnitID).Name
                End If
            Case StateEnum.CheckEdit.ToString.ToUpper
                ' Edit state sums the grid the same way as copy state.
                For Each objDGVRow As DataGridViewRow In Me.dgDetail.Rows
                    If objDGVRow.Cells(Me.colProductID.Name).Value & String.Empty = strProductID And objDGVRow.Cells(Me.colStoreID.Name).Value & String.Empty = strFromStoreID Then
                        If strCurrentUnitID = objDGVRow.Cells(Me.colUnit.Name).Value & String.Empty Then
                            dblSumInFirst += mGetNumberDouble(objDGVRow.Cells(Me.colQuantity.Name).Value)
                        ElseIf strCurrentUnitID = objDGVRow.Cells(Me.colUnit2.Name).Value & String.Empty Then
                            dblSumInFirst += mGetNumberDouble(objDGVRow.Cells(Me.colQuantity2.Name).Value)
                        End If
                        If strExchangeUnitID = objDGVRow.Cells(Me.colUnit.Name).Value & String.Empty Then
                            dblSumInSECOND += mGetNumberDouble(objDGVRow.Cells(Me.colQuantity.Name).Value)
                        ElseIf strExchangeUnitID = objDGVRow.Cells(Me.colUnit2.Name).Value & String.Empty Then
                            dblSumInSECOND += mGetNumberDouble(objDGVRow.Cells(Me.colQuantity2.Name).Value)
                        End If
                    End If
                Next
                ' These are the quantities already saved under this import (strIDMaster) for each
                ' unit.
                dblQuantityOutFirst = GlobalBus.getInQuantityByImportID_UnitID(strProductID, strFromStoreID, Me.strIDMaster, strCurrentUnitID)
                dblQuantityOutSECOND = GlobalBus.getInQuantityByImportID_UnitID(strProductID, strFromStoreID, Me.strIDMaster, strExchangeUnitID)
                ' Saved quantities are removed and current grid quantities are added back, so the
                ' grid's values replace them; for example, stock 100, saved 10, grid 12 gives 100
                ' - 10 + 12 = 102.
                dblQuantityInventoryFirst = dblQuantityInventoryFirst - dblQuantityOutFirst + dblSumInFirst
                dblQuantityInventorySecond = dblQuantityInventorySecond - dblQuantityOutSECOND + dblSumInSECOND
                If strCurrentUnitID <> strExchangeUnitID Then
                    strReturn = strFirstInfo & mFormatNumber(dblQuantityInventoryFirst, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strCurrentUnitID).Name & " - " & _
                                                              mFormatNumber(dblQuantityInventorySecond, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strExchangeUnitID).Name & String.Empty
                Else
                    strReturn = strFirstInfo & mFormatNumber(dblQuantityInventoryFirst, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(strCurrentUnitID).Name
                End If
        End Select

        Return strReturn
    End Function
    Private Sub mShowNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter and Down both move focus to the next control, which allows field-to-field entry
        ' from the keyboard.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Suppressing the key stops the focused control from also handling Enter or Down.
            e.SuppressKeyPress = True
            ' Arguments: forward, tab stops only, include nested controls, and wrap from the last
            ' control to the first.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' xử lý dữ liệu trước khi hiển thị
    ''' </summary>
    ''' <remarks>Tạo mới (05/08/2010)</remarks>
    Private Sub mPrepareData()
        Me.month = Me.dtpMonth.Value.Month
        Me.year = Me.dtpMonth.Value.Year

        ' dtmDefault is derived from the picked month and year for use as the default date.
        dtmDefault = mStrDefaultDateByMonthYear(Me.month, Me.year)
        ' In copy state the master fields are kept so the copied values survive the reload.
        If Not action = StateEnum.CheckCopy.ToString.ToUpper Then
            Call Me.ClearDataMasterInput()
        End If
        ' The index is reset before reloading so no stale position refers to the new list.
        Me.recordIndex = -1
        Me.lst = ImportBus.ListByMonthYear(Me.month, Me.year)
        Me.SetStatusButton(action)
        ' With records present, rights are applied and the most recent record (index Count - 1) is
        ' loaded.
        If Me.lst.Count > 0 Then
            Call mSetRightForm(Me, Me.strItemID)
            Me.recordIndex = Me.lst.Count - 1
            Call LoadInfo(CType(lst(recordIndex), ImportEntity).ID)
        Else
            ' With no imports in the month, an empty detail table is bound so the grid still has
            ' columns and a DataSource.
            Me.dtb = ImportDetailBus.ListByImportID(String.Empty)
            ' Columns are not generated from the table, so the grid keeps its designed columns.
            Me.dgDetail.AutoGenerateColumns = False
            Me.dgDetail.DataSource = Me.dtb
        End If

        Call SumFooter()
        ' The info label is refreshed by calling the cell handler directly, which copes with
        ' having no current cell.
        Call dtgDetailList_CurrentCellChanged(Nothing, Nothing)

    End Sub
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim arrList As New ArrayList
        arrList = ProductBus.GetListArr
        Dim objProduct As ProductEntity
        ' IDs and names are added in the same order, one pair per product, so position i in col
        ' and col2 refers to the same product.
        For Each objProduct In arrList
            col.Add(objProduct.ID)
            col2.Add(objProduct.Name)
        Next
    End Sub
#End Region
End Class
