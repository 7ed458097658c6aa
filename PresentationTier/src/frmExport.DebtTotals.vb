' Works out the voucher's total amount, bonus quantity and outstanding debt from the detail grid
' and the store, and handles the export form's store, employee and date fields, voucher search,
' and row delete, copy, formula and split actions. Row edits change mytblDetail or the grid, and
' then tspSumValue recalculates the totals and debt text boxes. actMode is shared state: view mode
' blocks nearly every edit. strIDMaster names the loaded voucher that the debt formula uses.
' myKeyExportType and myReference feed the voucher number built when the date is left in add mode.
Imports EntityTier
Imports SMmodule.SMmodule
Imports BussinessTier
Imports Microsoft.Office.Interop
Imports Protect
Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

#Region "Member variables"
    ''' <summary>
    ''' Mode of the form, compared against mStrAdd, mStrEdit and mStrView (sometimes after ToUpper);
    ''' view mode makes most handlers return at once.
    ''' </summary>
    Private actMode As String
    ''' <summary>
    ''' Position of the searched voucher within arListObject, set before Goto_Record is called.
    ''' </summary>
    Private intPositionRow As Integer
    ''' <summary>
    ''' Export type key used for the type lookup, for new voucher numbers and for the search dialog.
    ''' </summary>
    Private myKeyExportType As Integer
    ''' <summary>
    ''' Number returned by GetNewNumberExport; it forms the tail of lblCode.
    ''' </summary>
    Private myCurrenNumber As String
    ''' <summary>
    ''' Optional reference placed in lblCode; when non-empty it is followed by a space.
    ''' </summary>
    Private myReference As String
    ''' <summary>
    ''' Table behind the detail grid; delete and split index it by the grid row index, which relies
    ''' on grid rows and table rows staying in the same order.
    ''' </summary>
    Private mytblDetail As DataTable
    ''' <summary>
    ''' Last date accepted when the date picker lost focus outside view mode.
    ''' </summary>
    Private mydtpDate As Date
#End Region

#Region "Progress"
    ''' <summary>
    ''' Runs on every grid repaint and draws a merged header over columns 12 and 13 with a localized
    ''' caption.
    ''' </summary>
    Private Sub tsp_MergeRow(ByVal e As Object, ByVal be As System.Windows.Forms.PaintEventArgs) Handles dgvExport.Paint
        Try
            Call mMergeHeader(dgvExport, e, be, 12, 13, mGetStringByLang("PresentationTier.frmProduct", "TextMenu"), mBackColorString, mColorString, True)

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sums amounts and bonus quantities over all grid rows, then derives the store's previous debt
    ''' and the amount to pay. With no store and no loaded voucher, for example, a total of 1000,
    ''' txtLess 50, commission 100 and discount 20 give 1000 - 50 - 100 - 20 = 830.
    ''' </summary>
    Private Sub tspSumValue()
        Dim Amount As Double
        Dim Qty As Double
        Dim TotalDebtLastOld As Double
        Dim TotalDebtLast As Double
        Dim TotalAmount As Double
        Dim Discount As Double
        Dim BonusQuantity As Double
        Dim SumAmountExport As Double
        Dim tempSumAmount As Double
        Dim SumDiscount As Double
        Dim SumPrepay As Double
        Dim SumShouldPay As Double

        Try

            ' Reset first, so if the calculation throws the box shows the starting text rather
            ' than a stale debt.
            txtLastDebt.Text = mLanguage("TextNumeric", "NumericStart")

            Amount = 0.0
            TotalDebtLastOld = 0.0
            Qty = 0.0
            BonusQuantity = 0.0

            For Each Row As DataGridViewRow In dgvExport.Rows

                Amount += mGetNumberDouble(Row.Cells(colAmount.Name).Value)

                Qty += mGetNumberDouble(Row.Cells(colQuantity.Name).Value)

                ' A row counts as bonus when its first unit, compared in upper case, is "BONUS" or
                ' the other literal, and then colQuantity is added. Only if the first unit doesn't
                ' match is the second unit checked, adding colQuantityUnit2 instead, so a row is
                ' never counted twice.
                If (Row.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper = "BONUS" Or (Row.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper = "Khuyến mại".ToUpper Then

                    BonusQuantity += mGetNumberDouble(Row.Cells(colQuantity.Name).Value)
                ElseIf (Row.Cells(colUnit2.Name).Value & String.Empty).ToString.ToUpper = "BONUS" Or (Row.Cells(colUnit2.Name).Value & String.Empty).ToString.ToUpper = "Khuyến mại".ToUpper Then
                    BonusQuantity += mGetNumberDouble(Row.Cells(colQuantityUnit2.Name).Value)

                End If

            Next

            ' txtTotal is written here and read back below, so SumAmountExport carries the amount
            ' as rounded to mIntDigit_Amount digits.
            txtTotal.Text = mFormatNumber(Amount, mIntDigit_Amount)
            txtTotalQuantity2.Text = mFormatNumber(BonusQuantity, mIntDigit_Quantity)

            TotalDebtLast = 0.0

            tempSumAmount = 0.0

            SumShouldPay = 0.0

            SumAmountExport = 0.0

            SumDiscount = 0.0

            SumPrepay = 0.0

            TotalAmount = mGetNumberDouble(txtAmountCommission.Text)
            Discount = mGetNumberDouble(txtDiscount.Text)
            SumAmountExport = mGetNumberDouble(txtTotal.Text)
            SumDiscount = mGetNumberDouble(txtLess.Text)
            ' With a store, the debt starts from the store's closing receivable at the voucher
            ' date.
            If txtStoreID.Text <> String.Empty Then
                TotalDebtLast = GlobalBus.GetCloseReceivableObject(txtStoreID.Text, CDate(dtpDate.Text))
                ' For a saved voucher the debt removes the voucher's own effect. Example: closing
                ' debt 800, stored amount 300 with discount 20 gives prepay 280; received 100 and
                ' later exports 50 give 800 - 280 + 100 - 50 = 570.
                If strIDMaster <> String.Empty And (actMode = mStrEdit Or actMode = mStrView) Then

                    tempSumAmount = GlobalBus.GetSumAmountExportAfter(strIDMaster)
                    SumPrepay = ExportBus.GetAmountByKey(strIDMaster) - ExportBus.GetItemByKey(strIDMaster).DiscountAmount
                    SumShouldPay = TotalDebtLast - SumPrepay + ExportBus.GetItemByKey(strIDMaster).ReceivedAmount - tempSumAmount

                ElseIf actMode = mStrAdd Then
                    tempSumAmount = 0.0

                    SumShouldPay = TotalDebtLast - tempSumAmount
                End If


                txtLastDebt.Text = mFormatNumber(SumShouldPay, 0)
                ' Amount to pay = grid total + previous debt - txtLess - discount. With a total of
                ' 1000 and a debt of 500 in add mode, 50 and 20 give 1430.
                txtShouldPay.Text = mFormatNumber(SumAmountExport + SumShouldPay - SumDiscount - Discount, 0)

            Else
                txtLastDebt.Text = String.Empty
                txtShouldPay.Text = mFormatNumber(SumAmountExport - SumDiscount - TotalAmount - Discount, 0)
            End If

            If actMode.ToUpper = mStrView Or actMode.ToUpper = mLanguage("TextCancel", "ButtonCancel") Then

                Exit Sub


            End If


        Catch ex As Exception
            mShowException(ex)

        End Try


    End Sub

    ''' <summary>
    ''' Enter moves focus forward and suppresses the key press so it is not typed into the box. Up
    ''' and Down move focus only while the lookup list is closed, so the arrows still move through
    ''' an open list. F4 opens the customer list under its menu item and then reloads the store. F5
    ''' reloads directly. Both are ignored in view mode.
    ''' </summary>
    Private Sub txtStoreID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtStoreID.blnShowList = False Then
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtStoreID.blnShowList = False Then
            SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If actMode = mStrView Then Exit Sub
            Dim frm As frmCustomerList
            Dim entMenu As MenuEntity = MenuBus.GetItemByCommand(mLanguage("PresentationTier.frmCustomerList", "Text"))
            frm = New frmCustomerList(entMenu.itemID)
            mShowFromDialog(frm)
            CoreTxtStoreID()

        ElseIf e.KeyCode = Keys.F5 Then
            If actMode = mStrView Then Exit Sub
            CoreTxtStoreID()
        End If

    End Sub

    ''' <summary>
    ''' Skipped while the lookup list is open, in view mode, or when the box is blank. Otherwise the
    ''' store is loaded and totals are recalculated, because the debt depends on the store.
    ''' </summary>
    Private Sub txtStoreID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            If txtStoreID.blnShowList Then
                Exit Sub
            End If
            If actMode = mStrView Then Exit Sub
            If txtStoreID.Text.Trim = String.Empty Then Exit Sub

            Dim strStoreID As String = txtStoreID.Text
            CoreTxtStoreID(strStoreID)
            tspSumValue()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same key pattern as the store box, using the employee list dialog and CoreTxtEmployeeID.
    ''' </summary>
    Private Sub txtEmployeeID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtEmployeeID.blnShowList = False Then
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtEmployeeID.blnShowList = False Then
            SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If actMode = mStrView Then Exit Sub
            Dim frm As frmEmployeeList
            Dim entMenu As MenuEntity = MenuBus.GetItemByCommand(mLanguage("PresentationTier.frmEmployeeList", "Text"))
            frm = New frmEmployeeList(entMenu.itemID)
            mShowFromDialog(frm)
            CoreTxtEmployeeID()

        ElseIf e.KeyCode = Keys.F5 Then
            If actMode = mStrView Then Exit Sub
            CoreTxtEmployeeID()
        End If

    End Sub

    ''' <summary>
    ''' A blank employee ID clears the name label. Any other ID is looked up by key and its name is
    ''' shown.
    ''' </summary>
    Private Sub txtEmployeeID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            If txtEmployeeID.blnShowList Then
                Exit Sub
            End If
            If actMode = mStrView Then Exit Sub
            If txtEmployeeID.Text.Trim = String.Empty Then
                If actMode <> mStrView Then
                    lblEmployeeName.Text = String.Empty
                End If
                Exit Sub
            End If

            Dim strEmployeeID As String = txtEmployeeID.Text
            lblEmployeeName.Text = EmployeeBus.GetItemByKey(strEmployeeID).Name
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

#Region " Grid Event"

    ''' <summary>
    ''' An empty date shows a warning and returns focus to the picker.
    ''' </summary>
    Private Sub dtpDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If actMode = mStrView Then
            Exit Sub
        End If
        If dtpDate.Text.Trim = String.Empty Then
            mShowMessage(mLanguage("TextMissing", "MissingDate"), mLanguage("PresentationTier.frmProduct", "TextMenu"), mLanguage("TextAction", "ActionOK"), mStrCaptionMessage)
            dtpDate.Focus()
            Exit Sub
        End If

        Dim regCode As New KeyNew
        regCode.testOK(dtpDate.Text)

        ' In add mode, a date inside a closed period triggers a message, and the date moves to the
        ' day after the closing date before the voucher number is made.
        If actMode = mStrAdd Then
            Dim entType As ExportTypeEntity
            Dim regClose As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(dtpDate.Text))
            If regClose IsNot Nothing AndAlso regClose.IsClosed Then
                mShowMessage(String.Empty, String.Empty, mLanguage("TextERP", "SetupDate") & regClose.Date.ToString(mDateFormatShort) & mLanguage("TextERP", "mFISC"), mStrCaptionMessage)
                dtpDate.Text = regClose.Date.AddDays(1).ToString(mDateFormatShort)
                dtpDate.Focus()

            End If

            entType = ExportTypeBus.GetItemByKey(myKeyExportType)

            myCurrenNumber = ExportBus.GetNewNumberExport(myKeyExportType, month, year, mStoreID)

            ' The code label joins the type name, a space, the optional reference, the date in a
            ' localized pattern with a localized character removed, and the new number.
            lblCode.Text = entType.Name & mLanguage("TextCDS", "mSpace") & IIf(myReference = String.Empty, String.Empty, myReference & mLanguage("TextCDS", "mSpace")) & CDate(dtpDate.Text).ToString(mLanguage("TextCharacter", "mD")).Replace(mLanguage("TextCharacter", "mM"), String.Empty) & myCurrenNumber

        End If

        ' Stored in every non-view mode, including after the date was moved past a closed period.
        mydtpDate = CDate(dtpDate.Text)
    End Sub

#End Region
    ''' <summary>
    ''' An empty retID means no voucher was chosen. Otherwise the voucher is loaded and its index in
    ''' arListObject is found by ID before navigating. If the ID is not in the list, intPositionRow
    ''' keeps its previous value.
    ''' </summary>
    Private Sub btnSearchCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim frm As New frmSearchVoucher(mLanguage("PresentationTier.frmsearchVoucher", "Text"), myKeyExportType, month, year)
        mShowFromDialog(frm)
        If frm.retID <> String.Empty Then
            strIDMaster = frm.retID
            LoadInfo(strIDMaster)
            For Each obj As ExportEntity In arListObject
                If obj.ID = strIDMaster Then
                    intPositionRow = arListObject.IndexOf(obj)
                    Exit For
                End If

            Next
            Goto_Record()
        End If

    End Sub


    Private Sub btnDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If actMode.ToUpper = mStrView Then Exit Sub
        CoreDeleteRow()

    End Sub

#Region " Grid Event"
    ''' <summary>
    ''' Works only on the commodity tab. The last grid row can't be deleted, and removal needs
    ''' confirmation. The index check skips grid rows that have no table row. Totals are
    ''' recalculated even when nothing is deleted.
    ''' </summary>
    Private Sub CoreDeleteRow()

        Try

            Dim Str As String = String.Empty
            Str = tabMaster.SelectedTab.Name.ToLower


            Select Case Str.ToLower

                Case tabCommodity.Name.ToLower

                    If dgvExport.CurrentCell IsNot Nothing Then

                        If dgvExport.CurrentCell.RowIndex <> dgvExport.RowCount - 1 Then

                            If mShowMessage(mLanguage("TextNumeric", "AgreeDeleteRow"), mLanguage("TextCDS0", "Delete"), mLanguage("TextAction", "ActionYesNo"), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then

                                If dgvExport.CurrentCell.RowIndex < mytblDetail.Rows.Count Then
                                    Call mytblDetail.Rows.RemoveAt(dgvExport.CurrentCell.RowIndex)
                                End If
                            End If

                        End If

                    End If


            End Select

            tspSumValue()

        Catch ex As Exception

            mShowException(ex)

        End Try


    End Sub

    Private Sub btnCopyRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If actMode.ToUpper = mStrView Then Exit Sub
        CoreCopyRow()

    End Sub

    ''' <summary>
    ''' Copies every cell of the row above into the current row, so the first row is refused. If the
    ''' current row is the last grid row, a new row is added first.
    ''' </summary>
    Private Sub CoreCopyRow()
        Dim Str As String
        Try

            Str = tabMaster.SelectedTab.Name

            Select Case Str.ToLower

                Case tabCommodity.Name.ToLower

                    If dgvExport.CurrentCell IsNot Nothing Then
                        If dgvExport.CurrentCell.RowIndex = 0 Then
                            Exit Sub
                        End If
                        If dgvExport.CurrentCell.RowIndex = dgvExport.RowCount - 1 Then
                            AddNewRow()
                        End If

                        Dim DelRow As DataGridViewRow = dgvExport.CurrentRow
                        Dim PrevRow As DataGridViewRow = dgvExport.Rows(dgvExport.CurrentCell.RowIndex - 1)

                        Dim j As Integer = 0
                        For j = 0 To PrevRow.Cells.Count - 1
                            DelRow.Cells(j).Value = PrevRow.Cells(j).Value
                        Next

                    End If


            End Select
            tspSumValue()
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Works only when the current cell is in the quantity column. The formula dialog's result is
    ''' written formatted to mIntDigit_Quantity digits, and TextChangeValue then updates the
    ''' dependent cells.
    ''' </summary>
    Private Sub CoreAddCommodity()

        If dgvExport.CurrentCell Is Nothing Then
            Exit Sub
        End If

        Dim DelRow As DataGridViewRow = dgvExport.CurrentRow

        If dgvExport.Columns(dgvExport.CurrentCell.ColumnIndex).Name = colQuantity.Name Then

            Dim dblResult As Double = 0.0

            Dim frm As New frmFormula()

            mShowFromDialog(frm)

            dblResult = frm.dblResult

            DelRow.Cells(colQuantity.Name).Value = mFormatNumber(dblResult, mIntDigit_Quantity)

            TextChangeValue(colQuantity.Name)
        End If
    End Sub

    Private Sub btnAddCommodity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If actMode.ToUpper = mStrView Then
            Exit Sub
        End If


        CoreAddCommodity()
    End Sub

#End Region

#Region "Document"
    ''' <summary>
    ''' Splits the current row through the splitting dialog, but only for a saved voucher being
    ''' edited. An empty strFlag means the dialog was cancelled.
    ''' </summary>
    Private Sub btnSplitting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If actMode = mStrView Or actMode = mStrAdd Then Exit Sub

        Dim Amount As Double
        Dim drInsert As DataRow
        Dim dtbReturn As DataTable
        Dim Convertion As Double
        Dim ListCodeRow As DataRow
        Dim strCode As String
        Dim frm As frmSplittingCode
        Dim Quantity1 As Double
        Dim Quantity2 As Double

        If dgvExport.CurrentCell Is Nothing Then Exit Sub
        Dim Row As DataGridViewRow = dgvExport.CurrentRow
        If Row.IsNewRow Then Exit Sub
        ListCodeRow = mytblDetail.Rows(Row.Index)
        strCode = Row.Cells(colCode.Name).Value & String.Empty
        If strCode = String.Empty Then
            Exit Sub
        End If
        Quantity1 = mGetNumberDouble(Row.Cells(colQuantity1.Name).Value)
        Quantity2 = mGetNumberDouble(Row.Cells(colQuantity2.Name).Value)
        Amount = mGetNumberDouble(Row.Cells(colAmount.Name).Value)

        frm = New frmSplittingCode(strCode, Quantity1, Quantity2, Amount)

        frm.datDate = CDate(dtpDate.Text)

        mShowFromDialog(frm)

        If frm.strFlag = String.Empty Then

            Exit Sub
        End If


        dtbReturn = frm.tbReturn
        ' A single returned row leaves the detail unchanged. With several rows, each one with a
        ' non-zero quantity becomes a new row inserted at the original index, and the original row
        ' is then removed. Each insert goes to the same index, so the new rows end up in reverse
        ' order: A then B become B, A.
        If dtbReturn.Rows.Count > 1 Then
            Dim rwReturn1 As DataRow
            Dim Amount1 As Double
            Dim Amount2 As Double
            Dim entPro As ProductEntity
            For Each rwReturn1 In dtbReturn.Rows
                If mGetNumberDouble(rwReturn1(colQuantity.Name)) = 0.0 Then
                    Continue For
                End If
                drInsert = mytblDetail.NewRow

                drInsert(colIDProduct.Name) = Row.Cells(colCode.Name).Value & String.Empty
                drInsert(colNameProduct.Name) = Row.Cells(colProductName.Name).Value & String.Empty
                drInsert(colCustomerDate.Name) = Row.Cells(colCustomerDate.Name).Value & String.Empty
                drInsert(colCustomerNumber.Name) = Row.Cells(colUnit.Name).Value & String.Empty
                drInsert(colOrderOfProduct.Name) = Row.Cells(colUnit2.Name).Value & String.Empty
                drInsert(colQuantity.Name) = rwReturn1(colQuantity.Name)
                drInsert(colUnit.Name) = Row.Cells(colQuantity2.Name).Value & String.Empty

                drInsert(colQuantity2.Name) = String.Empty
                drInsert(colQuantityTO.Name) = String.Empty
                drInsert(colVATPercentage.Name) = rwReturn1(colVATPercentage.Name)
                drInsert(colDiscount.Name) = Row.Cells(colDiscount.Name).Value & String.Empty
                drInsert(colConvertion.Name) = Row.Cells(colConvertion.Name).Value & String.Empty
                drInsert(colConvertionVoice.Name) = rwReturn1(colConvertionVoice.Name) & String.Empty
                Amount1 = mGetNumberDouble(rwReturn1(colQuantity.Name))
                Convertion = mGetNumberDouble(Row.Cells(colConvertion.Name).Value)
                ' A zero conversion counts as 1, so the second quantity equals the split quantity.
                ' With conversion 12, quantity 2.5 and 2 digits, the result is 30.00, rounded away
                ' from zero.
                If Convertion = 0.0 Then
                    Convertion = 1.0
                End If
                Amount2 = Math.Round(Convertion * Amount1, mIntDigit_Quantity, MidpointRounding.AwayFromZero)
                drInsert(colQuantity2.Name) = mFormatNumber(Amount2, mIntDigit_Quantity)

                entPro = ProductBus.GetItemByKey(Row.Cells(colCode.Name).Value & String.Empty)
                Dim unit1 As String = (Row.Cells(colUnit.Name).Value & String.Empty).ToString.ToUpper
                Dim unit2 As String = Row.Cells(colUnit2.Name).Value & String.Empty
                ' Only for a product with two distinct units. The source row's second unit is set
                ' to whichever unit differs from the upper-cased first unit, in a case-sensitive
                ' comparison, and the converted quantity is computed for the row's warehouse and
                ' the voucher date.
                If entPro.UnitID <> entPro.UnitID2 Then
                    Row.Cells(colUnit2.Name).Value = IIf(entPro.UnitID = unit1, entPro.UnitID2, entPro.UnitID)

                    Dim quantityTO As Double = mGetConvertionQuantity(entPro.ID, Row.Cells(colWarehouse.Name).Value & String.Empty, Amount2, unit1, unit2, CDate(dtpDate.Text))
                    drInsert(colQuantityTO.Name) = mFormatNumber(quantityTO, mIntDigit_Quantity)

                End If

                mytblDetail.Rows.InsertAt(drInsert, Row.Index)

            Next
            mytblDetail.Rows.Remove(ListCodeRow)
        End If

    End Sub


#End Region
End Class
