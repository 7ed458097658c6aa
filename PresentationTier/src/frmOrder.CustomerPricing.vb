' Keeps an order's detail grid consistent as cells are edited: the changed column decides whether
' the row's product, unit, price, second quantity and amount are resolved again, and most edits
' end by recomputing the form totals. Typed product codes or units that are not recognised open a
' picker dialog, and prices come from the customer's last sale price at the order date or from the
' product's own prices. Leaving the date field checks the date against closed dates and, in add
' mode, builds a new order number from it. Keyboard shortcuts reload customers, the search button
' loads a chosen order and finds its position in the master list, and printing is skipped in add
' mode.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports SMcommon.SMcommon
Imports VELRIVIA.Protect
Partial Public Class frmOrder
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Current action; compared with mActionAdd to block customer reloading and printing in add
    ''' mode, and to allow order numbering only in add mode.
    ''' </summary>
    Dim strAct As String
    Dim strID As String
    ''' <summary>
    ''' Position in lstMaster of the order loaded through the search button; left unchanged when no
    ''' list entry has that ID.
    ''' </summary>
    Dim intIndexMaster As Integer
    ''' <summary>
    ''' Leading part of the order number; strInvoiceSur is the optional part after it, and its
    ''' segment and " - " separator are left out when it is empty.
    ''' </summary>
    Dim strInvoicePrefix As String
    Dim strInvoiceSur As String
    Dim lstMaster As ArrayList
    Dim intTypeID As Integer
    ''' <summary>
    ''' Reset to the entered date every time the date field is left with a value, whatever the
    ''' action.
    ''' </summary>
    Dim datMaxDate As Date
    ''' <summary>
    ''' Re-derives the current detail row after the named column changes, matching the name
    ''' case-insensitively against each column. Any exception is shown to the user rather than
    ''' raised.
    ''' </summary>
    Private Sub DetailCellChanged(ByVal strColumnName As String)
        Try
            Dim decValue As Double = 0
            Dim decPrice As Double = 0
            Dim dtr As DataGridViewRow = dtgvDetail.CurrentRow
            Dim strLangID As String = ID.Vn
            Select Case strColumnName.ToLower
                Case colProductID.Name.ToLower
                    ' Joining with String.Empty turns an empty cell into "" so Trim cannot fail; a
                    ' blank code leaves the row untouched.
                    Dim strText As String = CStr(dtr.Cells(strColumnName).Value & String.Empty)
                    If strText.Trim = String.Empty Then
                        Exit Sub
                    End If
                    ' An unknown code, checked in upper case, opens the product picker seeded with
                    ' the typed text; cancelling clears the ID, description and both unit cells
                    ' and stops, so price and amount keep their old values.
                    If Not ProductBus.isExist(strText.ToUpper) Then
                        Dim frmProductChoice As New frmProductChoice(strLangID, strText)
                        mShowFromDialog(frmProductChoice)
                        strText = frmProductChoice.retProductID
                        If strText = String.Empty Then
                            dtr.Cells(strColumnName).Value = strText
                            dtr.Cells(colProductDesc.Name).Value = String.Empty
                            dtr.Cells(colUnit.Name).Value = String.Empty
                            dtr.Cells(colSecondUnit.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    Dim obj As ProductEntity = ProductBus.GetItemByKey(strText)
                    dtr.Cells(strColumnName).Value = obj.ID
                    ' The description is the name, plus the spec in parentheses when there is one,
                    ' e.g. name Bolt and spec M6 give "Bolt ( M6 )".
                    dtr.Cells(colProductDesc.Name).Value = obj.Name & _
                        IIf(obj.Spec = String.Empty, String.Empty, " ( " & obj.Spec & " )")
                    dtr.Cells(colUnit.Name).Value = obj.UnitOut
                    ' A customer-specific sale price valid at the order date takes priority;
                    ' without one the product's SalePrice is used.
                    Dim objSalePriceEntity As ProductSalePriceEntity = ProductSalePriceBus.GetLastItemByDate_ProductID_CustomerID(CDate(txtDate.Text), strText, txtCustomerID.Text)
                    If Not objSalePriceEntity Is Nothing Then
                        dtr.Cells(colPrice.Name).Value = mFormatNumber(objSalePriceEntity.SalePrice, mIntDigit_Price)
                    Else
                        dtr.Cells(colPrice.Name).Value = mFormatNumber(obj.SalePrice, mIntDigit_Price)
                    End If
                    ' A second unit exists only when the product's two unit IDs differ; it is
                    ' whichever of the two is not the outgoing unit, and the second quantity is
                    ' converted from the row quantity at the order date.
                    If obj.UnitID = obj.UnitID2 Then
                        dtr.Cells(colSecondUnit.Name).Value = String.Empty
                    ElseIf obj.UnitID <> obj.UnitID2 Then
                        dtr.Cells(colSecondUnit.Name).Value = IIf(obj.UnitID = obj.UnitOut, obj.UnitID2, obj.UnitID)
                        Dim cV As Double = mGetConvertionQuantity(obj.ID, String.Empty, mGetNumberDouble( _
                                                              dtr.Cells(colQuantity.Name).Value), _
                                                              dtr.Cells(colUnit.Name).Value, dtr.Cells(colSecondUnit.Name).Value, CDate(txtDate.Text))
                        dtr.Cells(colSecondQty.Name).Value = mFormatNumber(cV, mIntDigit_Quantity)
                    End If
                    decPrice = mGetNumberDouble(dtr.Cells(colPrice.Name).Value)
                    decValue = mGetNumberDouble(dtr.Cells(colQuantity.Name).Value)
                    ' Amount is price times quantity rounded to mIntDigit_Amount places with
                    ' halves away from zero, e.g. 2.5 × 3 = 7.5 becomes 8 with zero digits.
                    Dim decAmount As Double = Math.Round(decPrice * decValue, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    dtr.Cells(colAmount.Name).Value = mFormatNumber(decAmount, mIntDigit_Amount)
                    CaculatorTotal()
                Case colProductDesc.Name.ToLower
                    If (dtr.Cells(strColumnName).Value & String.Empty) = String.Empty Then
                        Exit Sub
                    End If
                    Dim lstProduct As New ArrayList
                    lstProduct = ProductBus.SearchByName(dtr.Cells(strColumnName).Value)
                    ' The name matches by part, so the row takes the only match's ID or that of the
                    ' first product named exactly as typed (in any case). With no match, or several
                    ' none named so, the ID is left unchanged.
                    For Each p As ProductEntity In lstProduct
                        If mIsProductNamed(lstProduct, p, dtr.Cells(strColumnName).Value) Then
                            dtr.Cells(colProductID.Name).Value = p.ID
                            Exit For
                        End If
                    Next
                    ' Amount is recomputed from the row's existing price and quantity; a name edit
                    ' changes at most the product ID, never the price.
                    decPrice = mGetNumberDouble(dtr.Cells(colPrice.Name).Value)
                    decValue = mGetNumberDouble(dtr.Cells(colQuantity.Name).Value)
                    Dim decAmount As Double = Math.Round(decPrice * decValue, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    dtr.Cells(colAmount.Name).Value = mFormatNumber(decAmount, mIntDigit_Amount)
                    CaculatorTotal()
                Case colUnit.Name.ToLower
                    ' A unit typed before any product is chosen is cleared along with the second
                    ' unit.
                    If (dtr.Cells(colProductID.Name).Value & String.Empty) = String.Empty Then
                        dtr.Cells(colUnit.Name).Value = String.Empty
                        dtr.Cells(colSecondUnit.Name).Value = String.Empty
                        Exit Sub
                    End If
                    Dim obj As ProductEntity = ProductBus.GetItemByKey(dtr.Cells(colProductID.Name).Value & String.Empty)          'get ProductRow
                    Dim strUnit As String = (dtr.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                    ' A unit that is neither of the product's two units opens the unit picker,
                    ' whose result, possibly empty, replaces what was typed.
                    If obj.UnitID <> strUnit And obj.UnitID2 <> strUnit Then
                        Dim frmUnitChoice As New frmUnitChoice(strLangID, obj.ID)
                        mShowFromDialog(frmUnitChoice)
                        strUnit = frmUnitChoice.retUnitID
                        dtr.Cells(colUnit.Name).Value = strUnit
                    Else
                        dtr.Cells(colUnit.Name).Value = strUnit
                    End If
                    If strUnit = String.Empty Then
                        dtr.Cells(colUnit.Name).Value = String.Empty
                        dtr.Cells(colSecondUnit.Name).Value = String.Empty
                        Exit Sub
                    End If
                    ' For a single-unit product the price and amount are kept. With two units the
                    ' price switches to SalePrice for the first unit or SalePrice2 for the second,
                    ' then amount, totals, the other unit as second unit and the converted second
                    ' quantity follow.
                    If obj.UnitID <> obj.UnitID2 Then
                        If strUnit = obj.UnitID Then
                            dtr.Cells(colPrice.Name).Value = mFormatNumber(obj.SalePrice, mIntDigit_Price)
                        ElseIf strUnit = obj.UnitID2 Then
                            dtr.Cells(colPrice.Name).Value = mFormatNumber(obj.SalePrice2, mIntDigit_Price)
                        End If
                        Dim decP As Double = mGetNumberDouble(dtr.Cells(colPrice.Name).Value)
                        Dim decQuantity As Double = mGetNumberDouble(dtr.Cells(colQuantity.Name).Value)
                        Dim decAmount As Double = Math.Round(decP * decQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                        dtr.Cells(colAmount.Name).Value = mFormatNumber(decAmount, mIntDigit_Amount)
                        CaculatorTotal()
                        dtr.Cells(colSecondUnit.Name).Value = IIf(obj.UnitID = strUnit, obj.UnitID2, obj.UnitID)
                        Dim decLast As Double = mGetConvertionQuantity(obj.ID, String.Empty, mGetNumberDouble( _
                                                 dtr.Cells(colQuantity.Name).Value), _
                                                 dtr.Cells(colUnit.Name).Value, dtr.Cells(colSecondUnit.Name).Value, CDate(txtDate.Text))
                        dtr.Cells(colSecondQty.Name).Value = mFormatNumber(decLast, mIntDigit_Quantity)
                    End If
                ' Amount is the edited price times the row quantity, rounded as for the other
                ' columns.
                Case colPrice.Name.ToLower
                    Dim decQuantity As Double = mGetNumberDouble(dtr.Cells(strColumnName).Value)
                    Dim decP As Double = mGetNumberDouble(dtr.Cells(colQuantity.Name).Value)
                    Dim decAmount As Double = Math.Round(decQuantity * decP, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    dtr.Cells(colAmount.Name).Value = mFormatNumber(decAmount, mIntDigit_Amount)
                    CaculatorTotal()
                ' The amount and totals are updated first, so they change even when the product or
                ' unit is missing and the method stops before touching the second quantity.
                Case colQuantity.Name.ToLower
                    Dim decQuantity As Double = mGetNumberDouble(dtr.Cells(strColumnName).Value)
                    Dim decP As Double = mGetNumberDouble(dtr.Cells(colPrice.Name).Value)
                    Dim decAmount As Double = Math.Round(decP * decQuantity, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                    dtr.Cells(colAmount.Name).Value = mFormatNumber(decAmount, mIntDigit_Amount)
                    CaculatorTotal()
                    Dim obj As ProductEntity = ProductBus.GetItemByKey(dtr.Cells(colProductID.Name).Value & String.Empty)          'get ProductRow
                    Dim strUnit As String = (dtr.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                    Dim strUnit2 As String = dtr.Cells(colSecondUnit.Name).Value & String.Empty
                    If obj Is Nothing Or strUnit = String.Empty Then
                        Exit Sub
                    End If

                    ' The second unit is set to whichever product unit differs from the row unit
                    ' before the second quantity is converted.
                    If obj.UnitID <> obj.UnitID2 Then
                        dtr.Cells(colSecondUnit.Name).Value = IIf(obj.UnitID = strUnit, obj.UnitID2, obj.UnitID)               ' Set Group Unit more
                        Dim decLast As Double = mGetConvertionQuantity(obj.ID, String.Empty, decQuantity, _
                                                strUnit, strUnit2, CDate(txtDate.Text))                       'caculator quantity more
                        dtr.Cells(colSecondQty.Name).Value = mFormatNumber(decLast, mIntDigit_Quantity)
                    End If
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Paints merged headers over the column pairs 8–9 and 6–7, with captions looked up under ID.Fr
    ''' for the AmountInvoice and AmountDelivery keys; paint errors are shown instead of raised.
    ''' </summary>
    Private Sub dtgvDetail_CellPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dtgvDetail.Paint
        Try

            Call mMergeHeader(dtgvDetail, sender, e, 8, 9, _
                              mGetStringByLang(ID.Fr, ID.AmountInvoice), mBackColorString, mColorString, True)

            Call mMergeHeader(dtgvDetail, sender, e, 6, 7, _
                             mGetStringByLang(ID.Fr, ID.AmountDelivery), mBackColorString, mColorString)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sums every row's amount into the total. The total quantity only counts rows whose unit or
    ''' second unit is mCodeCaiThung or mCodeThung, taking the quantity or second quantity
    ''' respectively; other rows add nothing to it.
    ''' </summary>
    Private Sub CaculatorTotal()
        Try
            Dim decTotal As Double = 0
            Dim decTonngTienHang As Double = 0
            Dim decTotalQty As Double = 0
            For Each dtr As DataGridViewRow In dtgvDetail.Rows
                decTotal += mGetNumberDouble(dtr.Cells(colAmount.Name).Value)
                ' The primary unit is checked first, so a row matching on both units is counted
                ' once, by its quantity.
                If (dtr.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper = mCodeCaiThung Or _
                            (dtr.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper = mCodeThung Then
                    decTotalQty += mGetNumberDouble(dtr.Cells(colQuantity.Name).Value)
                ElseIf (dtr.Cells(colSecondUnit.Name).Value & String.Empty).ToString.ToUpper = mCodeCaiThung Or _
                        (dtr.Cells(colSecondUnit.Name).Value & String.Empty).ToString.ToUpper = mCodeThung Then
                    decTotalQty += mGetNumberDouble(dtr.Cells(colSecondQty.Name).Value)

                End If

            Next
            ' Net amount is the total minus discount and shipping fee, e.g. 1,000 − 50 − 20 = 930;
            ' it can become negative.
            decTonngTienHang = decTotal - mGetNumberDouble(txtDiscount.Text) - mGetNumberDouble(txtShipFee.Text)
            txtTotal.Text = mFormatNumber(decTotal, mIntDigit_Amount)
            txtTonngTienHang.Text = mFormatNumber(decTonngTienHang, mIntDigit_Amount)
            txtTotalQuantity.Text = mFormatNumber(decTotalQty, mIntDigit_Quantity)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus forward and is swallowed so the grid does not act on it; Up and Down move
    ''' focus only while the customer list is not shown.
    ''' </summary>
    Private Sub dtgvDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtCustomerID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtCustomerID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strAct = SMcommon.SMcommon.mActionAdd Then
                Exit Sub
            End If
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(SMcommon.SMcommon.mStrCommandMenuCustomer)
            Dim frmCustomerList As New frmCustomerList(objMenu.itemID)
            mShowFromDialog(frmCustomerList)
            LoadCustomer()
        ElseIf e.KeyCode = Keys.F5 Then
            If strAct = SMcommon.SMcommon.mActionAdd Then
                Exit Sub
            End If
            LoadCustomer()
        End If
    End Sub
    ''' <summary>
    ''' Looks up the customer for the typed code, except while its drop-down list is open, in add
    ''' mode, or when the text is blank.
    ''' </summary>
    Private Sub txtCustomerID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If txtCustomerID.blnShowList Then
                Exit Sub
            End If
            If strAct = SMcommon.SMcommon.mActionAdd Then
                Exit Sub
            End If
            If txtCustomerID.Text.Trim = String.Empty Then
                Exit Sub
            End If
            Dim str As String = CStr(txtCustomerID.Text)
            LoadCustomer(str)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub txtDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A blank date shows a message and sends focus back without touching any other field.
        If txtDate.Text.Trim = String.Empty Then
            mShowMessage(String.Empty, mStrCaptionInfo, mStrRequireChoose & " " & mStrDate, mStrCaptionMessage)
            txtDate.Focus()
            Exit Sub
        End If
        txtDateNote.Text = txtDate.Text
        Dim ptk As New Protect.KeyNew
        ptk.testOK(txtDate.Text)
        ' In add mode a closed date is moved to the following day with a message, and numbering
        ' continues using that new date text.
        If (strAct = mActionAdd) Then
            Dim obj As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDate.Text))
            If Not obj Is Nothing Then
                If obj.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, "Date: " & _
                                 obj.Date.ToString(mstrshortformatdate) & " Is has Closed. Pls try other date", mStrCaptionMessage)
                    txtDate.Text = obj.Date.AddDays(1).ToString(mstrshortformatdate)
                    txtDate.Focus()
                End If
            End If
            ' Order number is the prefix, " - ", the optional middle part and " - ", then the date
            ' as yyyyMMdd and the new number; with an empty middle part it reads as the prefix, "
            ' - ", the eight date digits and strID.
            strID = OrderBus.GetNewNumberOrder(month, year, mStoreID)
            txtOrderNumber.Text = strInvoicePrefix & " - " & IIf(strInvoiceSur = String.Empty, String.Empty, strInvoiceSur & " - ") & _
                                    CDate(txtDate.Text).ToString("yyyyMMdd").Replace("/", String.Empty) & _
                                    strID
        End If
        datMaxDate = CDate(txtDate.Text)
    End Sub
    ''' <summary>
    ''' The search dialog is filtered by order voucher type, intTypeID, month and year; an empty
    ''' returned ID leaves the form unchanged.
    ''' </summary>
    Private Sub btnSearchMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frmSearch As New frmSearchVoucher(mVoucherOrder, intTypeID, month, year)
        mShowFromDialog(frmSearch)
        If frmSearch.retID <> String.Empty Then
            strIDMaster = frmSearch.retID
            LoadInfo(strIDMaster)
            ' After loading, the master index is moved to the loaded order so that ChangeStatus
            ' works from the matching position in the list.
            For Each p As OrderEntity In lstMaster
                If p.ID = strIDMaster Then
                    intIndexMaster = lstMaster.IndexOf(p)
                    Exit For
                End If
            Next
            ChangeStatus()
        End If
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' strAct is upper-cased before the comparison, so printing is blocked in add mode whatever
        ' its casing.
        If strAct.ToUpper = SMcommon.SMcommon.mActionAdd Then
            Exit Sub
        End If
        PrintOrder()
    End Sub
End Class
