' Runs the bank payment form's payee, bank, expense and store pickers, builds new document numbers
' and totals the list. The checked radio button, set up by rdb_Click, decides which business class
' LoadObjectInfo and the F4/F5 shortcuts use to resolve txtObjectID. Most lookups and shortcuts do
' nothing while strStatus equals gc_StatusView, so they only act once the form is in another
' status. The list view lsv holds one row per payment: column 0 is the payment ID, column 5 the
' amount summed by CalculateTotal, and column 6 the addCol value.
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Imports UserCtr

Partial Public Class frmPaymentBank
    Inherits Form

    ''' <summary>
    ''' Starts in view status, so the lookups and shortcuts below stay inert until the status is
    ''' changed.
    ''' </summary>
    Dim strStatus As String = gc_StatusView
    ''' <summary>
    ''' Row of lsv that lvDATA_DoubleClick rewrites; a value at or past lsv.Items.Count makes that
    ''' refresh skip the row.
    ''' </summary>
    Dim intSelectedIndex As Integer
    ''' <summary>
    ''' Leading text of each new number built in dtpDate_LostFocus.
    ''' </summary>
    Dim strNumberPrefix As String
    ''' <summary>
    ''' When not empty, it is inserted after the prefix and followed by gc_Separate in new numbers.
    ''' </summary>
    Dim strStoreCode As String
    ''' <summary>
    ''' Placed between ID and name in the contractor picker's display text.
    ''' </summary>
    Dim strSeparator As String
    ''' <summary>
    ''' Background applied to txtObjectID (and, for contractors, name and address) whenever
    ''' rdb_Click switches payee type.
    ''' </summary>
    Dim backColorEdit As Color
    ''' <summary>
    ''' While False, cboStoreID_SelectedIndexChanged does nothing, so store selection during setup
    ''' does not reload the list.
    ''' </summary>
    Dim blnLoaded As Boolean

#Region "Shortcut"
#Region "Customer"
    ''' <summary>
    ''' Enter always moves focus on. Up and Down only move focus while txtObjectID's list is not
    ''' shown, so they stay free to scroll an open list.
    ''' </summary>
    Private Sub txtCustomerID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            ' F4 opens the list form for the checked payee type and then reloads that picker, so
            ' entries added there become selectable. Expense, contractor and other types get no
            ' list form.
            If Me.strStatus = gc_StatusView Then Exit Sub
            If radCustomer.Checked Then
                Dim item As MenuEntity = MenuBus.GetItemByCommand(gc_CommandCustomerList)
                Dim frm As New frmCustomerList(item.itemID)
                mShowFromDialog(frm)
                Me.LoadCustomerList()
            ElseIf radEmployee.Checked Then
                Dim item As MenuEntity = MenuBus.GetItemByCommand(gc_CommandEmployeeList)
                Dim frm As New frmEmployeeList(item.itemID)
                mShowFromDialog(frm)
                Me.LoadEmployeeList()
            ElseIf radVendor.Checked Then
                Dim item As MenuEntity = MenuBus.GetItemByCommand(gc_CommandVendorList)
                Dim frm As New frmVendorList(item.itemID)
                mShowFromDialog(frm)
                Me.LoadVendorList()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            If Me.strStatus = gc_StatusView Then Exit Sub
            If radCustomer.Checked Then
                Me.LoadCustomerList()
            ElseIf radEmployee.Checked Then
                Me.LoadEmployeeList()
            ElseIf radVendor.Checked Then
                Me.LoadVendorList()
            ElseIf radOther.Checked Then

            End If
        End If
    End Sub
    Private Sub txtCustomerID_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtObjectID.Leave
        Try
            If txtObjectID.blnShowList Then
                Exit Sub
            End If
            If Me.strStatus = gc_StatusView Then Exit Sub
            Dim key As String = txtObjectID.Text
            Me.LoadObjectInfo(key)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves a typed payee key into name and address according to the checked radio button. The
    ''' expense type looks the key up among employees, and contractors go through
    ''' LoadContractorInfo. The other and bank-to-cash types change nothing.
    ''' </summary>
    Private Sub LoadObjectInfo(ByVal key As String)
        If radCustomer.Checked Then
            Dim item As CustomerEntity = CustomerBus.GetItemByKey(key)
            If Not item Is Nothing Then
                txtObjectName.Text = item.Name
                txtObjectAddress.Text = item.Address
            Else
                ' An unknown key clears only the ID; txtObjectName and txtObjectAddress keep what they held.
                ' The bank lookup, by contrast, clears both fields.
                txtObjectID.Text = String.Empty
            End If
        ElseIf radEmployee.Checked Then
            Dim item As EmployeeEntity = EmployeeBus.GetItemByKey(key)
            If Not item Is Nothing Then
                txtObjectName.Text = item.Name
                txtObjectAddress.Text = item.Address
            Else
                txtObjectID.Text = String.Empty
            End If
        ElseIf radVendor.Checked Then
            Dim item As VendorEntity = VendorBus.GetItemByKey(key)
            If Not item Is Nothing Then
                txtObjectName.Text = item.Name
                txtObjectAddress.Text = item.Address
            Else
                txtObjectID.Text = String.Empty
            End If
        ElseIf radExpense.Checked Then
            Dim item As EmployeeEntity = EmployeeBus.GetItemByKey(key)
            If Not item Is Nothing Then
                txtObjectName.Text = item.Name
                txtObjectAddress.Text = item.Address
            Else
                txtObjectID.Text = String.Empty
            End If
        ElseIf radContractor.Checked Then
            Me.LoadContractorInfo(key)
        ElseIf radOther.Checked Then

        End If
    End Sub
#End Region
#Region "Bank"
    Private Sub txtBankID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtBankID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtBankID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If Me.strStatus = gc_StatusView Then Exit Sub
            Dim item As MenuEntity = MenuBus.GetItemByCommand(gc_CommandBankList)
            Dim frm As New frmBankList(item.itemID)
            mShowFromDialog(frm)
            Me.LoadBankList()
        ElseIf e.KeyCode = Keys.F5 Then
            If Me.strStatus = gc_StatusView Then Exit Sub
            Me.LoadBankList()
        End If
    End Sub
    Private Sub txtBankID_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankID.Leave
        Try
            ' blnShowList being True means the dropdown is open, so the lookup waits until a value
            ' is actually chosen.
            If txtBankID.blnShowList Then
                Exit Sub
            End If
            If Me.strStatus = gc_StatusView Then Exit Sub
            ' A key that matches no bank clears both the ID and the name, so no stale bank name
            ' remains beside an empty ID.
            Dim item As BankEntity = BankBus.GetItemByKey(txtBankID.Text)
            If Not item Is Nothing Then
                txtBankName.Text = item.Name
            Else
                txtBankID.Text = String.Empty
                txtBankName.Text = String.Empty
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region
#Region "Expense"
    '-----------------------------------expense----------------------------------
    Private Sub LoadExpenses()
        ' An empty expense list leaves the combo's previous data source in place. A non-empty one
        ' is bound with nothing selected, so the user must pick an expense explicitly.
        Dim arr As ArrayList = ExpenseBus.GetListArr
        If arr.Count > 0 Then
            cboExpense.DataSource = arr
            cboExpense.DisplayMember = gc_FieldName
            cboExpense.ValueMember = gc_FieldID
            cboExpense.SelectedIndex = -1
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Shared by all seven payee radio buttons. Each branch clears ID, name and address so a value
    ''' found under one type is never kept under another.
    ''' </summary>
    Private Sub rdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustomer.Click, radVendor.Click, radOther.Click, radEmployee.Click, radBankToCash.Click, radExpense.Click, radContractor.Click
        If Me.strStatus = gc_StatusView Then Exit Sub
        If radCustomer.Checked Then
            Me.LoadCustomerList()
            txtObjectID.blnShowList = False
            txtObjectID.ReadOnly = False
            txtObjectID.BackColor = Me.backColorEdit
            txtObjectID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtObjectAddress.Text = String.Empty
            cboExpense.SelectedIndex = -1
            cboExpense.Enabled = False
        ElseIf radVendor.Checked Then
            Me.LoadVendorList()
            txtObjectID.blnShowList = False
            txtObjectID.ReadOnly = False
            txtObjectID.BackColor = Me.backColorEdit
            txtObjectID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtObjectAddress.Text = String.Empty
            cboExpense.SelectedIndex = -1
            cboExpense.Enabled = False
        ElseIf radOther.Checked Then
            ' For the other type, blnShowList is forced True and the ID read-only, which makes
            ' txtCustomerID_Leave exit before any lookup.
            txtObjectID.blnShowList = True
            txtObjectID.ReadOnly = True
            txtObjectID.BackColor = Me.backColorEdit
            txtObjectID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtObjectAddress.Text = String.Empty
            cboExpense.SelectedIndex = -1
            cboExpense.Enabled = False
        ElseIf radEmployee.Checked Then
            Me.LoadEmployeeList()
            txtObjectID.blnShowList = False
            txtObjectID.ReadOnly = False
            txtObjectID.BackColor = Me.backColorEdit
            txtObjectID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtObjectAddress.Text = String.Empty
            cboExpense.SelectedIndex = -1
            cboExpense.Enabled = False
        ElseIf radBankToCash.Checked Then
            ' Bank-to-cash leaves blnShowList as the previous branch set it, and loads no picker.
            txtObjectID.ReadOnly = True
            txtObjectID.BackColor = Me.backColorEdit
            txtObjectID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtObjectAddress.Text = String.Empty
            cboExpense.SelectedIndex = -1
            cboExpense.Enabled = False
        ElseIf radExpense.Checked Then
            Me.LoadEmployeeList()
            txtObjectID.blnShowList = False
            txtObjectID.ReadOnly = False
            txtObjectID.BackColor = Me.backColorEdit
            txtObjectID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtObjectAddress.Text = String.Empty
            ' Only expense and contractor enable cboExpense. This branch keeps any expense already
            ' selected instead of resetting it.
            cboExpense.Enabled = True
        ElseIf radContractor.Checked Then
            Me.LoadContractors()
            txtObjectID.blnShowList = False
            txtObjectID.ReadOnly = False
            ' Name and address become editable only here; none of the other branches in this
            ' handler set their ReadOnly or BackColor.
            txtObjectName.ReadOnly = False
            txtObjectAddress.ReadOnly = False
            txtObjectID.BackColor = Me.backColorEdit
            txtObjectName.BackColor = Me.backColorEdit
            txtObjectAddress.BackColor = Me.backColorEdit
            txtObjectID.Text = String.Empty
            txtObjectName.Text = String.Empty
            txtObjectAddress.Text = String.Empty
            cboExpense.Enabled = True
        End If
    End Sub
#Region "Vendor"
    Private Sub cboVendorID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
#End Region
#Region "Total"
    ''' <summary>
    ''' Sums the amounts of the list into the total box.
    ''' </summary>
    Private Sub CalculateTotal()
        ' Reads column 5 of every row. For rows showing 1500 and 2500, total is 4000 before
        ' mFormatNumber formats it with 0 as its second argument.
        Dim total As Double = 0
        For Each item As ListViewItem In lsv.Items
            total = total + mGetNumberDouble(item.SubItems(5).Text)
        Next
        lblSum_value.Text = mFormatNumber(total, 0)
    End Sub
#End Region
#Region "GotFocus"
    Private Sub cboCustomerID_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.strStatus = gc_StatusView And txtObjectID.Enabled Then
            Me.txtCustomerID_Leave(sender, e)
        End If
    End Sub
    Private Sub cboContractorID_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.strStatus = gc_StatusView And txtObjectID.Enabled Then
            Me.txtCustomerID_Leave(sender, e)
        End If
    End Sub
    Private Sub cboAdministratorID_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.strStatus = gc_StatusView And txtObjectID.Enabled Then
            Me.txtCustomerID_Leave(sender, e)
        End If
    End Sub
    Private Sub cboEmployeeID_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.strStatus = gc_StatusView And txtObjectID.Enabled Then
            Me.txtCustomerID_Leave(sender, e)
        End If
    End Sub
    Private Sub cboContractorID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Not applies to the status comparison before And. The lookup therefore reruns on entry
        ' only when the form is out of view status and txtObjectID is enabled.
        If Not Me.strStatus = gc_StatusView And txtObjectID.Enabled Then
            Me.txtCustomerID_Leave(sender, e)
        End If
    End Sub
    Private Sub cboVendorID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Me.strStatus = gc_StatusView And txtObjectID.Enabled Then
            Me.txtCustomerID_Leave(sender, e)
        End If
    End Sub
    Private Sub cboVendorID_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.strStatus = gc_StatusView And txtObjectID.Enabled Then
            Me.txtCustomerID_Leave(sender, e)
        End If
    End Sub
#End Region
    Private Sub lvDATA_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The apportionment dialog takes the amount from txtAmount. The row is refreshed after it
        ' closes because the dialog may change the payment's addCol.
        Dim frm As New frmApportionFromPayment(mGetNumberDouble(txtAmount.Text), strID, 2, String.Empty)
        mShowFromDialog(frm)
        ' Only ID and addCol come from the reloaded record. The other cells are copied from the
        ' form's current controls, so they show whatever those controls hold now.
        Dim item As PaymentBankEntity = PaymentBankBus.GetItemByKey(strID)
        If Me.intSelectedIndex < lsv.Items.Count Then
            With lsv.Items(Me.intSelectedIndex)
                .SubItems(0).Text = item.ID
                .SubItems(1).Text = txtNumber.Text
                .SubItems(2).Text = dtpDate.Text
                .SubItems(3).Text = txtObjectName.Text
                .SubItems(4).Text = txtDescription.Text
                .SubItems(5).Text = txtAmount.Text
                .SubItems(6).Text = item.addCol
            End With
        End If
    End Sub
    '---------------------------------dtpDate-----------------------------------
    Private Sub dtpDate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs only for a new payment. A closed date triggers a message, moves the date forward
        ' one day and returns focus to the picker.
        If Me.strStatus = gc_StatusNew Then
            Dim closeDateItem As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not closeDateItem Is Nothing Then
                If closeDateItem.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, gc_DayIsClose + closeDateItem.Date.ToString(gc_FormatDate) + gc_DayIsCloseMessage, mStrCaptionMessage)
                    dtpDate.Value = dtpDate.Value.AddDays(1)
                    dtpDate.Focus()
                End If
            End If
            ' Number = prefix, then store code plus gc_Separate if a store code exists, then the
            ' date formatted with gc_FormatMonth with gc_Separate removed, then the next sequence.
            ' For store code S1, that is prefix & "S1" & gc_Separate & month text & sequence. The
            ' sequence comes from Me.month, Me.year and mStoreID, not from dtpDate.
            txtNumber.Text = Me.strNumberPrefix & IIf(Me.strStoreCode = String.Empty, String.Empty, Me.strStoreCode + gc_Separate) & dtpDate.Value.ToString(gc_FormatMonth).Replace(gc_Separate, String.Empty) & PaymentBankBus.GetNewNumberPaymentBank(Me.month, Me.year, mStoreID)
        End If
    End Sub
    Private Sub LoadStores()
        Dim arr As ArrayList = StoreBus.ListByUserID(mUserID)
        Dim store As New StoreEntity
        store.ID = String.Empty
        store.Name = gc_All
        store.Name2 = gc_All
        ' An "all" entry with an empty ID is put at index 0; cboStoreID_SelectedIndexChanged
        ' relies on that position.
        arr.Insert(0, store)
        mLoadComboBox(cboStore, arr, gc_FieldID, gc_FieldName, gc_SeparateBetween)
        ' Going through -1 before 0 makes index 0 a real change even if it was already selected.
        ' Afterwards, a non-empty mStoreID switches to the user's current store.
        Me.cboStore.SelectedIndex = -1
        Me.cboStore.SelectedIndex = 0
        If Me.cboStore.Items.Count > 0 Then
            If mStoreID <> String.Empty Then Me.cboStore.SelectedValue = mStoreID
        End If
    End Sub
    Private Sub cboStoreID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Me.blnLoaded Then Exit Sub
        Dim key As String
        ' Index 0 is the "all" entry, which maps to an empty key. Otherwise, concatenating with
        ' String.Empty turns a Nothing SelectedValue into an empty string instead of Nothing.
        If Me.cboStore.SelectedIndex = 0 Then
            key = String.Empty
        Else
            key = Me.cboStore.SelectedValue & String.Empty
        End If
        Me.DisplayList(Me.month, Me.year, key)
    End Sub
    '---------------------------------SelectListViewItem------------------------
    Public Sub SelectListViewItem(ByVal ID As String)
        ' The date picker moves only when the payment exists. strID is set either way, and every
        ' row whose column 0 equals ID gets selected.
        Dim entity As PaymentBankEntity = PaymentBankBus.GetItemByKey(ID)
        If Not entity Is Nothing Then dtpThang.Value = entity.Date
        Me.strID = ID
        For Each item As ListViewItem In lsv.Items
            If item.SubItems(0).Text = ID Then
                lsv.Focus()
                item.Selected = True
            End If
        Next
    End Sub
    '----------------------------contractor-------------------------------------
    Private Sub LoadContractorInfo(ByVal key As String)
        ' As with the other payee types, an unknown contractor key clears only the ID, leaving
        ' name and address as they were.
        Dim item As ContractorEntity = ContractorBus.GetItemByKey(key)
        If Not item Is Nothing Then
            Me.txtObjectName.Text = item.Name
            Me.txtObjectAddress.Text = item.Address
        Else
            Me.txtObjectID.Text = String.Empty
        End If
    End Sub
    Private Sub LoadContractors()
        Try
            Dim arr As ArrayList = ContractorBus.GetListArr
            Dim newArr As New ArrayList
            Dim arrNew As New ArrayList
            For Each item As ContractorEntity In arr
                ' Each entry keeps the bare ID as its value and shows ID, separator and name. With
                ' ID C01, strSeparator " - " and name Builder, the list shows "C01 - Builder" and
                ' selecting it puts C01 in txtObjectID.
                Dim entity As New ObjectForListBox(item.ID, item.ID + Me.strSeparator + item.Name)
                arrNew.Add(entity)
            Next
            Me.txtObjectID.ValueMember = gc_FieldID
            Me.txtObjectID.DisplayMember = gc_FieldName
            Me.txtObjectID.SetArrSoucre = arrNew
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region
End Class
