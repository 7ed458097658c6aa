' Handles edits in the detail grid of the import form and keeps each row and the footer totals in
' step. CellEndEdit receives the name of the column just edited and fills the dependent cells of
' the current row: product data, second unit and converted quantity, amount and code. It then
' calls SumFooter, which recomputes the amount and quantity labels from every row. Typed product,
' store or unit values the lookups do not know open a choice dialog, whose pick replaces the typed
' text. The form's action value and the date in txtDat steer several branches, and the Leave
' handler for txtDat validates that date, moves it past closed periods and keeps it in dateEndDay.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class frmImport
    Inherits System.Windows.Forms.Form

#Region "Declares"
    ''' <summary>
    ''' Position of the shown receipt in lstData, used for navigation.
    ''' </summary>
    ''' <summary>
    ''' Last entry date accepted when leaving the date field.
    ''' </summary>
    Private dateEndDay As Date
#End Region

#Region "Methods"

#Region "CellEndEdit"
    ''' <summary>
    ''' Works only on dgDetail.CurrentRow, so the edited row must still be current when this is
    ''' called; the column match ignores case because both sides are lowered. Any exception raised
    ''' along the way goes to mShowException, and cells already written before it stay as they are.
    ''' </summary>
    Private Sub CellEndEdit(ByVal colName As String)
        Try
            Dim decNewPrice As Double = 0
            Dim decNewQuantity As Double = 0

            Dim curRow As DataGridViewRow = dgDetail.CurrentRow

            Dim strCustomerID As String = gc(736425043)

            Select Case colName.ToLower
                Case colProductID.Name.ToLower
                    ' Appending String.Empty turns a Nothing cell into an empty string, so Trim
                    ' and the comparisons below do not fail on a blank cell.
                    Dim productID As String = CType(curRow.Cells(colName).Value & String.Empty, String)
                    If productID.Trim = String.Empty Then Exit Sub
                    ' Existence is checked on the upper-cased ID, and an unknown ID opens
                    ' frmProductChoice seeded with the typed text, whose pick replaces it.
                    If Not ProductBus.isExist(productID.ToUpper) Then
                        Dim frmProductChoices As New frmProductChoice(strCustomerID, productID)
                        mShowFromDialog(frmProductChoices)
                        productID = frmProductChoices.retProductID
                        ' An empty pick blanks the ID and the name, unit, second unit, spec and
                        ' store cells, but leaves price, quantity and amount as they were.
                        If productID = String.Empty Then

                            curRow.Cells(colName).Value = productID
                            curRow.Cells(colProductName.Name).Value = String.Empty
                            curRow.Cells(colUnit.Name).Value = String.Empty
                            curRow.Cells(colUnit2.Name).Value = String.Empty
                            curRow.Cells(colSpec.Name).Value = String.Empty
                            curRow.Cells(colStoreID.Name).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                    Dim objProduct As ProductEntity = ProductBus.GetItemByKey(productID)

                    curRow.Cells(colName).Value = objProduct.ID
                    ' The spec is added to the display name, between two gc strings, only when it
                    ' is not empty.
                    curRow.Cells(colProductName.Name).Value = objProduct.Name & IIf(objProduct.Spec <> String.Empty, gc(736397636) & objProduct.Spec & gc(736397629), String.Empty)
                    ' Choosing a product resets unit to UnitIn and price to BuyPrice, overwriting
                    ' anything typed there before.
                    curRow.Cells(colUnit.Name).Value = objProduct.UnitIn
                    curRow.Cells(colSpec.Name).Value = objProduct.Spec

                    curRow.Cells(colUnitPrice.Name).Value = mFormatNumber(objProduct.BuyPrice, mIntDigit_Price)
                    curRow.Cells(colStoreID.Name).Value = mStoreID & String.Empty

                    ' With two distinct units, Unit2 becomes whichever one is not the entry unit.
                    ' For example, UnitID BOX, UnitID2 PCS and UnitIn BOX give PCS, and the
                    ' quantity is converted into it as of the date in txtDat.
                    If objProduct.UnitID = objProduct.UnitID2 Then
                        curRow.Cells(colUnit2.Name).Value = String.Empty
                    ElseIf objProduct.UnitID <> objProduct.UnitID2 Then
                        curRow.Cells(colUnit2.Name).Value = IIf(objProduct.UnitID = objProduct.UnitIn, objProduct.UnitID2, objProduct.UnitID)
                        decNewQuantity = mGetConvertionQuantity(objProduct.ID, String.Empty, mGetNumberDouble(curRow.Cells(colQuantity.Name).Value), curRow.Cells(colUnit.Name).Value, curRow.Cells(colUnit2.Name).Value, txtDat.Text)
                        curRow.Cells(colQuantity2.Name).Value = mFormatNumber(decNewQuantity, mIntDigit_Quantity)

                    End If

                    Dim decQuantityIn As Double = mGetNumberDouble(curRow.Cells(colQuantity.Name).Value)
                    Dim decPrice As Double = mGetNumberDouble(curRow.Cells(colUnitPrice.Name).Value)
                    ' Amount is price times quantity, for example 12.5 × 4 = 50, formatted to
                    ' mIntDigit_Amount decimals.
                    Dim decAmount As Double = decPrice * decQuantityIn

                    curRow.Cells(colAmount.Name).Value = mFormatNumber(decAmount, mIntDigit_Amount)

                    SumFooter()

                    Dim intDebound As Integer = 0
                    Dim intDebitIndex As Integer = 0
                    Dim strQuantity As String = CType(decQuantityIn, Integer).ToString
                    Dim strCode As String = curRow.Cells(colCode.Name).Value & String.Empty
                    ' The code prefix joins the last two digits of the working year with the last
                    ' two characters of a gc string followed by the month, and then the day built
                    ' the same way.
                    Dim strPre As String = Microsoft.VisualBasic.Right(mDateWorking.Year.ToString, 2) & Microsoft.VisualBasic.Right(gc(736391079) & mDateWorking.Month.ToString, 2) & Microsoft.VisualBasic.Right(gc(736391079) & mDateWorking.Day.ToString, 2)
                    ' Codes are handled only for these two action values: a category flagged
                    ' IsCode gets the prefix when its code cell is empty, and any other category
                    ' has its code cleared.
                    If action = gc(736421666) Or action = gc(736421660) Then
                        If CategoriesBus.GetItemByKey(ProductBus.GetItemByKey(productID).CategoryID).IsCode Then
                            If strCode = String.Empty Then
                                Dim strFromID As String
                                If action = gc(736421666) Then
                                    strFromID = String.Empty
                                Else
                                    strFromID = strIDMaster
                                End If
                                Dim strCodeNew As String = strPre & String.Empty
                                curRow.Cells(colCode.Name).Value = strCodeNew.ToUpper
                            End If
                        Else
                            curRow.Cells(colCode.Name).Value = String.Empty
                        End If
                        Exit Sub
                    End If

                Case colStoreID.Name.ToLower
                    ' The cell read here is the store column itself, because colName is that
                    ' column in this branch.
                    Dim storeID As String = CType(curRow.Cells(colName).Value & String.Empty, String)
                    If storeID.Trim = String.Empty Then Exit Sub
                    ' An unknown store opens frmStoreChoice, and its result is written back as
                    ' returned, possibly empty and not upper-cased.
                    If Not StoreBus.isExist(storeID.ToUpper) Then
                        Dim frmStoreChoices As New frmStoreChoice(strCustomerID)
                        mShowFromDialog(frmStoreChoices)
                        storeID = frmStoreChoices.retStoreID
                        curRow.Cells(colName).Value = storeID
                        Exit Sub
                    End If
                    curRow.Cells(colName).Value = storeID.ToUpper

                Case colProductName.Name.ToLower
                    ' An empty name does nothing, so clearing the name never clears the product
                    ' ID.
                    If curRow.Cells(colName).Value & String.Empty = String.Empty Then Exit Sub
                    Dim lstProduct As New ArrayList
                    lstProduct = ProductBus.SearchByName(curRow.Cells(colName).Value)
                    ' The name matches by part, so the ID taken is the only match's or that of the
                    ' first product named exactly as typed (in any case). With no match, or several
                    ' none named so, the product cell keeps its value.
                    For Each objProduct As ProductEntity In lstProduct
                        If mIsProductNamed(lstProduct, objProduct, curRow.Cells(colName).Value) Then
                            curRow.Cells(colProductID.Name).Value = objProduct.ID
                            Exit For
                        End If
                    Next

                Case colUnit.Name.ToLower
                    ' Without a product ID no unit can be checked, so both unit cells are cleared.
                    If curRow.Cells(colProductID.Name).Value & String.Empty = String.Empty Then
                        curRow.Cells(colUnit.Name).Value = String.Empty
                        curRow.Cells(colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If

                    Dim objProduct As ProductEntity = ProductBus.GetItemByKey(CType(curRow.Cells(colProductID.Name).Value & String.Empty, String))
                    Dim strUnit As String = (curRow.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                    ' The typed unit, upper-cased, must match one of the product's two units;
                    ' otherwise frmUnitChoice supplies one.
                    If objProduct.UnitID <> strUnit And objProduct.UnitID2 <> strUnit Then
                        Dim frmUnitChoices As New frmUnitChoice(strCustomerID, objProduct.ID)
                        mShowFromDialog(frmUnitChoices)
                        strUnit = frmUnitChoices.retUnitID
                        curRow.Cells(colUnit.Name).Value = strUnit
                    Else
                        curRow.Cells(colUnit.Name).Value = strUnit

                    End If
                    ' An empty unit, whether typed or returned by the dialog, clears both unit
                    ' cells and stops before any conversion.
                    If strUnit = String.Empty Then
                        curRow.Cells(colUnit.Name).Value = String.Empty
                        curRow.Cells(colUnit2.Name).Value = String.Empty
                        Exit Sub
                    End If

                    ' For a product whose two units are the same, Unit2 and Quantity2 are left as
                    ' they are.
                    If objProduct.UnitID <> objProduct.UnitID2 Then
                        curRow.Cells(colUnit2.Name).Value = IIf(objProduct.UnitID = strUnit, objProduct.UnitID2, objProduct.UnitID)
                        Dim decUnitQuantity As Double = mGetConvertionQuantity(objProduct.ID, String.Empty, mGetNumberDouble(curRow.Cells(colQuantity.Name).Value), curRow.Cells(colUnit.Name).Value, curRow.Cells(colUnit2.Name).Value, txtDat.Text)
                        curRow.Cells(colQuantity2.Name).Value = mFormatNumber(decUnitQuantity, mIntDigit_Quantity)
                        Exit Sub
                    End If

                Case colUnitPrice.Name.ToLower
                    ' Editing the price only recomputes the amount and totals; quantities and
                    ' units stay untouched.
                    Dim decPrice As Double = mGetNumberDouble(curRow.Cells(colName).Value)
                    Dim decQuantity As Double = mGetNumberDouble(curRow.Cells(colQuantity.Name).Value)
                    Dim decAmount As Double = decPrice * decQuantity
                    curRow.Cells(colAmount.Name).Value = mFormatNumber(decAmount, mIntDigit_Amount)
                    SumFooter()

                Case colQuantity.Name.ToLower
                    Dim productID As String = CType(curRow.Cells(colProductID.Name).Value & String.Empty, String)
                    ' A row with no product ignores quantity edits, so its amount is not
                    ' recomputed.
                    If productID = String.Empty Then Exit Sub


                    Dim decQuantityIn As Double = mGetNumberDouble(curRow.Cells(colName).Value)
                    Dim decPrice As Double = mGetNumberDouble(curRow.Cells(colUnitPrice.Name).Value)
                    Dim decAmount As Double = decPrice * decQuantityIn
                    ' The amount is written before the unit checks below, so it stays updated even
                    ' when the method exits early at the next test.
                    curRow.Cells(colAmount.Name).Value = mFormatNumber(decAmount, mIntDigit_Amount)

                    Dim objProduct As ProductEntity = ProductBus.GetItemByKey(CType(curRow.Cells(colProductID.Name).Value & String.Empty, String))
                    Dim strUnitIn As String = (curRow.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                    Dim strUnit As String = CType(curRow.Cells(colUnit2.Name).Value & String.Empty, String)

                    ' A missing product or entry unit ends the method here, so this edit does not
                    ' refresh the footer.
                    If objProduct Is Nothing Or strUnitIn = String.Empty Then Exit Sub

                    If objProduct.UnitID <> objProduct.UnitID2 Then
                        curRow.Cells(colUnit2.Name).Value = IIf(objProduct.UnitID = strUnitIn, objProduct.UnitID2, objProduct.UnitID)
                        ' The conversion uses the Unit2 value read before Unit2 was rewritten on
                        ' the line above.
                        Dim decUnitQuantity As Double = mGetConvertionQuantity(objProduct.ID, String.Empty, decQuantityIn, strUnitIn, strUnit, txtDat.Text)
                        curRow.Cells(colQuantity2.Name).Value = mFormatNumber(decUnitQuantity, mIntDigit_Quantity)
                    End If
                    SumFooter()

                Case colCode.Name.ToLower
                    ' In the two code-handling actions, a code typed for a product whose category
                    ' is not flagged IsCode is discarded.
                    If action = gc(736421666) Or action = gc(736421660) Then
                        If Not CategoriesBus.GetItemByKey(ProductBus.GetItemByKey(CStr(curRow.Cells(colProductID.Name).Value)).CategoryID).IsCode Then
                            curRow.Cells(colCode.Name).Value = String.Empty
                        End If
                    End If
                    ' Every code that is kept is stored upper-cased.
                    curRow.Cells(colCode.Name).Value = (curRow.Cells(colCode.Name).Value & String.Empty).ToString.ToUpper

                Case colAmount.Name.ToLower

                    Dim decQuantity1 As Double = mGetNumberDouble(curRow.Cells(colQuantity.Name).Value)
                    Dim decAmount1 As Double = mGetNumberDouble(curRow.Cells(colAmount.Name).Value)
                    Dim decPrice1 As Double = 0
                    ' Editing the amount derives the price back from it: amount 100 with quantity
                    ' 3 gives 33.33 at two price digits, with halves rounded away from zero. A
                    ' zero quantity gives a price of 0 rather than a division.
                    If decQuantity1 <> 0 Then
                        decPrice1 = Math.Round(decAmount1 / decQuantity1, mIntDigit_Price, MidpointRounding.AwayFromZero)
                    End If
                    curRow.Cells(colUnitPrice.Name).Value = mFormatNumber(decPrice1, mIntDigit_Price)
                    SumFooter()

            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#Region "Paint"
    ''' <summary>
    ''' Merges the headers of grid columns 9 and 10 each time the grid paints.
    ''' </summary>
    Private Sub Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgDetail.Paint
        Try
            'MergeHeader
            With dgDetail
                ' The merged header caption is picked by mGetStringByLang from two gc strings.
                mMergeHeader(dgDetail, sender, e, 9, 10, mGetStringByLang(gc(736425096), gc(736425853)), mBackColorString, mColorString, True)
            End With
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#Region "SumFooter"
    ''' <summary>
    ''' Rebuilds both footer labels from all rows of dgDetail, so it can be called after any single
    ''' edit.
    ''' </summary>
    Private Sub SumFooter()
        Try
            Dim decAmountTotal As Double = 0
            Dim decQuantityTotal As Double = 0


            For Each curRow As DataGridViewRow In dgDetail.Rows
                ' A row adds its Quantity when its Unit matches either of two gc unit codes,
                ' otherwise its Quantity2 when Unit2 matches one of them, and otherwise adds
                ' nothing to the quantity total.
                decAmountTotal += mGetNumberDouble(curRow.Cells(colAmount.Name).Value)

                'xu ly truong hop so luong quy doi neu don vi tinh trong danh muc hang lon hon don vi tinh trong phieu nhap
                If (curRow.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper = gc(736397621) Or (curRow.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper = gc(736397594) Then
                    'sum
                    decQuantityTotal += mGetNumberDouble(curRow.Cells(colQuantity.Name).Value)

                ElseIf (curRow.Cells(colUnit2.Name).Value & String.Empty).ToString.ToUpper = gc(736397621) Or (curRow.Cells(colUnit2.Name).Value & String.Empty).ToString.ToUpper = gc(736397594) Then
                    'sum
                    decQuantityTotal += mGetNumberDouble(curRow.Cells(colQuantity2.Name).Value)

                End If
            Next
            ' The amount total sums every row regardless of unit.
            lblSumAmount_value.Text = mFormatNumber(decAmountTotal, mIntDigit_Amount)
            lblSumQty2_value.Text = mFormatNumber(decQuantityTotal, mIntDigit_Quantity)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

#End Region

#Region "Events"
    Private Sub datagridEventKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter is suppressed so that it moves focus to the next control instead of reaching
            ' the focused control.
            SelectNextControl(ActiveControl, True, True, True, True)



        ElseIf e.KeyCode = Keys.Down And txtObjectID.blnShowList = False Then
            ' Up and Down move focus only while the txtObjectID list is closed, leaving the arrow
            ' keys to the list while it is open.
            SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtObjectID.blnShowList = False Then
            SelectNextControl(ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            ' In the action mode given by this gc value, F4 and F5 do nothing.
            If action = gc(736423642) Then Exit Sub
            ' F4 opens the vendor list under the menu item found by its command, then reloads the
            ' input combo boxes so that vendors added there appear.
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(gc(736427627))
            Dim frmList As New frmVendorList(objMenu.itemID)
            mShowFromDialog(frmList)
            LoadComboBoxInput()
        ElseIf e.KeyCode = Keys.F5 Then
            If action = gc(736423642) Then Exit Sub
            LoadComboBoxInput()
        End If
    End Sub
    Private Sub dmdotenproduct_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.TextChanged
        Try
            ' Vendor info is not refreshed while the list is open or in the excluded action mode.
            If txtObjectID.blnShowList Then Exit Sub
            If action = gc(736423642) Then Exit Sub
            Dim vendorNameFind As String = txtObjectID.Text
            ShowVendorInfo(vendorNameFind)
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    Private Sub dtmTchungtu1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDat.Leave
        If action = gc(736423642) Then Exit Sub
        ' An empty date shows a message and returns focus, so dateEndDay keeps its previous value.
        If txtDat.Text.Trim = String.Empty Then
            mShowMessage(gc(736397568), gc(736419948), gc(736397813), mStrCaptionMessage)
            txtDat.Focus()
            Exit Sub
        End If
        Dim key As New Protect.KeyNew
        key.testOK(txtDat.Text)
        ' Text that is not a date is refused the same way, before CDate below could raise.
        If Not IsDate(txtDat.Text) Then
            mShowMessage(gc(736397568), gc(736419948), gc(736397813), mStrCaptionMessage)
            txtDat.Focus()
            Exit Sub
        End If
        'kiem tra ngay hop le cho viec khoa so hay khong do
        If action = gc(736421666) Then
            'hoa don da khoa, tra ve date cuoi roi thong bao nguoi dung thay doi date cua phieu xuat
            Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
            ' A closed record for the date, found in one of the two code-handling actions,
            ' replaces the text with the day after the closing date and returns focus to the
            ' field.
            If Not objCloseDate Is Nothing Then
                If objCloseDate.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, gc(736421817) & objCloseDate.Date.ToString(gc(736422815)) & gc(736419983), mStrCaptionMessage)
                    txtDat.Text = objCloseDate.Date.AddDays(1).ToString(gc(736422815))
                    txtDat.Focus()
                End If
            End If

        End If
        ' Set after any closed-period replacement above, so it holds the date finally accepted.
        dateEndDay = CDate(txtDat.Text)

    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The search form receives the current record index, month and year, and an ID comes back
        ' only when a voucher was picked.
        Dim frmSearch As New frmSearchVoucher(gc(736400857), recordIndex, month, year)
        mShowFromDialog(frmSearch)
        If frmSearch.retID <> String.Empty Then
            strIDMaster = frmSearch.retID
            LoadInfo(strIDMaster)
            ' The loaded voucher's position in lst becomes recordIndex so navigation continues
            ' from it; if it is not in lst, the old index is kept.
            For Each objImport As ImportEntity In lst
                If objImport.ID = strIDMaster Then
                    recordIndex = lst.IndexOf(objImport)
                    Exit For
                End If
            Next
            ' Button states are refreshed for the voucher just loaded.
            SetButtonStatus()
        End If
    End Sub

    Private Sub dtpDateEntry_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Here action is upper-cased before the comparison, and outside that mode leaving the
        ' field refreshes the footer totals.
        If action.ToUpper = gc(736423642) Then Exit Sub
        SumFooter()
    End Sub

#End Region
End Class
