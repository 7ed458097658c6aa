' Runs the bank payment voucher screen: the load handler fills captions, resolves the store label
' and store code, loads the combo lists, sets the search month and then runs the radio handler
' once. mSetAccessRight moves the input controls between a read-only DETAIL mode and editable INFO
' or ADD modes. It then locks buttons again for history viewing or a closed period. DisplayList
' fills the list view and totals for one month, and LoadInfo copies one voucher into the fields.
' The methods share strHistory, the month and year fields and the form controls.
Imports DataAccessTier
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Partial Public Class frmPaymentBank
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader

#Region "Function"
    Private Sub frmPaymentBank_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        ' With no store set, the store label and strStoreCode keep whatever values they already
        ' had.
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Appending String.Empty lets a Nothing config value compare as an empty string.
            ' strStoreCode is only assigned when mStoreID is set.
            If ConfigBus.GetItemByKey(mStoreName).Value & String.Empty = mConfPrefixNumberDP Then
                ' Appending String.Empty turns a Nothing Sign into an empty code, so strStoreCode
                ' is never Nothing on this path.
                strStoreCode = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                strStoreCode = String.Empty
            End If
        End If

        'Load Bank combobox
        LoadBankList()

        'Load cause plus, minus combobox
        LoadExpenses()

        'Load Currency combobox
        LoadStores()

        'Default date = day1/month/year
        dtpThang.Value = New DateTime(year, month, 1)

        ' The handler runs while blnLoaded is False, and the flag is only set True afterwards.
        ' Any code that checks the flag treats this first call as part of form setup.
        blnLoaded = False
        rdb_Click(Nothing, Nothing)
        blnLoaded = True
    End Sub

    ''' <summary>
    ''' Clears the voucher entry fields but leaves the radio buttons, the list view and the store
    ''' label as they are. The date is reset to the value mStrDefaultDateByMonthYear builds from the
    ''' month and year fields.
    ''' </summary>
    Private Sub mResetInfo()
        txtNumber.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtObjectAddress.Text = String.Empty
        txtDescription.Text = String.Empty
        txtDoccument.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtAmount.Text = String.Empty
        txtBankID.Text = String.Empty
        txtBankName.Text = String.Empty
        ' CDate parses the returned text using the current culture, so that text must be in a
        ' format the culture accepts.
        dtpDate.Value = CDate(mStrDefaultDateByMonthYear(month, year))
        ' Setting SelectedValue to an empty string clears the selection only when no list item has
        ' that value.
        cboExpense.SelectedValue = String.Empty
    End Sub

    ''' <summary>
    ''' type is matched case-insensitively. An unrecognised value changes no control in the
    ''' branches, but the history and closed-period overrides below still apply. btnApportion is
    ''' changed only in DETAIL and by those overrides.
    ''' </summary>
    Private Sub mSetAccessRight(ByVal type As String)
        ' DETAIL is view mode: every entry field is read-only with the disabled colour, and the
        ' type radios and expense combo are off. The search month picker and all action buttons
        ' are enabled, so the user can browse and pick the next action.
        If type.ToUpper = "DETAIL" Then
            txtNumber.ReadOnly = True
            txtAmount.ReadOnly = True
            txtObjectName.ReadOnly = True
            txtObjectAddress.ReadOnly = True
            txtDescription.ReadOnly = True
            txtDoccument.ReadOnly = True
            txtObjectID.ReadOnly = True
            dtpDate.Enabled = False
            dtpThang.Enabled = True
            radVendor.Enabled = False
            radExpense.Enabled = False
            radEmployee.Enabled = False
            radCustomer.Enabled = False
            radOther.Enabled = False
            radBankToCash.Enabled = False
            radContractor.Enabled = False
            cboExpense.Enabled = False
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnApportion.Enabled = True
            btnPrint.Enabled = True
            txtNumber.BackColor = mColorDisable
            txtObjectName.BackColor = mColorDisable
            txtDescription.BackColor = mColorDisable
            txtDoccument.BackColor = mColorDisable
            txtObjectAddress.BackColor = mColorDisable
            txtObjectID.BackColor = mColorDisable
            txtAmount.BackColor = mColorDisable
            txtBankID.ReadOnly = True
            txtBankID.BackColor = mColorDisable
            txtBankName.ReadOnly = True
            txtBankName.BackColor = mColorDisable
        ElseIf type.ToUpper = "INFO" Then

            ' INFO and ADD set the same controls to the same values. Fields open for entry, the
            ' search month is frozen, and Add, Edit, Delete and Print are off until the entry is
            ' finished.
            txtNumber.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtObjectAddress.ReadOnly = False
            txtDescription.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtAmount.ReadOnly = False
            dtpDate.Enabled = True
            dtpThang.Enabled = False
            radVendor.Enabled = True
            radExpense.Enabled = True
            radEmployee.Enabled = True
            radCustomer.Enabled = True
            radOther.Enabled = True
            radBankToCash.Enabled = True
            radContractor.Enabled = True
            cboExpense.Enabled = True
            btnAdd.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = False
            txtObjectName.BackColor = mColorEnable
            txtDescription.BackColor = mColorEnable
            txtDoccument.BackColor = mColorEnable
            txtObjectAddress.BackColor = mColorEnable
            txtAmount.BackColor = mColorEnable
            txtObjectID.BackColor = mColorEnable
            txtBankID.ReadOnly = False
            txtBankID.BackColor = mColorEnable
            txtBankName.ReadOnly = False
            txtBankName.BackColor = mColorEnable

        ElseIf type.ToUpper = "ADD" Then

            txtNumber.ReadOnly = False
            txtAmount.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtObjectAddress.ReadOnly = False
            txtDescription.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtObjectID.ReadOnly = False
            dtpDate.Enabled = True
            dtpThang.Enabled = False
            radVendor.Enabled = True
            radExpense.Enabled = True
            radEmployee.Enabled = True
            radCustomer.Enabled = True
            radOther.Enabled = True
            radBankToCash.Enabled = True
            radContractor.Enabled = True
            cboExpense.Enabled = True
            btnAdd.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = False
            txtObjectName.BackColor = mColorEnable
            txtDescription.BackColor = mColorEnable
            txtDoccument.BackColor = mColorEnable
            txtObjectAddress.BackColor = mColorEnable
            txtAmount.BackColor = mColorEnable
            txtObjectID.BackColor = mColorEnable
            txtBankID.ReadOnly = False
            txtBankID.BackColor = mColorEnable
            txtBankName.ReadOnly = False
            txtBankName.BackColor = mColorEnable

        End If
        ' Runs after the mode branches and before the overrides below, so the history and
        ' closed-period checks have the last say on the buttons they touch.
        mSetButtonContainerEnableChanged(GroupBox1, _ItemType)
        ' A non-empty strHistory means history viewing. Every editing button and the search month
        ' are locked, Exit is kept usable and the list is emptied.
        If strHistory <> String.Empty Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnApportion.Enabled = False
            btnExit.Enabled = True
            btnAdd.Enabled = False
            dtpThang.Enabled = False
            lsv.Items.Clear()
        End If

        Dim tmpCloseBook As EntityTier.CloseBookEntity
        ' The period comes from the search month in dtpThang, not from the date of the
        ' loaded entry. A Status of True blocks Update, Delete and Copy, but Print stays as the
        ' mode set it.
        tmpCloseBook = CloseBookBus.GetItemByKey(Me.dtpThang.Value.Month, Me.dtpThang.Value.Year)
        If tmpCloseBook IsNot Nothing Then
            If CloseBookBus.GetItemByKey(Me.dtpThang.Value.Month, Me.dtpThang.Value.Year).Status = True Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnApportion.Enabled = False
            End If
        End If

    End Sub


#End Region
#Region "Line events"

    ''' <summary>
    ''' Lets Enter and Down move focus forward and Up move it back through tab-stop controls,
    ''' wrapping at the ends. SuppressKeyPress keeps the key from also reaching the focused control.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles radExpense.KeyDown, radVendor.KeyDown, txtBankName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Lists the vouchers that PaymentBankBus returns for the month, year and user. When objID is
    ''' set, only those whose StoreID matches are kept. The count label and sum label cover only the
    ''' rows that are shown.
    ''' </summary>
    Private Sub DisplayList(ByVal monthValue As Integer, ByVal yearValue As Integer, ByVal objID As String)
        Try
            ' The list is cleared before the history check, so in history mode the list ends up
            ' empty and the labels are not updated.
            lsv.Items.Clear()
            If strHistory <> String.Empty Then Exit Sub
            Dim details As ArrayList
            Dim item As Integer
            Dim l As System.Windows.Forms.ListViewItem
            Dim Amount As Double
            Dim rowName() As String
            Dim tmp As EntityTier.PaymentBankEntity
            details = PaymentBankBus.ListByMonthYear(monthValue, yearValue, mUserID)
            Amount = 0
            For Each tmp In details
                If objID = String.Empty Or tmp.StoreID = objID Then
                    ' ReDim rowName(7) makes eight slots, indexes 0 to 7. Only 0 to 6 are filled,
                    ' so the last slot stays Nothing.
                    ReDim rowName(7)
                    rowName(0) = tmp.ID
                    rowName(1) = tmp.Number & String.Empty
                    ' The date is fixed to day/month/year order regardless of the current culture.
                    rowName(2) = tmp.Date.ToString("dd/MM/yyyy")
                    rowName(3) = tmp.ObjectName
                    rowName(4) = tmp.Description
                    rowName(5) = mFormatNumber(CDbl(tmp.Amount), 0)
                    rowName(6) = tmp.addCol
                    l = New ListViewItem(rowName)
                    lsv.Items.Add(l)
                    ' item starts at 0, so only odd-numbered rows are shaded. With three matching
                    ' vouchers, the second row is AliceBlue and the first and third keep the
                    ' default colour.
                    If item Mod 2 <> 0 Then l.BackColor = Color.AliceBlue
                    item = item + 1
                    ' Running total of the shown rows. Two vouchers of 1000 and 250 give a sum
                    ' label formatted from 1250.
                    Amount = Amount + CDbl(tmp.Amount)

                End If

            Next
            ' Selecting the first row only when the list has rows avoids indexing an empty
            ' collection.
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                lsv.Items.Item(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count
            lblSum_value.Text = mFormatNumber(Amount, 0)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches one voucher by key and copies it into the entry fields. An unknown key returns
    ''' before anything changes, so the fields keep their current contents.
    ''' </summary>
    Sub LoadInfo(ByVal id As String)
        Dim tmp As EntityTier.PaymentBankEntity
        Try
            tmp = PaymentBankBus.GetItemByKey(id)
            If tmp Is Nothing Then Exit Sub
            ' Type codes 1 to 7 each pick a radio button and reload the matching list. Any other
            ' code leaves the radios as they were. These reloads run before
            ' cboExpense.SelectedValue is set below, so the value is matched against the
            ' list for this type.
            If tmp.PaymentBankType = 1 Then
                radVendor.Checked = True
                LoadBankList()
            ElseIf tmp.PaymentBankType = 2 Then
                radExpense.Checked = True
                LoadExpenses()
            ElseIf tmp.PaymentBankType = 3 Then
                radCustomer.Checked = True
                LoadCustomerList()
            ElseIf tmp.PaymentBankType = 4 Then
                radEmployee.Checked = True
                LoadEmployeeList()
            ElseIf tmp.PaymentBankType = 5 Then
                radOther.Checked = True
            ElseIf tmp.PaymentBankType = 6 Then
                radBankToCash.Checked = True
            ElseIf tmp.PaymentBankType = 7 Then
                radContractor.Checked = True
                LoadContractors()
                ' Only type 7 sets the combo here, right after the contractor list is loaded. It
                ' is set again from the same ExpenseID further down.
                cboExpense.SelectedValue = tmp.ExpenseID
            End If
            txtNumber.Text = tmp.Number
            dtpDate.Value = tmp.Date
            txtObjectName.Text = tmp.ObjectName
            txtObjectAddress.Text = tmp.ObjectAddress
            txtDescription.Text = tmp.Description
            txtDoccument.Text = tmp.Doccument
            ' Amount is assigned to Text through VB's implicit conversion to a string, using the
            ' current culture.
            txtAmount.Text = tmp.Amount
            txtObjectID.Text = tmp.ObjectID
            txtBankID.Text = tmp.BankID
            txtBankName.Text = tmp.BankName
            ' Appending String.Empty turns a Nothing ExpenseID into an empty string before it is
            ' matched against the combo values.
            cboExpense.SelectedValue = tmp.ExpenseID & String.Empty
            ' The store label changes only when the voucher has a StoreID. Otherwise it keeps the
            ' name set at load or by an earlier voucher.
            If tmp.StoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(tmp.StoreID).Name
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

End Class
