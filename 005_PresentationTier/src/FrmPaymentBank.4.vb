Imports DataAccessTier
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Partial Public Class frmPaymentBank
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelDetailDeptName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxExpenseList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonReceipt As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRegister As System.Windows.Forms.RadioButton
    Friend WithEvents LabelDetailRowTotalAmount As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonTransfer As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonContractWithdraw As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonDisburement As System.Windows.Forms.RadioButton
    Friend WithEvents ListTextBoxBankID As UserCtr.ListTextBox
    Friend WithEvents TextBoxBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonWarranty As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RadioButtonExchangeCurrency As System.Windows.Forms.RadioButton

#Region "Function"
    Private Sub frmPaymentBank_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        If mStoreID <> String.Empty Then
            LabelDetailDeptName.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Appending String.Empty lets a Nothing config value compare as an empty string.
            ' strPrefix is only assigned when mStoreID is set.
            If ConfigBus.GetItemByKey(mStoreName).Value & String.Empty = mConfPrefixNumberDP Then
                strPrefix = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                strPrefix = String.Empty
            End If
        End If

        'Load Bank combobox
        LoadComboBox()

        'Load cause plus, minus combobox
        LoadCausePlusOrMinusCombobox()

        'Load Currency combobox
        LoadCurrencyCombobox()

        'Default date = day1/month/year
        LinkLabelSearchDate.Value = New DateTime(year, month, 1)

        ' The handler runs while IsInitialized is False, and the flag is only set True afterwards.
        ' Any code that checks the flag treats this first call as part of form setup.
        IsInitialized = False
        radioBankOrCashType_CheckedChanged()
        IsInitialized = True
    End Sub

    Private Sub mResetInfo()
        TextboxDetailNumber.Text = String.Empty
        TextboxDetailPerson.Text = String.Empty
        TextboxDetailAddress.Text = String.Empty
        TextboxDetailDescription.Text = String.Empty
        TextboxDetailDoccument.Text = String.Empty
        TextBoxObjectID.Text = String.Empty
        TextBoxAmount.Text = String.Empty
        ListTextBoxBankID.Text = String.Empty
        TextBoxBankName.Text = String.Empty
        ' The date resets to the default for the form's month and year, not to today.
        DatePickerDetailDate.Value = CDate(mStrDefaultDateByMonthYear(month, year))
        ComboBoxExpenseList.SelectedValue = String.Empty
    End Sub

    ''' <summary>
    ''' type is matched case-insensitively. An unrecognised value changes no control in the
    ''' branches, but the history and closed-period overrides below still apply. ButtonCopy is
    ''' changed only in DETAIL and by those overrides.
    ''' </summary>
    Private Sub mSetAccessRight(ByVal type As String)
        If type.ToUpper = "DETAIL" Then
            TextboxDetailNumber.ReadOnly = True
            TextBoxAmount.ReadOnly = True
            TextboxDetailPerson.ReadOnly = True
            TextboxDetailAddress.ReadOnly = True
            TextboxDetailDescription.ReadOnly = True
            TextboxDetailDoccument.ReadOnly = True
            TextBoxObjectID.ReadOnly = True
            DatePickerDetailDate.Enabled = False
            LinkLabelSearchDate.Enabled = True
            RadioButtonRegister.Enabled = False
            RadioButtonReceipt.Enabled = False
            RadioButtonContractWithdraw.Enabled = False
            RadioButtonDisburement.Enabled = False
            RadioButtonTransfer.Enabled = False
            RadioButtonWarranty.Enabled = False
            RadioButtonExchangeCurrency.Enabled = False
            ComboBoxExpenseList.Enabled = False
            ButtonReset.Enabled = True
            ButtonUpdate.Enabled = True
            ButtonDelete.Enabled = True
            ButtonCopy.Enabled = True
            ButtonPrint.Enabled = True
            TextboxDetailNumber.BackColor = mBackColorLock
            TextboxDetailPerson.BackColor = mBackColorLock
            TextboxDetailDescription.BackColor = mBackColorLock
            TextboxDetailDoccument.BackColor = mBackColorLock
            TextboxDetailAddress.BackColor = mBackColorLock
            TextBoxObjectID.BackColor = mBackColorLock
            TextBoxAmount.BackColor = mBackColorLock
            ListTextBoxBankID.ReadOnly = True
            ListTextBoxBankID.BackColor = mBackColorLock
            TextBoxBankName.ReadOnly = True
            TextBoxBankName.BackColor = mBackColorLock
        ElseIf type.ToUpper = "INFO" Then

            TextboxDetailNumber.ReadOnly = False
            TextboxDetailPerson.ReadOnly = False
            TextboxDetailAddress.ReadOnly = False
            TextboxDetailDescription.ReadOnly = False
            TextboxDetailDoccument.ReadOnly = False
            TextBoxObjectID.ReadOnly = False
            TextBoxAmount.ReadOnly = False
            DatePickerDetailDate.Enabled = True
            LinkLabelSearchDate.Enabled = False
            RadioButtonRegister.Enabled = True
            RadioButtonReceipt.Enabled = True
            RadioButtonContractWithdraw.Enabled = True
            RadioButtonDisburement.Enabled = True
            RadioButtonTransfer.Enabled = True
            RadioButtonWarranty.Enabled = True
            RadioButtonExchangeCurrency.Enabled = True
            ComboBoxExpenseList.Enabled = True
            ButtonReset.Enabled = False
            ButtonUpdate.Enabled = False
            ButtonDelete.Enabled = False
            ButtonPrint.Enabled = False
            TextboxDetailPerson.BackColor = mBackColorNoLock
            TextboxDetailDescription.BackColor = mBackColorNoLock
            TextboxDetailDoccument.BackColor = mBackColorNoLock
            TextboxDetailAddress.BackColor = mBackColorNoLock
            TextBoxAmount.BackColor = mBackColorNoLock
            TextBoxObjectID.BackColor = mBackColorNoLock
            ListTextBoxBankID.ReadOnly = False
            ListTextBoxBankID.BackColor = mBackColorNoLock
            TextBoxBankName.ReadOnly = False
            TextBoxBankName.BackColor = mBackColorNoLock

        ElseIf type.ToUpper = "ADD" Then

            TextboxDetailNumber.ReadOnly = False
            TextBoxAmount.ReadOnly = False
            TextboxDetailPerson.ReadOnly = False
            TextboxDetailAddress.ReadOnly = False
            TextboxDetailDescription.ReadOnly = False
            TextboxDetailDoccument.ReadOnly = False
            TextBoxObjectID.ReadOnly = False
            DatePickerDetailDate.Enabled = True
            LinkLabelSearchDate.Enabled = False
            RadioButtonRegister.Enabled = True
            RadioButtonReceipt.Enabled = True
            RadioButtonContractWithdraw.Enabled = True
            RadioButtonDisburement.Enabled = True
            RadioButtonTransfer.Enabled = True
            RadioButtonWarranty.Enabled = True
            RadioButtonExchangeCurrency.Enabled = True
            ComboBoxExpenseList.Enabled = True
            ButtonReset.Enabled = False
            ButtonUpdate.Enabled = False
            ButtonDelete.Enabled = False
            ButtonPrint.Enabled = False
            TextboxDetailPerson.BackColor = mBackColorNoLock
            TextboxDetailDescription.BackColor = mBackColorNoLock
            TextboxDetailDoccument.BackColor = mBackColorNoLock
            TextboxDetailAddress.BackColor = mBackColorNoLock
            TextBoxAmount.BackColor = mBackColorNoLock
            TextBoxObjectID.BackColor = mBackColorNoLock
            ListTextBoxBankID.ReadOnly = False
            ListTextBoxBankID.BackColor = mBackColorNoLock
            TextBoxBankName.ReadOnly = False
            TextBoxBankName.BackColor = mBackColorNoLock

        End If
        mSetButtonContainerEnableChanged(PanelButtonContainer, BoolMode)
        ' History mode and the closed-period check run after the mode branch and the container
        ' call. That way they decide the final button state whatever the mode set.
        If strHistory <> String.Empty Then
            ButtonUpdate.Enabled = False
            ButtonDelete.Enabled = False
            ButtonCopy.Enabled = False
            ButtonSearch.Enabled = True
            ButtonReset.Enabled = False
            LinkLabelSearchDate.Enabled = False
            ListViewDetail.Items.Clear()
        End If

        Dim tmpCloseBook As EntityTier.CloseBookEntity
        ' The period comes from the search month in LinkLabelSearchDate, not from the date of the
        ' loaded entry. A Status of True blocks Update, Delete and Copy, but Print stays as the
        ' mode set it.
        tmpCloseBook = CloseBookBus.GetItemByKey(Me.LinkLabelSearchDate.Value.Month, Me.LinkLabelSearchDate.Value.Year)
        If tmpCloseBook IsNot Nothing Then
            If CloseBookBus.GetItemByKey(Me.LinkLabelSearchDate.Value.Month, Me.LinkLabelSearchDate.Value.Year).Status = True Then
                ButtonUpdate.Enabled = False
                ButtonDelete.Enabled = False
                ButtonCopy.Enabled = False
            End If
        End If

    End Sub


#End Region
#Region "Line events"

    ''' <summary>
    ''' Enter and Down move focus forward, and Up moves it back, wrapping at the ends.
    ''' SuppressKeyPress keeps the key from also reaching the focused control.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButtonReceipt.KeyDown, RadioButtonRegister.KeyDown, TextBoxBankName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub DisplayList(ByVal monthValue As Integer, ByVal yearValue As Integer, ByVal objID As String)
        Try
            ListViewDetail.Items.Clear()
            ' In history mode the list stays empty, and the exit comes before the count and total
            ' labels are written.
            If strHistory <> String.Empty Then Exit Sub
            Dim details As ArrayList
            Dim item As Integer
            Dim l As System.Windows.Forms.ListViewItem
            Dim Amount As Double
            Dim rowName() As String
            Dim tmp As EntityTier.PaymentBankEntity
            ' Entries are fetched per month, year and the current mUserID.
            details = PaymentBankBus.ListByMonthYear(monthValue, yearValue, mUserID)
            Amount = 0
            For Each tmp In details
                ' An empty objID keeps every entry; otherwise only entries whose StoreID equals it
                ' are kept. Or does not short-circuit, so both comparisons are always evaluated.
                If objID = String.Empty Or tmp.StoreID = objID Then
                    ' A fresh eight-slot array (indexes 0 to 7) is made for every row. Index 7 is
                    ' never filled.
                    ReDim rowName(7)
                    rowName(0) = tmp.ID
                    rowName(1) = tmp.Number & String.Empty
                    ' In a custom .NET format, "/" prints the current culture's date separator.
                    rowName(2) = tmp.Date.ToString("dd/MM/yyyy")
                    rowName(3) = tmp.ObjectName
                    rowName(4) = tmp.Description
                    rowName(5) = mFormatNumber(CDbl(tmp.Amount), 0)
                    rowName(6) = tmp.addCol
                    l = New ListViewItem(rowName)
                    ListViewDetail.Items.Add(l)
                    ' item counts only the rows kept, so the second, fourth and later
                    ' even-numbered rows shown get the AliceBlue stripe.
                    If item Mod 2 <> 0 Then l.BackColor = Color.AliceBlue
                    item = item + 1
                    ' The total covers only the rows shown. For example, kept amounts of 1500 and
                    ' 2000 give a total of 3500, formatted with 0 decimals.
                    Amount = Amount + CDbl(tmp.Amount)

                End If

            Next
            ' With no matching rows, nothing is focused or selected.
            If ListViewDetail.Items.Count > 0 Then
                ListViewDetail.Focus()
                ListViewDetail.Items.Item(0).Selected = True
            End If
            LabelNumberRowTotal.Text = ListViewDetail.Items.Count
            LabelDetailRowTotalAmount.Text = mFormatNumber(Amount, 0)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Sub LoadInfo(ByVal id As String)
        Dim tmp As EntityTier.PaymentBankEntity
        Try
            tmp = PaymentBankBus.GetItemByKey(id)
            ' An unknown id returns without touching the fields, so the previous entry stays on
            ' screen.
            If tmp Is Nothing Then Exit Sub
            ' Type codes 1 to 7 each pick a radio button and reload the matching list. Any other
            ' code leaves the radios as they were. These reloads run before
            ' ComboBoxExpenseList.SelectedValue is set below, so the value is matched against the
            ' list for this type.
            If tmp.PaymentBankType = 1 Then
                RadioButtonRegister.Checked = True
                LoadComboBox()
            ElseIf tmp.PaymentBankType = 2 Then
                RadioButtonReceipt.Checked = True
                LoadCausePlusOrMinusCombobox()
            ElseIf tmp.PaymentBankType = 3 Then
                RadioButtonDisburement.Checked = True
                RadioButton1_CheckedChanged()
            ElseIf tmp.PaymentBankType = 4 Then
                RadioButtonContractWithdraw.Checked = True
                radioBillLadingFour_CheckChanged()
            ElseIf tmp.PaymentBankType = 5 Then
                RadioButtonTransfer.Checked = True
            ElseIf tmp.PaymentBankType = 6 Then
                RadioButtonWarranty.Checked = True
            ElseIf tmp.PaymentBankType = 7 Then
                RadioButtonExchangeCurrency.Checked = True
                radioBillLadingThree_CheckChanged()
                ComboBoxExpenseList.SelectedValue = tmp.ExpenseID
            End If
            TextboxDetailNumber.Text = tmp.Number
            DatePickerDetailDate.Value = tmp.Date
            TextboxDetailPerson.Text = tmp.ObjectName
            TextboxDetailAddress.Text = tmp.ObjectAddress
            TextboxDetailDescription.Text = tmp.Description
            TextboxDetailDoccument.Text = tmp.Doccument
            TextBoxAmount.Text = tmp.Amount
            TextBoxObjectID.Text = tmp.ObjectID
            ListTextBoxBankID.Text = tmp.BankID
            TextBoxBankName.Text = tmp.BankName
            ' Appending String.Empty turns a Nothing ExpenseID into an empty string before it is
            ' assigned.
            ComboBoxExpenseList.SelectedValue = tmp.ExpenseID & String.Empty
            ' An entry with no StoreID keeps the department name already on the label.
            If tmp.StoreID <> String.Empty Then
                LabelDetailDeptName.Text = StoreBus.GetItemByKey(tmp.StoreID).Name
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

End Class
