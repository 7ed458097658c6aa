' Handles keyboard, focus and grid events for an export-to-vendor voucher form and keeps its
' detail lines consistent while they are edited. The F4 and F5 keys, the customer and
' delivery-date handlers, and the row insert and delete actions do nothing while StrComanchapXK
' equals ActionDisplay. CheckCellControlChange dispatches on a column name. It fills in the
' product, store, unit and code cells, opening a choice dialog when a typed value is not found,
' and it recomputes the line amount and the second-unit quantity. ShowTotal sums the line amounts
' into the total box after an amount changes or a row is deleted. Shared fields hold the form
' mode, the working month and year, the master list position and the detail table.
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.office.interop
Imports SMcommon
Imports Protect

Partial Public Class frmExportVendor
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Form mode. It is compared against ActionDisplay to block editing and against ActionAdd to
    ''' decide whether a new voucher number is built.
    ''' </summary>
    Private StrComanchapXK As String
    ''' <summary>
    ''' Leading part of the voucher number composed in eventDeliveryDateLostFocus.
    ''' </summary>
    Private StrComanchvpXk As String
    ''' <summary>
    ''' Trailing sequence part of the voucher number, as returned by
    ''' ExportVendorBus.GetNewNumberExportVendor.
    ''' </summary>
    Private strComanchvdmXk As String
    ''' <summary>
    ''' Index into arrListMaster of the voucher currently shown. It is updated only when a searched
    ''' voucher is found in that list.
    ''' </summary>
    Private Cur_Position As Integer
    ''' <summary>
    ''' Working year. Together with Cur_Month, it is checked against the delivery date and passed to
    ''' the number generator.
    ''' </summary>
    Private Cur_Year As Integer
    Private Cur_Month As Integer
    ''' <summary>
    ''' List of ExportVendorEntity items. It is searched by ID to locate a voucher chosen in the
    ''' search dialog.
    ''' </summary>
    Private arrListMaster As ArrayList
    ''' <summary>
    ''' Last price returned by GetPriceByMonth for a newly chosen product.
    ''' </summary>
    Private Cur_WarehousePrice As Double
    ''' <summary>
    ''' Optional middle part of the voucher number. It is inserted, with a separator, only when it
    ''' is not empty.
    ''' </summary>
    Private strAccountId As String
    ''' <summary>
    ''' Detail rows removed by eventDeleteClick, using the grid's current row index as the table row
    ''' index.
    ''' </summary>
    Private tblListDetail As DataTable
#End Region

#Region "Events"

#Region "Form Events"
    ''' <summary>
    ''' Process Enter key at whole Form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub eventKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter key 
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press stops Enter from also reaching the focused control; focus
            ' then moves to the next control in tab order, wrapping at the end.
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Not txtCustomerAutoCompleteTextbox.blnShowList Then
            ' Arrow keys move focus only while the customer autocomplete list is closed, so that
            ' Up and Down can browse the list while it is open.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Not txtCustomerAutoCompleteTextbox.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            ' Show customer list
        ElseIf e.KeyCode = Keys.F4 Then
            ' In display mode the customer list is not offered.
            If StrComanchapXK = ActionDisplay Then
                Exit Sub
            End If
            ' The customer list dialog is opened under the menu item found for strGetCustomerList.
            ' The form then reloads so that customers added there become available.
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(strGetCustomerList)
            Dim frmChoice As New frmCustomerList(objMenu.itemID)
            'Navigate to the winform and add data 
            mShowFromDialog(frmChoice)

            'Reload data
            EventReload()
            ' Reload data
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 reloads the form's data except in display mode.
            If StrComanchapXK = ActionDisplay Then
                Exit Sub
            End If
            EventReload()
        End If
    End Sub
    ''' <summary>
    ''' Process autocomplete customer when lost fucus from control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub eventCustomerLostFocus(ByVal sender As System.Object, ByVal e As EventArgs)
        Try
            'If user has clicked on auto list, ignore process
            If txtCustomerAutoCompleteTextbox.blnShowList Then
                ' Leaving the box while its suggestion list is open means a list item is being
                ' clicked, so the change is handled by that path instead.
                Return
            End If
            'When add, update customer fields which are added automatically to invoice .
            If StrComanchapXK = ActionDisplay Then
                Exit Sub
            End If
            'Process AutoCustomerCode Change

            If txtCustomerAutoCompleteTextbox.Text.Trim = String.Empty Then
                ' An empty customer code unlocks the name and code boxes for manual entry and
                ' clears the customer grid.
                txtCustomerName.ReadOnly = False
                txtCustomerCode.ReadOnly = False
                txtCustomerName.BackColor = mColorEnable
                txtCustomerCode.BackColor = mColorEnable
                DgCustomer.DataSource = Nothing
                Exit Sub
            End If

            Dim strCustID As String
            ' The customer is applied first, and then prices are refreshed for it at the delivery
            ' date. If the delivery date text is not a valid date, CDate throws, and the exception
            ' is shown by the Catch block.
            strCustID = txtCustomerAutoCompleteTextbox.Text
            'Update customer infomation to document
            EventCustomerChange(strCustID)
            'Update prices changes
            UpdatePrice(CDate(txtDeliveryDate.Text), strCustID)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Convert to valid date when lost focus from control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub eventDeliveryDateLostFocus(ByVal sender As System.Object, ByVal e As EventArgs)
        If StrComanchapXK = ActionDisplay Then
            Exit Sub
        End If
        'Validation delivery date 
        'delivery date can't empty
        If txtDeliveryDate.Text.Trim = String.Empty Then
            ' An empty date keeps focus in the box after the warning.
            mShowMessage(strErrorDeliveryDateEmpty, strTileWarning, strFocusIn, mStrCaptionMessage)
            txtDeliveryDate.Focus()
        Else
            'delivery date must be the date format
            If IsDate(txtDeliveryDate.Text) Then
                txtDeliveryDate.Text = txtDeliveryDate.Text
                ' A date outside the working month and year (Cur_Month and Cur_Year) asks for
                ' confirmation. Answering No only returns focus, and the rest of the method still
                ' runs.
                If Not (CDate(txtDeliveryDate.Text).Month = Cur_Month) Or Not (CDate(txtDeliveryDate.Text).Year = Cur_Year) Then
                    If mShowMessage(strErrorAddOtherMonth, strQuestion, strControlNo, mStrCaptionMessage) = DialogResult.No Then
                        txtDeliveryDate.Focus()
                    End If
                End If
            Else
                ' An invalid date stops processing here, so no voucher number is built from it.
                mShowMessage(strErrorDateMustValid, String.Empty, strFocusIn, String.Empty)
                txtDeliveryDate.Focus()
                Exit Sub
            End If
            Dim testKey As New KeyNew
            testKey.testOK(txtDeliveryDate.Text)
            'When add new, renew invoice number by deliveryDate
            If StrComanchapXK = ActionAdd Then
                ' In add mode, a date falling in a closed period is replaced by the day after that
                ' period's closing date, and the user is told why.
                Dim objCloseOld As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDeliveryDate.Text))
                If objCloseOld Is Nothing = False AndAlso objCloseOld.IsClosed = True Then
                    mShowMessage(String.Empty, String.Empty, strWarningDateClosed & objCloseOld.Date.ToString(mFormatDatePickerFromSql) & strWarningDateOfMonthCloseMessage, mStrCaptionMessage)
                    txtDeliveryDate.Text = objCloseOld.Date.AddDays(1).ToString(mFormatDatePickerFromSql)
                    txtDeliveryDate.Focus()
                End If
                ' The sequence is requested for Cur_Month and Cur_Year, not for the typed date.
                ' The number is built as StrComanchvpXk, a separator, then strAccountId and a
                ' separator only when strAccountId is set, then the delivery date formatted with
                ' every strJoinText removed, and finally the new sequence.
                strComanchvdmXk = ExportVendorBus.GetNewNumberExportVendor(Cur_Month, Cur_Year, mStoreID)
                txtNbr.Text = StrComanchvpXk & strNumberSeparator & IIf(strAccountId = String.Empty, String.Empty, strAccountId & strNumberSeparator) & CDate(txtDeliveryDate.Text).ToString(mFormatDateDisplay).Replace(strJoinText, String.Empty) & strComanchvdmXk
            End If
        End If
    End Sub

    ''' <summary>
    ''' Process choice vendor id when complete 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub eventEndAutoComplete(ByVal sender As System.Object, ByVal e As EventArgs)
        ' The search dialog returns an empty retID when nothing is chosen, and in that case the
        ' form is left unchanged.
        Dim frmChoice As frmSearchVoucher = New frmSearchVoucher(strExportVendor, 1)
        mShowFromDialog(frmChoice)
        If frmChoice.retID <> String.Empty Then
            strIDMaster = frmChoice.retID
            LoadInfo(strIDMaster)
            'Set current position of list
            Dim objMaster As ExportVendorEntity
            ' The voucher is matched by ID to keep Cur_Position in step with the record that was
            ' just loaded. If no item matches, Cur_Position keeps its old value.
            For Each objMaster In arrListMaster
                If objMaster.ID = strIDMaster Then
                    Cur_Position = arrListMaster.IndexOf(objMaster)
                    Exit For
                End If
            Next
            ' Buttons are refreshed after the position changes.
            ShowButtonControl()
        End If
    End Sub
#End Region

#Region "Grid Events"
    Private Sub eventDeleteClick(ByVal sender As System.Object, ByVal e As EventArgs)
        ' The mode is compared in upper case here.
        If StrComanchapXK.ToUpper = ActionDisplay Then
            Exit Sub
        End If
        ' The grid's last row is never deleted, and nothing happens when no cell is selected.
        If DgControl.CurrentCell Is Nothing = False AndAlso DgControl.CurrentCell.RowIndex <> DgControl.RowCount - 1 Then
            If mShowMessage(strMsgDeleteRowDetail, strQuestion, strControlYes, mStrCaptionMessage) = DialogResult.Yes Then
                ' This guard keeps RemoveAt inside the table when the grid has more rows than
                ' tblListDetail.
                If DgControl.CurrentCell.RowIndex < tblListDetail.Rows.Count Then
                    tblListDetail.Rows.RemoveAt(DgControl.CurrentCell.RowIndex)
                End If
            End If
        End If

        ' The total is recomputed even when the user declines or nothing is removed.
        ShowTotal()
    End Sub
    Private Sub eventInsertClick(ByVal sender As System.Object, ByVal e As EventArgs)
        If StrComanchapXK.ToUpper = ActionDisplay Then
            Exit Sub
        End If
        ' Rows can be added only outside display mode.
        AddNewRowDetail()
    End Sub
#End Region

#End Region

#Region "Processes"

#Region "Form processes"


    ''' <summary>
    ''' Check edit value of control
    ''' Check control value change and add it to invoice's value
    ''' </summary>
    ''' <param name="ctrName">Name of the control cell</param>
    ''' <remarks></remarks>
    Private Sub CheckCellControlChange(ByVal ctrName As String)
        ' Each Case below handles the column whose name, compared in lower case, equals ctrName,
        ' and reads or writes cells on the grid's current row only.
        Try
            Dim Cur_Amount As Double = 0

            Dim Cur_Quantity As Double = 0

            Dim Cur_WarehouseQuantity As Double

            'get current row
            Dim DtrTmp As DataGridViewRow = DgControl.CurrentRow
            Dim strID As String
            Dim langID As String
            langID = strVieCod
            Select Case ctrName.ToLower
                ' The colProductName cell holds the product ID. After a product is resolved, the
                ' colProductID cell receives its name, followed by the Spec wrapped in
                ' strComanchon and strComanchdong when a Spec is present.
                Case colProductName.name.ToLower
                    Dim strProductID As String = DtrTmp.Cells(ctrName).Value & String.Empty
                    If strProductID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' An unknown ID opens the product chooser. An empty choice clears the ID,
                    ' name, unit and store cells and stops.
                    If ProductBus.isExist(strProductID.ToUpper) = False Then
                        Dim fProductChoice As New frmProductChoice(langID, strProductID)
                        'Input data and show to form
                        mShowFromDialog(fProductChoice)
                        strProductID = fProductChoice.retProductID
                        If strProductID = String.Empty Then
                            DtrTmp.Cells(ctrName).Value = strProductID
                            DtrTmp.Cells(colProductID.name).Value = String.Empty
                            DtrTmp.Cells(colUnit.name).Value = String.Empty
                            DtrTmp.Cells(colStoreID.name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    Dim objProduct As ProductEntity = ProductBus.GetItemByKey(strProductID)
                    DtrTmp.Cells(ctrName).Value = objProduct.ID
                    DtrTmp.Cells(colProductID.name).Value = objProduct.Name & IIf(objProduct.Spec <> String.Empty, strComanchon & objProduct.Spec & strComanchdong, String.Empty)
                    DtrTmp.Cells(colUnit.name).Value = objProduct.UnitOut
                    ' A new product starts with its outbound unit, a quantity of 1 and the form's
                    ' store.
                    DtrTmp.Cells(colQuantityOut.name).Value = 1
                    DtrTmp.Cells(colStoreID.name).Value = mStoreID
                    'Update unit2 and quantity2 and price2
                    If objProduct.UnitID = objProduct.UnitID2 Then
                        ' A product with a single unit has no second unit, so Unit2 is cleared.
                        DtrTmp.Cells(colUnit2.name).Value = String.Empty
                    Else
                        If objProduct.UnitID <> objProduct.UnitID2 Then
                            ' The second unit is whichever of the product's two units is not the
                            ' outbound unit. For example, with UnitID "BOX", UnitID2 "PCS" and
                            ' UnitOut "BOX", Unit2 becomes "PCS". If UnitOut were "PCS", it would
                            ' become "BOX".
                            DtrTmp.Cells(colUnit2.name).Value = IIf(objProduct.UnitID = objProduct.UnitOut, objProduct.UnitID2, objProduct.UnitID)
                            ' The second-unit quantity is converted from the quantity of 1 just
                            ' set, using the row's product code and the delivery date.
                            Cur_WarehouseQuantity = mGetConvertionQuantity(objProduct.ID, DtrTmp.Cells(colProductCode.name).Value & String.Empty, mGetNumberDouble(DtrTmp.Cells(colQuantityOut.name).Value), DtrTmp.Cells(colUnit.name).Value, DtrTmp.Cells(colUnit2.name).Value, CDate(txtDeliveryDate.Text))
                            DtrTmp.Cells(colQuantityOut2.name).Value = mFormatNumber(Cur_WarehouseQuantity, mIntDigit_Quantity)
                        End If
                    End If
                    ' The month price is looked up with the row's store and code at the delivery
                    ' date and written to colUnitPrice2.
                    Cur_WarehousePrice = GetPriceByMonth(strProductID, DtrTmp.Cells(colStoreID.name).Value & String.Empty, DtrTmp.Cells(colProductCode.name).Value & String.Empty, CDate(txtDeliveryDate.Text))
                    DtrTmp.Cells(colUnitPrice2.name).Value = mFormatNumber(Cur_WarehousePrice, mIntDigit_Quantity)
                Case colStoreID.name.ToLower
                    Dim strStoreID As String = DtrTmp.Cells(ctrName).Value & String.Empty
                    If strStoreID.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' An unknown store opens the chooser, and its result, possibly empty, is
                    ' written as is. A known store is stored in upper case.
                    If StoreBus.isExist(strStoreID.ToUpper) = False Then
                        Dim fStoreChoice As New frmStoreChoice(langID)
                        'Input data and show to form
                        mShowFromDialog(fStoreChoice)
                        strStoreID = fStoreChoice.retStoreID
                        DtrTmp.Cells(ctrName).Value = strStoreID
                        Exit Sub
                    End If
                    DtrTmp.Cells(ctrName).Value = strStoreID.ToUpper
                Case colProductID.name.ToLower
                    If DtrTmp.Cells(ctrName).Value & String.Empty = String.Empty Then
                        Exit Sub
                    End If
                    'Choice product when many kind of product with the same Name
                    Dim arrChoiceList As ArrayList = New ArrayList
                    ' The name matches by part, so the only match, or else the first product named
                    ' exactly as typed (in any case), is written to the row. When there is no
                    ' match, or several none named so, the cell keeps its value.
                    arrChoiceList = ProductBus.SearchByName(DtrTmp.Cells(ctrName).Value)
                    For Each obj As ProductEntity In arrChoiceList
                        If mIsProductNamed(arrChoiceList, obj, DtrTmp.Cells(ctrName).Value) Then
                            DtrTmp.Cells(colProductName.name).Value = obj.ID
                            Exit For
                        End If
                    Next
                Case colUnit.name.ToLower
                    ' A unit cannot be set before a product is chosen.
                    If DtrTmp.Cells(colProductName.name).Value & String.Empty = String.Empty Then
                        DtrTmp.Cells(colUnit.name).Value = String.Empty
                        Exit Sub
                    End If
                    Dim objProduct As ProductEntity = ProductBus.GetItemByKey(DtrTmp.Cells(colProductName.name).Value & String.Empty)
                    Dim strUnitID As String = (DtrTmp.Cells(colUnit.name).Value & String.Empty).ToString.ToUpper
                    ' The unit must be one of the product's two units. Any other value opens the
                    ' unit chooser, and an empty choice clears the cell. This branch does not
                    ' recompute the second quantity.
                    If objProduct.UnitID <> strUnitID And objProduct.UnitID2 <> strUnitID Then
                        'Choice unit when many kind of product with the same Name/Unit/Price
                        Dim fUnitChoice As New frmUnitChoice(langID, objProduct.ID)
                        'Input data and show to form
                        mShowFromDialog(fUnitChoice)
                        strUnitID = fUnitChoice.retUnitID
                        DtrTmp.Cells(colUnit.name).Value = strUnitID
                    Else
                        DtrTmp.Cells(colUnit.name).Value = strUnitID
                    End If
                    If strUnitID = String.Empty Then
                        DtrTmp.Cells(colUnit.name).Value = String.Empty
                        Exit Sub
                    End If
                Case colUnitPrice.name.ToLower
                    Dim CurUntPrc As Double = mGetNumberDouble(DtrTmp.Cells(ctrName).Value)
                    Dim CurQty As Double = mGetNumberDouble(DtrTmp.Cells(colQuantityOut.name).Value)
                    ' The line amount is price times quantity. For example, a price of 12.5 and a
                    ' quantity of 4 give 50, formatted to mIntDigit_Amount decimals.
                    Cur_Amount = CurUntPrc * CurQty
                    DtrTmp.Cells(colAmount2.name).Value = mFormatNumber(Cur_Amount, mIntDigit_Amount)
                    'Show total amount of export vendor
                    ShowTotal()
                Case colQuantityOut.name.ToLower
                    Dim CurQty As Double = mGetNumberDouble(DtrTmp.Cells(ctrName).Value)
                    Dim CurUntPrc As Double = mGetNumberDouble(DtrTmp.Cells(colUnitPrice.name).Value)
                    ' Same amount rule as the price column, applied when the quantity changes.
                    Cur_Amount = CurUntPrc * CurQty
                    DtrTmp.Cells(colAmount2.name).Value = mFormatNumber(Cur_Amount, mIntDigit_Amount)
                    'Show total amount of export vendor
                    ShowTotal()
                    'Check quantity of warehouse and value
                    'get strProductID
                    Dim objProduct As ProductEntity = ProductBus.GetItemByKey(DtrTmp.Cells(colProductName.name).Value & String.Empty)
                    Dim strUnitID As String = (DtrTmp.Cells(colUnit.name).Value & String.Empty).ToString.ToUpper
                    Dim strUnitID2 As String = DtrTmp.Cells(colUnit2.name).Value & String.Empty
                    ' Convert to second quantity if its empty
                    If objProduct Is Nothing Or strUnitID = String.Empty Then
                        Exit Sub
                    End If
                    If objProduct.UnitID <> objProduct.UnitID2 Then
                        ' Unit2 is taken relative to the row's current unit, not UnitOut. For
                        ' example, with UnitID "KG", UnitID2 "G" and a row unit of "G", Unit2
                        ' becomes "KG", and the quantity is converted from G to KG.
                        DtrTmp.Cells(colUnit2.name).Value = IIf(objProduct.UnitID = strUnitID, objProduct.UnitID2, objProduct.UnitID)
                        strUnitID2 = DtrTmp.Cells(colUnit2.name).Value & String.Empty
                        Cur_WarehouseQuantity = mGetConvertionQuantity(objProduct.ID, DtrTmp.Cells(colProductCode.name).Value & String.Empty, CurQty, strUnitID, strUnitID2, CDate(txtDeliveryDate.Text))
                        DtrTmp.Cells(colQuantityOut2.name).Value = mFormatNumber(Cur_WarehouseQuantity, mIntDigit_Quantity)
                    End If
                    Exit Sub
                Case colProductCode.name.ToLower
                    strID = DtrTmp.Cells(colProductName.name).Value & String.Empty
                    ' The product code is stored in upper case before it is checked against the
                    ' product.
                    DtrTmp.Cells(colProductCode.name).Value = (DtrTmp.Cells(colProductCode.name).Value & String.Empty).ToString.ToUpper
                    Dim strCode As String = DtrTmp.Cells(colProductCode.name).Value & String.Empty
                    ' A code not registered for this product opens the code chooser for the
                    ' delivery date, and the chosen code, possibly empty, replaces the typed one.
                    If strCode.Trim <> String.Empty AndAlso GlobalBus.IsExistCode(strID, strCode) = False Then
                        'If app code is not exists and table_id is exists 
                        'Then show message to let user add it to code

                        Dim FrmChoice As New frmCodeChoice(strVieCod, strID, strCode, CDate(txtDeliveryDate.Text))
                        mShowFromDialog(FrmChoice)
                        strCode = FrmChoice.retCode
                        DtrTmp.Cells(colProductCode.name).Value = strCode
                    End If
                    ' With a non-empty code, the second quantity is recomputed, because the
                    ' conversion depends on the code.
                    If strCode.Trim <> String.Empty Then
                        Dim objProduct As ProductEntity = ProductBus.GetItemByKey(DtrTmp.Cells(colProductName.name).Value & String.Empty)
                        Dim strUnitID As String = (DtrTmp.Cells(colUnit.name).Value & String.Empty).ToString.ToUpper
                        Dim strUnitID2 As String = DtrTmp.Cells(colUnit2.name).Value & String.Empty
                        Cur_Quantity = mGetNumberDouble(DtrTmp.Cells(colQuantityOut.name).Value)
                        If objProduct.UnitID <> objProduct.UnitID2 Then
                            DtrTmp.Cells(colUnit2.name).Value = IIf(objProduct.UnitID = strUnitID, objProduct.UnitID2, objProduct.UnitID)
                            strUnitID2 = DtrTmp.Cells(colUnit2.name).Value & String.Empty
                            Cur_WarehouseQuantity = mGetConvertionQuantity(objProduct.ID, DtrTmp.Cells(colProductCode.name).Value & String.Empty, Cur_Quantity, strUnitID, strUnitID2, CDate(txtDeliveryDate.Text))
                            DtrTmp.Cells(colQuantityOut2.name).Value = mFormatNumber(Cur_WarehouseQuantity, mIntDigit_Quantity)
                        End If
                    End If

            End Select

        Catch ex As Exception
            ' Any failure in the branches above, such as an invalid delivery date passed to CDate,
            ' is reported here and leaves the row partly updated.
            mShowException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Show total amount of export vendor
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowTotal()
        Try
            Dim Cur_Total As Double = 0
            Dim Cur_Currency As Double = 0
            Dim Cur_TotalUSD As Double = 0
            ' Every grid row's colAmount2 value is added. For example, rows of 50 and 30 give 80
            ' in txtTotalAmount.
            For Each DtrTemp As DataGridViewRow In DgControl.Rows
                Cur_Total = Cur_Total + mGetNumberDouble(DtrTemp.Cells(colAmount2.name).Value)
            Next
            Cur_TotalUSD = Cur_Total + Cur_Currency
            ' Only Cur_Total is displayed.
            txtTotalAmount.Text = mFormatNumber(Cur_Total, mIntDigit_Amount)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


#End Region

#End Region

End Class
