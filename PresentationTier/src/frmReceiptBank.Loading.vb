' Loads and drives a bank-receipt form. On Load it fills captions in the current language, shows
' the store name and picks the store sign used for history, then fills the bank list and combos,
' gets a new receipt number, moves the month picker to the first of the form's month and year,
' fills the list and runs the object-type handler once. SetDisplayButtons switches the input
' controls between three modes. After any mode it lets history and closed-book checks lock the
' buttons. FillListView lists the month's receipts for the current user with a count and a total.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Partial Public Class frmReceiptBank
    Inherits System.Windows.Forms.Form

    Dim strHistoryStoreSign As String
    Dim CTRLNOTYETCOLOR As Color
    Dim CTRLNEEDINPUTCOLOR As Color

    ''' <summary>
    ''' False only while the object-type handler runs from Load, and True from then on.
    ''' </summary>
    Private isLoading As Boolean
    Private Sub frmReceiptBank_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        ' With no store ID the store name label and strHistoryStoreSign are left untouched.
        If mStoreID <> String.Empty Then
            ' Expects the key to resolve to a StoreEntity. A Nothing result fails on Name, and
            ' another type fails the DirectCast.
            Me.lblStoreName_value.Text = DirectCast(StoreBus.GetItemByKey(mStoreID), StoreEntity).Name
            ' Appending String.Empty turns a Nothing config value into an empty string, so the
            ' comparison never meets Nothing. A match keeps the store's sign; any other value
            ' clears it.
            If ConfigBus.GetItemByKey(g.ax(736421691)).Value & String.Empty = g.ax(736422086) Then
                strHistoryStoreSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                strHistoryStoreSign = String.Empty
            End If
        End If
        LoadBankList()

        Call LoadIncomeCombo()
        ' Uses the picker's date as it stands before the reset below. The export combo therefore
        ' reflects the designer or current date, not the first of the form's month.
        Me.LoadExportCombo(Me.dtpThang.Value.Date)
        Call GetNewReceiptNumber()
        ' The month field 3 puts the picker on day 1 of month 3 in the form's year, and
        ' FillListView then loads that same month and year.
        Me.dtpThang.Value = New Date(Me.year, Me.month, 1)
        Call FillListView(Me.month, Me.year)

        Me.isLoading = False
        Me.ObjectType_CheckedChanged(Nothing, Nothing)
        Me.isLoading = True

    End Sub

    ''' <summary>
    ''' Empties every detail input and resets the entry date to the default for the form's month and
    ''' year. A SelectedIndex of -1 clears both combos' selection but keeps their items.
    ''' </summary>
    Private Sub ClearDetail()
        Me.txtObjectID.Text = String.Empty
        Me.txtObjectName.Text = String.Empty
        Me.txtNumber.Text = String.Empty
        Me.txtObjectAddress.Text = String.Empty
        Me.txtAmount.Text = String.Empty
        Me.txtDoccument.Text = String.Empty
        Me.txtDescription.Text = String.Empty
        CType(Me.txtBankID, TextBox).Text = String.Empty
        Me.txtBankName.Text = String.Empty
        Me.dtpDate.Value = CType(mStrDefaultDateByMonthYear(Me.month, Me.year), Date)
        Me.cboExport.SelectedIndex = -1
        Me.cboIncome.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The argument is upper-cased before it is compared, so the match ignores case. A value
    ''' matching none of the three modes changes no input controls, but the history and closed-book
    ''' checks at the end still run.
    ''' </summary>
    Private Sub SetDisplayButtons(ByVal enable As String)
        ' First mode: every detail field is read-only. The period picker, store combo and the Add,
        ' Delete and Edit buttons are enabled, while the object-type radios and both combos are
        ' locked.
        If enable.ToUpper = g.ax(736423642) Then
            Me.txtObjectID.ReadOnly = True
            Me.txtDoccument.ReadOnly = True
            Me.txtObjectName.ReadOnly = True
            Me.txtNumber.ReadOnly = True
            Me.txtObjectAddress.ReadOnly = True
            Me.txtAmount.ReadOnly = True
            Me.txtDescription.ReadOnly = True
            Me.dtpDate.Enabled = False
            Me.dtpThang.Enabled = True
            Me.cboStore.Enabled = True
            Me.btnAdd.Enabled = True
            Me.btnDelete.Enabled = True
            Me.btnEdit.Enabled = True

            Me.txtObjectID.BackColor = Me.CTRLNOTYETCOLOR
            Me.txtObjectName.BackColor = Me.CTRLNOTYETCOLOR
            Me.txtNumber.BackColor = Me.CTRLNOTYETCOLOR
            Me.txtObjectAddress.BackColor = Me.CTRLNOTYETCOLOR
            Me.txtAmount.BackColor = Me.CTRLNOTYETCOLOR
            Me.txtDescription.BackColor = Me.CTRLNOTYETCOLOR
            Me.txtDoccument.BackColor = Me.CTRLNOTYETCOLOR

            CType(Me.txtBankID, TextBox).ReadOnly = True
            CType(Me.txtBankID, TextBox).BackColor = Me.CTRLNOTYETCOLOR
            Me.txtBankName.ReadOnly = True
            Me.txtBankName.BackColor = Me.CTRLNOTYETCOLOR

            Me.radCustomer.Enabled = False
            Me.radEmployee.Enabled = False
            Me.radVendor.Enabled = False
            Me.radIncome.Enabled = False
            Me.radOther.Enabled = False
            Me.radCashToBank.Enabled = False

            Me.cboExport.Enabled = False
            Me.cboIncome.Enabled = False

        ElseIf enable.ToUpper = g.ax(736421666) Then
            Me.txtObjectID.ReadOnly = False
            Me.txtDoccument.ReadOnly = False
            Me.txtObjectName.ReadOnly = False
            Me.txtNumber.ReadOnly = False
            Me.txtObjectAddress.ReadOnly = False
            Me.txtAmount.ReadOnly = False
            Me.txtDescription.ReadOnly = False
            Me.dtpDate.Enabled = True
            Me.dtpThang.Enabled = False
            Me.cboStore.Enabled = False
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False

            Me.txtObjectID.BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtObjectName.BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtNumber.BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtObjectAddress.BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtDescription.BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtDoccument.BackColor = Me.CTRLNEEDINPUTCOLOR

            CType(Me.txtBankID, TextBox).ReadOnly = False
            CType(Me.txtBankID, TextBox).BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtBankName.ReadOnly = False
            Me.txtBankName.BackColor = Me.CTRLNEEDINPUTCOLOR

            Me.radCustomer.Enabled = True
            Me.radEmployee.Enabled = True
            Me.radVendor.Enabled = True
            Me.radIncome.Enabled = True
            Me.radOther.Enabled = True
            Me.radCashToBank.Enabled = True

            ' Only Customer enables the export combo, and only Income enables the income combo.
            ' Income also makes the document field read-only again after it was opened above.
            If Me.radCustomer.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = True

            ElseIf Me.radVendor.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = False

            ElseIf Me.radIncome.Checked = True Then
                Me.cboIncome.Enabled = True
                Me.cboExport.Enabled = False
                Me.txtDoccument.ReadOnly = True

            ElseIf Me.radOther.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = False

            ElseIf Me.radEmployee.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = False

            ElseIf Me.radCashToBank.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = False

            End If

        ElseIf enable.ToUpper = g.ax(736421660) Then

            ' A Nothing SelectedValue becomes an empty string here, so having no selection counts
            ' as "no export" and leaves those three fields open.
            If Me.cboExport.SelectedValue & String.Empty <> String.Empty Then
                Me.txtObjectID.ReadOnly = True
                Me.txtObjectName.ReadOnly = True
                Me.txtDoccument.ReadOnly = True

                Me.txtObjectID.BackColor = Me.CTRLNOTYETCOLOR
                Me.txtObjectName.BackColor = Me.CTRLNOTYETCOLOR
                Me.txtDoccument.BackColor = Me.CTRLNOTYETCOLOR
            Else
                Me.txtObjectID.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtDoccument.ReadOnly = False

                Me.txtObjectID.BackColor = Me.CTRLNEEDINPUTCOLOR
                Me.txtObjectName.BackColor = Me.CTRLNEEDINPUTCOLOR
                Me.txtDoccument.BackColor = Me.CTRLNEEDINPUTCOLOR
            End If

            Me.txtNumber.ReadOnly = False
            Me.txtObjectAddress.ReadOnly = False
            Me.txtAmount.ReadOnly = False
            Me.txtDescription.ReadOnly = False
            Me.dtpDate.Enabled = True
            Me.dtpThang.Enabled = False
            Me.cboStore.Enabled = False
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False

            Me.txtNumber.BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtObjectAddress.BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtDescription.BackColor = Me.CTRLNEEDINPUTCOLOR

            CType(Me.txtBankID, TextBox).ReadOnly = False
            CType(Me.txtBankID, TextBox).BackColor = Me.CTRLNEEDINPUTCOLOR
            Me.txtBankName.ReadOnly = False
            Me.txtBankName.BackColor = Me.CTRLNEEDINPUTCOLOR

            Me.radCustomer.Enabled = True
            Me.radEmployee.Enabled = True
            Me.radVendor.Enabled = True
            Me.radIncome.Enabled = True
            Me.radOther.Enabled = True
            Me.radCashToBank.Enabled = True


            If Me.radCustomer.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = True

            ElseIf Me.radVendor.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = False

            ElseIf Me.radIncome.Checked = True Then
                Me.cboIncome.Enabled = True
                Me.cboExport.Enabled = False

                Me.txtDoccument.ReadOnly = True

            ElseIf Me.radOther.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = False

            ElseIf Me.radEmployee.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = False

            ElseIf Me.radCashToBank.Checked = True Then
                Me.cboIncome.Enabled = False
                Me.cboExport.Enabled = False

            End If

        End If
        ' Runs after every mode, with the group box and the current receipt ID.
        Call mSetButtonContainerEnableChanged(Me.GroupBox1, Me.vReceiptID)
        ' Viewing history overrides the mode. Only Exit stays enabled, and the list is emptied.
        If strHistory <> String.Empty Then

            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnExit.Enabled = True
            Me.cboStore.Enabled = False
            Me.dtpThang.Enabled = False

            Me.lsv.Items.Clear()
        End If

        ' Runs last, so a closed period disables Add, Delete and Edit whatever mode or history
        ' state set them to. A month with no closing record leaves the buttons as they are.
        If DirectCast(CloseBookBus.GetItemByKey(Me.dtpThang.Value.Month, Me.dtpThang.Value.Year), CloseBookEntity) Is Nothing = False Then

            If DirectCast(CloseBookBus.GetItemByKey(Me.dtpThang.Value.Month, Me.dtpThang.Value.Year), CloseBookEntity).Status = True Then
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Despite its name, it handles only txtBankName. SuppressKeyPress keeps the key from reaching
    ''' the textbox. Enter or Down moves focus to the next tab stop and Up to the previous one,
    ''' wrapping at either end.
    ''' </summary>
    Private Sub frmMaterialTransfer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBankName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty store code lists all receipts. Any other code keeps only receipts whose StoreID
    ''' equals it.
    ''' </summary>
    Private Sub FillListView(ByVal month As Integer, ByVal year As Integer, Optional ByVal strStoreCode As String = "")
        Try
            Me.lsv.Items.Clear()
            ' In history mode the list stays empty, and the count and total labels keep their
            ' previous values.
            If strHistory <> String.Empty Then
                Exit Sub
            End If

            ' Rows come from the receipts for the given month, year and current user.
            Dim listBanks As ArrayList = ReceiptBankBus.ListByMonthYear(month, year, mUserID)
            Dim item As ListViewItem
            Dim intindex As Integer
            Dim SumAmount As Double = 0
            For Each entity As ReceiptBankEntity In listBanks
                If strStoreCode = String.Empty Or entity.StoreID = strStoreCode Then

                    ' Seven slots are declared. Columns 0 to 5 hold ID, number, formatted date,
                    ' object name, description and amount.
                    Dim arr(6) As String
                    arr(0) = entity.ID
                    arr(1) = entity.Number & String.Empty
                    arr(2) = entity.Date.ToString(g.ax(736422815))
                    arr(3) = entity.ObjectName
                    arr(4) = entity.Description
                    arr(5) = mFormatNumber(CDbl(entity.Amount), 0)
                    item = New ListViewItem(arr)
                    Me.lsv.Items.Add(item)
                    ' The counter starts at 0, so the 2nd, 4th and 6th rows shown get the
                    ' AliceBlue background. Skipped receipts don't advance it.
                    If intindex Mod 2 <> 0 Then
                        item.BackColor = Color.AliceBlue
                    End If
                    intindex += 1

                    ' Only listed receipts add to the total. Amounts 100 and 250.5 give 350.5,
                    ' which is then shown through mFormatNumber with 0.
                    SumAmount += CDbl(entity.Amount)

                End If

            Next
            ' Focuses the list and selects the first row only when something was listed.
            If Me.lsv.Items.Count > 0 Then
                Me.lsv.Focus()
                Me.lsv.Items(0).Selected = True
            End If

            Me.lblCount.Text = Me.lsv.Items.Count
            Me.lblSum_value.Text = mFormatNumber(SumAmount, 0)
        Catch ex As Exception
            ' Any error is shown to the user, and the list may stay partly filled.
            mShowException(ex)
        End Try
    End Sub

End Class
