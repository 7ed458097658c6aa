' Backs the entry part of the export form: it handles double-clicks and keys on detail fields,
' shows stock info for the selected grid cell, fills the order picker and reloads the form when
' the working date changes. TxtDate_ValueChanged sets the month and year that LoadInfoForLabelInfo
' later uses for its date range. A grid mouse-up passes the column name to LoadInfoForLabelInfo,
' which calls _LoadInfoQuantityByUnitRemarks to build the text for LabelInfo. _canCombo must be
' False while _LoadComboboxOrderNumber fills OrderCombobox2, so its change handler skips that
' fill. _mode decides both which double-click handlers act and how remaining stock is worked out.
Imports EntityTier.ExportEntity
Imports EntityTier.StoreEntity
Imports EntityTier.WarehouseEntity
Imports EntityTier.ExportDetailEntity
Imports EntityTier.CustomerEntity
Imports EntityTier.ExportImportBankEntity
Imports EntityTier.StaffEntity
Imports EntityTier.OrderEntity
Imports EntityTier.WorkingDateEntity
Imports EntityTier.ProductEntity
Imports EntityTier.UnitEntity
Imports BussinessTier.ExportBus
Imports BussinessTier.ExportDetailBus
Imports BussinessTier.CustomerBus
Imports BussinessTier.WareHouseBus
Imports BussinessTier.StoreBus
Imports BussinessTier.ExportImportBankBus
Imports BussinessTier.StaffBus
Imports BussinessTier.WorkingDateBus
Imports BussinessTier.OrderBus
Imports BussinessTier.ProductBus
Imports BussinessTier.UnitBus
Imports SMmodule.SMmodule
Imports VELRIVIA.UserCtr.velriviaCombo
Imports EntityTier
Imports BussinessTier
Imports BussinessTier.GlobalBus
Imports VELRIVIA.Protect

Partial Public Class frmExport2
    Inherits System.Windows.Forms.Form

#Region "Member"
    ''' <summary>
    ''' Form mode string. It is compared against C_FORM_EDIT, C_MNU_PNEXP_Edit_Basic and
    ''' C_MNU_PNEXP_Edit_Export to choose event behaviour and the stock formula.
    ''' </summary>
    Private _mode As String

#Region "Constant"

#End Region

#Region "Control Name"
    ''' <summary>
    ''' Position in arListObject of the export being shown. TxtDate_ValueChanged sets it to -1 when
    ''' there are no exports, and to the last index when there are some.
    ''' </summary>
    Private _currenBindingIndex As Integer
    ''' <summary>
    ''' Gate for OrderCombobox2_SelectedIndexChanged. It is False while the combo is being filled,
    ''' so fill-time selection events do not load order data.
    ''' </summary>
    Private _canCombo As Boolean
    ''' <summary>
    ''' Separator placed between the number, date and customer parts of each order's display text.
    ''' </summary>
    Private _dateSplitter As String
    ''' <summary>
    ''' DataTable bound to DGExport. New detail rows are added to it directly, not to the grid.
    ''' </summary>
    Private _detailTable As DataTable
    ''' <summary>
    ''' Format passed to mSetRightForm after a date change finds exports.
    ''' </summary>
    Private _strDateFormat As String
    ''' <summary>
    ''' Date built from the month and year picked in dtmDay when the working date changes.
    ''' </summary>
    Private _editingDate As Date

#End Region

#Region "Event Handlers"
#End Region
#End Region

#Region "Form Events"


    ''' <summary>
    ''' The MouseDoubleClick handlers act only in C_FORM_EDIT mode and only on enabled controls.
    ''' They forward to the matching Click handler, so double-click and click behave the same.
    ''' </summary>
    Private Sub QuantityLbl2_MouseDoubleClick(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And QuantityLbl2.Enabled Then
            QuantityLbl2_Click(sender, e)
        End If
    End Sub

    Private Sub PriceTxt2_MouseDoubleClick(ByVal sender As Object, _
                                            ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And PriceTxt2.Enabled Then
            PriceTxt2_Click(sender, e)
        End If
    End Sub

    Private Sub ProductNameLbl2_MouseDoubleClick(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And ProductNameLbl2.Enabled Then
            ProductNameLbl2_Click(sender, e)
        End If
    End Sub

    Private Sub DiscountTxt2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And DiscountTxt2.Enabled Then
            DiscountTxt2_Click(sender, e)
        End If
    End Sub

    Private Sub AmountTxt2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And AmountTxt2.Enabled Then
            AmountTxt2_Click(sender, e)
        End If
    End Sub

    Private Sub VATTxt2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And VATTxt2.Enabled Then
            VATTxt2_Click(sender, e)
        End If
    End Sub

    Private Sub NoteTxt2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And NoteTxt2.Enabled Then
        End If
    End Sub

    Private Sub TotalTxt2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And TotalTxt2.Enabled Then
            TotalTxt2_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the MouseDoubleClick handlers, this one fires only outside C_FORM_EDIT mode. Not
    ''' binds to the comparison before And is applied.
    ''' </summary>
    Private Sub QuantityLbl2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not _mode = C_FORM_EDIT And QuantityLbl2.Enabled Then
            QuantityLbl2_Click(sender, e)
        End If
    End Sub

    Private Sub UnitNameLbl2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not _mode = C_FORM_EDIT And UnitNameLbl2.Enabled Then
            UnitNameLbl2_Click(sender, e)
        End If
    End Sub

    Private Sub UnitNameLbl2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _mode = C_FORM_EDIT And UnitNameLbl2.Enabled Then
            UnitNameLbl2_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Uses the name of the current cell's column, not its index. LoadInfoForLabelInfo matches that
    ''' name against the names of the field controls.
    ''' </summary>
    Private Sub DgExport_CellMouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' A mouse-up with no current cell, such as on a header, does nothing.
            If DGExport.CurrentCell Is Nothing Then Exit Sub
            Dim s As String = DGExport.Columns(DGExport.CurrentCell.ColumnIndex).Name
            LoadInfoForLabelInfo(s)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills LabelInfo for the current grid row: product ID and name, plus the remaining stock from
    ''' _LoadInfoQuantityByUnitRemarks. For StoreIDTxt columns the branch is added to both. Any
    ''' other column, or an empty current cell, shows mStrDefaultInfo.
    ''' </summary>
    Private Sub LoadInfoForLabelInfo(ByVal strFieldNameEnglish As String)
        Try
            Dim strQuantity As String = String.Empty
            Dim strPrice As String = String.Empty
            Dim strValue As String = String.Empty
            Dim strExtras As String = String.Empty
            Dim strProductText As String = String.Empty
            Dim strTotal As String = String.Empty
            Dim dblPrice As Double = 0
            Dim dblValue As Double = 0
            ' The product key is read from the ProductNameCmb2 column and the unit key from the
            ' BranchIDTxt column. Concatenating String.Empty turns a null cell into "".
            Dim strProductID As String = DGExport.CurrentRow.Cells(ProductNameCmb2.Name).Value & String.Empty
            Dim strUnitID As String = DGExport.CurrentRow.Cells(BranchIDTxt.Name).Value & String.Empty

            strQuantity = DGExport.CurrentCell.Value & String.Empty
            Dim intRow As Integer
            intRow = DGExport.CurrentCell.ColumnIndex
            ' Checks the current cell value, whatever the column. A blank cell resets the label
            ' before any lookup.
            If strQuantity.Trim = String.Empty Then
                LabelInfo.Text = mStrDefaultInfo
                Exit Sub
            End If
            Select Case strFieldNameEnglish.ToLower
                Case ProductIDTxt2.Name.ToLower, Me.ProductIDTxt.Name.ToLower
                    Dim itemProduct As ProductEntity = ProductBus.GetItemByKey(strProductID)
                    If Not itemProduct Is Nothing Then
                        strProductText = itemProduct.ID & " - " & itemProduct.Name
                    End If
                    ' The range runs from the first day of TxtBegin's month, in the form-level
                    ' year set by TxtDate_ValueChanged, up to TxtBegin's date. Example: TxtBegin
                    ' on the 15th of month 3 gives the 1st to the 15th of month 3. A TxtBegin text
                    ' that cannot be read as a date raises an exception, which is shown by the
                    ' Catch.
                    Dim beginDate As Date = New Date(year, CType(TxtBegin.Text, Date).Month, 1)
                    Dim endDate As Date = CType(TxtBegin.Text, Date)
                    ' Stock is looked up only when both product and unit keys are present.
                    ' Otherwise the label shows the product text with an empty quantity.
                    If strProductID <> String.Empty And strUnitID <> String.Empty Then
                        ' Nothing as the branch asks for stock without a branch filter. The
                        ' StoreIDTxt case passes the row's branch instead.
                        strValue = _LoadInfoQuantityByUnitRemarks(strProductID, strUnitID, Nothing, beginDate, endDate)
                    End If
                    LabelInfo.Text = mGetTextForLabelInfo(LabelInfo, strProductText, strValue)
                    Exit Sub
                Case StoreIDTxt.Name.ToLower
                    Dim itemProduct As ProductEntity = ProductBus.GetItemByKey(strProductID)
                    Dim strBranchID As Object = DGExport.CurrentRow.Cells(StoreIDTxt.Name).Value

                    If Not itemProduct Is Nothing Then
                        strProductText = itemProduct.ID & " - " & itemProduct.Name & " - " & strBranchID
                    End If
                    Dim beginDate As Date = New Date(year, CType(TxtBegin.Text, Date).Month, 1)
                    Dim endDate As Date = CType(TxtBegin.Text, Date)
                    ' Also needs a branch value in the StoreIDTxt cell before it looks up
                    ' branch-level stock.
                    If strProductID <> "" And strUnitID <> "" And strBranchID <> "" Then
                        strValue = _LoadInfoQuantityByUnitRemarks(strProductID, strUnitID, CStr(strBranchID), beginDate, endDate)
                    End If
                    LabelInfo.Text = mGetTextForLabelInfo(LabelInfo, strProductText, strValue)
                    Exit Sub
                Case Else
                    LabelInfo.Text = mStrDefaultInfo
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub frmExport_KeyDown(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub frmExport_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Appends one blank row to the bound detail table and refreshes the grid. An empty table and a
    ''' filled one are handled the same way.
    ''' </summary>
    Private Sub AddRowInDetailTable()
        Try
            If _detailTable.Rows.Count = 0 Then
                _detailTable.Rows.Add(_detailTable.NewRow)
                DGExport.Refresh()
            Else
                _detailTable.Rows.Add(_detailTable.NewRow)
                DGExport.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds text like "90 Box 5 Piece": quantities in the product's first and second unit, with
    ''' unit names from UnitBus. Returns "" for an empty product key, an unknown product, or a _mode
    ''' other than the three handled cases. The two CounfOut columns of the inventory row give the
    ''' base figures, and DBNull counts as 0.
    ''' </summary>
    Private Function _LoadInfoQuantityByUnitRemarks(ByVal strProductID As String _
                                    , ByVal strUnitID As String _
                                    , ByVal branchID As String _
                                    , ByVal dateFrom As Date _
                                    , ByVal dateTo As Date) As String
        Dim valueReturn As String = String.Empty
        Dim value As String = String.Empty
        If strProductID = String.Empty Then Return valueReturn
        Dim dtbl As DataRow
        dtbl = getQuantityInventory_2Unit(strProductID, strUnitID, branchID, dateFrom, dateTo)
        Dim counfOut1 As Double = 0
        Dim counfOut2 As Double = 0
        If IsDBNull(dtbl("CounfOut1")) = False Then
            counfOut1 = CType(dtbl("CounfOut1"), Double)
        End If
        If IsDBNull(dtbl("CounfOut2")) = False Then
            counfOut2 = CType(dtbl("CounfOut2"), Double)
        End If

        Dim sumOutQuantity As Double = 0
        Dim sumOutQuantity2 As Double = 0
        Dim Quantity As Double = 0
        Dim quantity2 As Double = 0
        Dim unitID1 As String = String.Empty
        Dim Unit_ID2 As String = String.Empty
        Dim item As ProductEntity
        item = ProductBus.GetItemByKey(strProductID)
        If item Is Nothing Then Return valueReturn
        unitID1 = item.UnitID
        Unit_ID2 = item.UnitID2
        ' C_FORM_EDIT shows the inventory figures as stored. The two PNEXP modes first subtract
        ' what is already entered in the grid.
        Select Case _mode
            Case C_FORM_EDIT
                ' When both units are the same, only the first quantity and unit name are shown.
                If unitID1 <> Unit_ID2 Then
                    valueReturn = value & mFormatNumber(counfOut1, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(unitID1).Name _
                        & " " & mFormatNumber(counfOut2, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(Unit_ID2).Name
                Else
                    valueReturn = value & mFormatNumber(counfOut1, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(unitID1).Name
                End If
            Case C_MNU_PNEXP_Edit_Basic
                Dim row As DataGridViewRow
                For Each row In DGExport.Rows
                    ' Only grid rows with the same product and the same BranchIDTxt value count.
                    ' Each row's unit is checked in UnitNameCmb2 first, then UnitNameCmb, with the
                    ' quantity taken from QuantityTxt2 or QuantityTxt to match.
                    If (row.Cells(ProductNameCmb2.Name).Value & String.Empty = strProductID) And row.Cells(BranchIDTxt.Name).Value & String.Empty = strUnitID Then
                        If unitID1 = (row.Cells(UnitNameCmb2.Name).Value & String.Empty) Then
                            Quantity += mGetNumberDouble(row.Cells(QuantityTxt2.Name).Value)
                        ElseIf unitID1 = (row.Cells(UnitNameCmb.Name).Value & String.Empty) Then
                            Quantity += mGetNumberDouble(row.Cells(QuantityTxt.Name).Value)
                        End If
                        If Unit_ID2 = (row.Cells(UnitNameCmb2.Name).Value & String.Empty) Then
                            quantity2 += mGetNumberDouble(row.Cells(QuantityTxt2.Name).Value)
                        ElseIf Unit_ID2 = (row.Cells(UnitNameCmb.Name).Value & String.Empty) Then
                            quantity2 += mGetNumberDouble(row.Cells(QuantityTxt.Name).Value)
                        End If
                    End If
                Next
                ' Remaining stock equals inventory minus grid quantities. Example: CounfOut1 = 100
                ' and rows holding 30 of unit 1 give 70. The result can go negative.
                counfOut1 = counfOut1 - Quantity
                counfOut2 = counfOut2 - quantity2
                If unitID1 <> Unit_ID2 Then
                    valueReturn = value & mFormatNumber(counfOut1, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(unitID1).Name _
                        & " " & mFormatNumber(counfOut2, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(Unit_ID2).Name
                Else
                    valueReturn = value & mFormatNumber(counfOut1, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(unitID1).Name
                End If
            Case C_MNU_PNEXP_Edit_Export
                Dim row As DataGridViewRow
                For Each row In DGExport.Rows
                    If (row.Cells(ProductNameCmb2.Name).Value & String.Empty = strProductID) And row.Cells(BranchIDTxt.Name).Value & String.Empty = strUnitID Then
                        If unitID1 = (row.Cells(UnitNameCmb2.Name).Value & String.Empty) Then
                            Quantity += mGetNumberDouble(row.Cells(QuantityTxt2.Name).Value)
                        ElseIf unitID1 = (row.Cells(UnitNameCmb.Name).Value & String.Empty) Then
                            Quantity += mGetNumberDouble(row.Cells(QuantityTxt.Name).Value)
                        End If
                        If Unit_ID2 = (row.Cells(UnitNameCmb2.Name).Value & String.Empty) Then
                            quantity2 += mGetNumberDouble(row.Cells(QuantityTxt2.Name).Value)
                        ElseIf Unit_ID2 = (row.Cells(UnitNameCmb.Name).Value & String.Empty) Then
                            quantity2 += mGetNumberDouble(row.Cells(QuantityTxt.Name).Value)
                        End If
                    End If
                Next
                ' For an export that is already saved, its stored out-quantities per unit for
                ' strIDMaster are looked up. They are added back so they are not counted twice
                ' alongside the grid rows.
                sumOutQuantity = getOutQuantityByExportID_UnitID(strProductID, strUnitID, strIDMaster, unitID1)
                sumOutQuantity2 = getOutQuantityByExportID_UnitID(strProductID, strUnitID, strIDMaster, Unit_ID2)
                ' Example: inventory 100, this export already saved 20, grid now holds 30. The
                ' result is 100 + 20 - 30 = 90.
                counfOut1 = counfOut1 + sumOutQuantity - Quantity
                counfOut2 = counfOut2 + sumOutQuantity2 - quantity2
                If unitID1 <> Unit_ID2 Then
                    valueReturn = value & mFormatNumber(counfOut1, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(unitID1).Name _
                        & " " & mFormatNumber(counfOut2, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(Unit_ID2).Name
                Else
                    valueReturn = value & mFormatNumber(counfOut1, mIntDigit_Quantity) & " " & UnitBus.GetItemByKey(unitID1).Name
                End If

        End Select
        Return valueReturn
    End Function
#End Region

#Region "DataGridView Event Handlers"

''' <summary>
''' Enter or Down moves focus to the next tab stop. The key is suppressed so the combo does not also
''' act on it.
''' </summary>
Private Sub ProductNameCmb2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(ActiveControl, True, True, True, True)
        End If

    End Sub

#Region "Form"

#Region "Method"

    ''' <summary>
    ''' Fills OrderCombobox2 with the current user's orders from ListByDeliveryStatus_UserID with
    ''' status 0. Each item reads Sign - Number, then the date and the customer name, joined by
    ''' _dateSplitter. Vietnamese and English texts are identical.
    ''' </summary>
    Private Sub _LoadComboboxOrderNumber()
        ' Blocks OrderCombobox2_SelectedIndexChanged while the list is rebound, so the fill does
        ' not load an order's data.
        _canCombo = False
        Dim arlOrder As New ArrayList
        arlOrder = ListByDeliveryStatus_UserID(0, mUserID)
        Dim arlOrder2 As New ArrayList
        Dim itemOrder As OrderEntity
        Dim imo As ObjectForComboBox
        For Each itemOrder In arlOrder
            imo = New ObjectForComboBox
            imo.ValueMember = itemOrder.ID
            imo.TextVN = itemOrder.Sign & " - " & itemOrder.Number & _dateSplitter & itemOrder.Date.ToString(mDateFormatString) & _dateSplitter & itemOrder.CustomerName
            imo.TextEN = itemOrder.Sign & " - " & itemOrder.Number & _dateSplitter & itemOrder.Date.ToString(mDateFormatString) & _dateSplitter & itemOrder.CustomerName
            arlOrder2.Add(imo)
        Next
        ' A blank first entry with an empty value lets the user clear the order. The change
        ' handler treats an empty value as no order.
        imo = New ObjectForComboBox
        imo.ValueMember = String.Empty
        imo.TextVN = String.Empty
        imo.TextEN = String.Empty
        arlOrder2.Insert(0, imo)
        mLoadComboBox(OrderCombobox2, arlOrder2, ObjectForComboBox.CONS_ValueMember _
                                                , ObjectForComboBox.CONS_TextVN _
                                                , ObjectForComboBox.CONS_TextEN)

        ' Leaves nothing selected after binding. This happens before _canCombo is set back to
        ' True, so the reset does not run the change handler.
        OrderCombobox2.SelectedIndex = -1
        _canCombo = True
    End Sub
#End Region

#Region "Event Handlers"

#Region "Controls are always editable"
#End Region

    Private Sub OrderCombobox2_KeyDown(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only Enter moves focus. Arrow keys keep their normal combo behaviour.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub DGExport_DataError(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)

    End Sub

#End Region


#Region "Common"


    ''' <summary>
    ''' An empty order value clears the customer, deposit, extras and delivery fields. Otherwise the
    ''' order's deposit and delivery flag are shown. Customer data and export details come from the
    ''' order only outside C_FORM_EDIT mode, so an edited export keeps its own customer and lines.
    ''' </summary>
    Private Sub OrderCombobox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not _canCombo Then Exit Sub
        Dim strOrderID As String = OrderCombobox2.SelectedValue & String.Empty
        If strOrderID = String.Empty Then
            chkCustomerDelivery.Checked = False
            DepositDisplayLabel.Text = String.Empty
            ExtraTxt.Text = String.Empty
            chkOrderDelivery.Checked = False
            CusAddDisplayLabel.Text = String.Empty
            CustomerIDTxt.Text = String.Empty
            CusNameDisplayLabel.Text = String.Empty
            ReceiverDisplayLabel.Text = String.Empty
        Else
            Dim itemOrder As OrderEntity = OrderBus.GetItemByKey(strOrderID)
            DepositDisplayLabel.Text = mFormatNumber(itemOrder.Deposit, 0)
            ' DeliveryStatus 0 means unchecked; any other value checks the box.
            If itemOrder.DeliveryStatus = 0 Then
                chkOrderDelivery.Checked = False
            Else
                chkOrderDelivery.Checked = True
            End If
            If _mode <> C_FORM_EDIT Then
                CustomerIDTxt.ReadOnly = True
                CustomerIDTxt.Text = itemOrder.CustomerID
                CustomerIDTxt.ReadOnly = False
                CusAddDisplayLabel.Text = itemOrder.CustomerAddress
                CusNameDisplayLabel.Text = itemOrder.CustomerName
                ReceiverDisplayLabel.Text = itemOrder.Receiver
                ExtraTxt.Text = mFormatNumber(itemOrder.Extras, 0)
                ' Runs after the customer fields are set, so the customer list and detail grid are
                ' rebuilt for the chosen order.
                FillCboCustomerIDByOrderID(strOrderID)
                FillExportDetailByOrderID()
            End If
        End If
    End Sub


    ''' <summary>
    ''' When the working date changes, this reloads everything for the chosen month. It sets the
    ''' shared month and year fields, reloads details and the export list, and shows the last export
    ''' if there is one. With no exports it binds the grid to an empty detail list. It then updates
    ''' the closing receivables and inventories for that month.
    ''' </summary>
    Private Sub TxtDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' These form-level month and year fields are also read by LoadInfoForLabelInfo to
            ' build its date range.
            month = dtmDay.Value.Month
            year = dtmDay.Value.Year
            _editingDate = CDate(mStrDefaultDateByMonthYear(month, year))
            _LoadDetailExport()

            _currenBindingIndex = -1
            arListObject = ListAllObject()
            LoadPartialgrid(_mode)
            ' The newest entry is the last item in arListObject, so the form opens on the last
            ' export of the month.
            If arListObject.Count > 0 Then
                mSetRightForm(Me, _strDateFormat)
                _currenBindingIndex = arListObject.Count - 1
                LoadInfo(CType(arListObject(_currenBindingIndex), ExportEntity).ID)
            Else
                ' An empty export key gives an empty detail table with the right columns. The grid
                ' stays usable, and AutoGenerateColumns False keeps the designer columns.
                _detailTable = ExportDetailBus.ListByExportID(String.Empty)
                DGExport.AutoGenerateColumns = False
                DGExport.DataSource = _detailTable
            End If
            FormStyle()
            LoadReadOnlyField()
            ' Runs after the grid and fields are reloaded, using the same month and year taken
            ' from dtmDay.
            UpdateCloseReceivable(dtmDay.Value.Month, dtmDay.Value.Year)
            UpdateCloseInventories2(dtmDay.Value.Month, dtmDay.Value.Year)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#End Region

#End Region
End Class
