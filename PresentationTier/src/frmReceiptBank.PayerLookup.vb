' Fills and reacts to the payer, bank, store, income and linked-invoice pickers on the bank
' receipt form. The radio buttons choose the payer type, and ObjectType_CheckedChanged reloads the
' shared txtObjectID lookup with that type's list. The Leave handlers then resolve a typed ID
' through the matching business class into name and address boxes. Leaving the date in ADD state
' rebuilds the receipt number and the cboExport list. Most handlers exit early when mState is
' "VIEW", and the mExportComboLoaded and mStoreComboLoaded flags stop selection events that combo
' reloads raise.
Imports BussinessTier
Imports SMModule
Imports EntityTier
Imports DataAccessTier
Imports UserCtr
Imports System.Windows.Forms.ListView
Partial Public Class frmReceiptBank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Background given to txtObjectID and txtObjectName when cboExport_SelectionChanged locks them
    ''' because a linked entry is chosen; mColorEditable is the background used when they are
    ''' unlocked again.
    ''' </summary>
    Dim mColorLocked As System.Drawing.Color
    Dim mColorEditable As System.Drawing.Color


    ''' <summary>
    ''' While False, cboStore_SelectionChanged returns at once, so store changes do not call
    ''' FillListView.
    ''' </summary>
    Dim mStoreComboLoaded As Boolean
    ''' <summary>
    ''' Rebuilds the txtObjectID search source from VendorBus.GetListArr. txtObjectID is shared by
    ''' every payer type, so this replaces whatever employee or other list it held. If an exception
    ''' occurs it is shown through mShowException and the earlier source is left in place.
    ''' </summary>
    Private Sub LoadVendorList()
        Try

            Dim V As VendorEntity
            Dim arr As ArrayList = VendorBus.GetListArr
            Dim arrItem As New ArrayList
            Dim arrsearch As New ArrayList
            For Each V In arr
                ' Search entries show the ID and name joined by mSeparator; the ID is the value that is
                ' stored.
                Dim o As New ObjectForListBox(V.ID, V.ID & mSeparator & V.Name)
                arrsearch.Add(o)
            Next
            ' The value and display member names are set before the new source is assigned, so the
            ' list binds with them from the start.
            txtObjectID.ValueMember = "ID"
            txtObjectID.DisplayMember = "FullName"
            txtObjectID.SetArrSoucre = arrsearch

        Catch ex As Exception
            SMModule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Starts False, so cboExport_SelectionChanged ignores every selection until LoadExportCombo
    ''' has completed once without error.
    ''' </summary>
    Dim mExportComboLoaded As Boolean
    ''' <summary>
    ''' Same pattern as LoadVendorList, but the list comes from employees. ObjectType_CheckedChanged
    ''' also uses it for radCashToBank, and FillObjectInfo looks that type up in EmployeeBus to
    ''' match.
    ''' </summary>
    Private Sub LoadEmployeeList()
        Try

            Dim E As EmployeeEntity
            Dim arr As ArrayList = EmployeeBus.GetListArr
            Dim arrItem As New ArrayList
            Dim arrsearch As New ArrayList
            For Each E In arr
                Dim o As New ObjectForListBox(E.ID, E.ID & mSeparator & E.Name)
                arrsearch.Add(o)
            Next
            txtObjectID.ValueMember = "ID"
            txtObjectID.DisplayMember = "FullName"
            txtObjectID.SetArrSoucre = arrsearch

        Catch ex As Exception
            SMModule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds cboIncome directly to the business list and sets SelectedIndex to -1 so no income is
    ''' preselected. When the list is empty, the combo keeps whatever data source it had before.
    ''' </summary>
    Private Sub LoadIncomeCombo()
        Try
            Dim arrIncome As ArrayList = IncomeBus.GetListArr
            If arrIncome.Count > 0 Then
                cboIncome.DataSource = arrIncome
                cboIncome.DisplayMember = "KeyFullName"
                cboIncome.ValueMember = "ID"
                cboIncome.SelectedIndex = -1
            End If

        Catch ex As Exception
            SMModule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the separate txtBankID lookup in the same way as the payer lists, as ID and name
    ''' joined by mSeparator.
    ''' </summary>
    Private Sub LoadBankList()
        Try

            Dim V As BankEntity
            Dim arr As ArrayList = BankBus.GetListArr
            Dim arrItem As New ArrayList
            Dim arrsearch As New ArrayList
            For Each V In arr
                Dim o As New ObjectForListBox(V.ID, V.ID & mSeparator & V.Name)
                arrsearch.Add(o)
            Next
            txtBankID.ValueMember = "ID"
            txtBankID.DisplayMember = "FullName"
            txtBankID.SetArrSoucre = arrsearch

        Catch ex As Exception
            SMModule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus on and suppresses the key press. Up and Down move focus only while the
    ''' dropdown is hidden, so the arrows still step through an open list. F4 opens the master list
    ''' for the current payer type as a dialog and then reloads the lookup; F5 only reloads. Both
    ''' keys do nothing in VIEW state.
    ''' </summary>
    Private Sub txtObjectID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Not Me.txtObjectID.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Not Me.txtObjectID.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If mState = "VIEW" Then Exit Sub
            If radCustomer.Checked Then
                ' For customers, the reload after the dialog is loadExportInfo rather than a list
                ' loader in this part of the class.
                Dim item As MenuEntity = MenuBus.GetItemByCommand("Customer")
                Dim frm As New frmCustomerList(item.itemID)
                mShowFromDialog(frm)
                loadExportInfo()
            ElseIf radEmployee.Checked Then
                Dim item As MenuEntity = MenuBus.GetItemByCommand("Employee")
                Dim frm As New frmEmployeeList(item.itemID)
                mShowFromDialog(frm)
                LoadEmployeeList()
            ElseIf radVendor.Checked Then
                Dim item As MenuEntity = MenuBus.GetItemByCommand("Vendor")
                Dim frm As New frmVendorList(item.itemID)
                mShowFromDialog(frm)
                LoadVendorList()
            ElseIf radIncome.Checked Then
                ' Income has no master dialog, so F4 only rebinds cboIncome.
                LoadIncomeCombo()
            End If

        ElseIf e.KeyCode = Keys.F5 Then
            If mState = "VIEW" Then Exit Sub
            If radCustomer.Checked Then
                loadExportInfo()
            ElseIf radEmployee.Checked Then
                LoadEmployeeList()
            ElseIf radVendor.Checked Then
                LoadVendorList()
            ElseIf radIncome.Checked Then
                LoadIncomeCombo()
            ElseIf radOther.Checked Then
            End If
        End If
    End Sub

    Private Sub txtObjectID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.Leave
        Try
            ' Skipped while the dropdown is open, so a half-typed ID is not looked up while the
            ' user is still picking from the list.
            If txtObjectID.blnShowList Then Exit Sub
            If mState = "VIEW" Then Exit Sub
            FillObjectInfo(txtObjectID.Text)
        Catch ex As Exception
            SMModule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter is used as the key for whichever payer type is checked, not only customers. A
    ''' key that is not found clears only the ID box; the name and address boxes keep their previous
    ''' text. For radIncome nothing is looked up.
    ''' </summary>
    Private Sub FillObjectInfo(ByVal CustomerID As String)
        If radCustomer.Checked Then
            Dim Customer As CustomerEntity
            Customer = CustomerBus.GetItemByKey(CustomerID)
            If Customer IsNot Nothing Then
                txtObjectName.Text = Customer.Name

                txtObjectAddress.Text = Customer.Address

            Else
                txtObjectID.Text = [String].Empty

            End If
        ElseIf radEmployee.Checked Then
            Dim E As EmployeeEntity
            E = EmployeeBus.GetItemByKey(CustomerID)

            If E IsNot Nothing Then
                txtObjectName.Text = E.Name

                txtObjectAddress.Text = E.Address

            Else

                txtObjectID.Text = [String].Empty

            End If
        ElseIf radVendor.Checked Then
            Dim V As VendorEntity
            V = VendorBus.GetItemByKey(CustomerID)
            If V IsNot Nothing Then
                txtObjectName.Text = V.Name

                txtObjectAddress.Text = V.Address
            Else

                txtObjectID.Text = [String].Empty

            End If
        ElseIf radCashToBank.Checked Then
            ' Cash-to-bank payers are looked up among employees, which matches the list that
            ' ObjectType_CheckedChanged loads for this type.
            Dim E As EmployeeEntity
            E = EmployeeBus.GetItemByKey(CustomerID)
            If E IsNot Nothing Then
                txtObjectName.Text = E.Name

                txtObjectAddress.Text = E.Address
            Else
                txtObjectID.Text = [String].Empty

            End If
        ElseIf radIncome.Checked Then

        End If
    End Sub

    ''' <summary>
    ''' Same keyboard pattern as txtObjectID_KeyDown, but for the bank lookup: F4 opens the bank
    ''' list dialog and reloads, and F5 reloads only.
    ''' </summary>
    Private Sub txtBankID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Not Me.txtBankID.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Not Me.txtBankID.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If mState = "VIEW" Then Exit Sub
            Dim item As MenuEntity = MenuBus.GetItemByCommand("Bank")

            Dim frm As New frmBankList(item.itemID)
            mShowFromDialog(frm)
            LoadBankList()

        ElseIf e.KeyCode = Keys.F5 Then
            If mState = "VIEW" Then Exit Sub
            LoadBankList()
        End If
    End Sub

    Private Sub txtBankID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankID.Leave
        Try

            If txtBankID.blnShowList Then Exit Sub
            If mState = "VIEW" Then Exit Sub
            Dim bank As BankEntity
            ' An unknown bank ID clears both the ID and the name, unlike FillObjectInfo, which
            ' leaves the name in place.
            bank = BankBus.GetItemByKey(txtBankID.Text)
            If bank IsNot Nothing Then
                txtBankName.Text = bank.Name
            Else
                txtBankID.Text = [String].Empty
                txtBankName.Text = [String].Empty
            End If
        Catch ex As Exception
            SMModule.mShowException(ex)
        End Try
    End Sub




    ''' <summary>
    ''' A single handler serves all six payer radios and branches on which button is checked, not on
    ''' the sender. Each branch clears the ID, name, address and document boxes. It then sets
    ''' whether the ID box can be typed in and which of cboExport and cboIncome is enabled.
    ''' </summary>
    Private Sub ObjectType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radCustomer.CheckedChanged, radEmployee.CheckedChanged, radVendor.CheckedChanged, radIncome.CheckedChanged, radOther.CheckedChanged, radCashToBank.CheckedChanged
        If mState = "VIEW" Then Exit Sub
        If radCustomer.Checked Then
            ' Customer is the only type that enables cboExport, and its current selection is not
            ' reset here.
            loadExportInfo()

            txtObjectID.ReadOnly = False
            txtObjectID.Text = [String].Empty
            txtObjectName.Text = [String].Empty
            txtObjectAddress.Text = [String].Empty
            cboExport.Enabled = True
            txtDoccument.Text = [String].Empty
            cboIncome.Enabled = False
            cboIncome.SelectedIndex = -1
        ElseIf radVendor.Checked Then
            LoadVendorList()
            txtObjectID.ReadOnly = False
            txtObjectID.Text = [String].Empty
            txtObjectName.Text = [String].Empty
            txtObjectAddress.Text = [String].Empty
            cboExport.Enabled = False
            cboExport.SelectedIndex = -1
            txtDoccument.Text = [String].Empty
            cboIncome.Enabled = False
            cboIncome.SelectedIndex = -1
        ElseIf radIncome.Checked Then
            ' For income, the ID box is read-only and cboIncome is enabled. cboIncome keeps its
            ' selection and is not reloaded.
            txtObjectID.ReadOnly = True
            txtObjectID.Text = [String].Empty
            txtObjectName.Text = [String].Empty
            txtObjectAddress.Text = [String].Empty
            cboExport.Enabled = False
            cboExport.SelectedIndex = -1
            txtDoccument.Text = [String].Empty
            cboIncome.Enabled = True

        ElseIf radOther.Checked Then
            txtObjectID.ReadOnly = True
            txtObjectID.Text = [String].Empty
            txtObjectName.Text = [String].Empty
            txtObjectAddress.Text = [String].Empty
            cboExport.Enabled = False
            cboExport.SelectedIndex = -1
            txtDoccument.Text = [String].Empty
            cboIncome.Enabled = False
            cboIncome.SelectedIndex = -1

        ElseIf radEmployee.Checked Then
            LoadEmployeeList()
            txtObjectID.ReadOnly = False
            txtObjectID.Text = [String].Empty
            txtObjectName.Text = [String].Empty
            txtObjectAddress.Text = [String].Empty
            cboExport.Enabled = False
            cboExport.SelectedIndex = -1
            txtDoccument.Text = [String].Empty
            cboIncome.Enabled = False
            cboIncome.SelectedIndex = -1
        ElseIf radCashToBank.Checked Then
            LoadEmployeeList()
            txtObjectID.ReadOnly = False
            txtObjectID.Text = [String].Empty
            txtObjectName.Text = [String].Empty
            txtObjectAddress.Text = [String].Empty
            cboExport.Enabled = False
            cboExport.SelectedIndex = -1
            txtDoccument.Text = [String].Empty
            cboIncome.Enabled = False
            cboIncome.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Adds up the text of sub-item 5 of every row, parsed by mGetNumberDouble, and shows the sum
    ''' with 0 decimals. For rows holding 1500 and 2000 the total is 3500, and an empty list shows
    ''' 0.
    ''' </summary>
    Private Sub ShowListTotal()
        Dim _moneyForListView As Double = 0
        For Each _lvItem As ListViewItem In lsv.Items
            _moneyForListView += mGetNumberDouble(_lvItem.SubItems(5).Text)
        Next
        lblSum_value.Text = mFormatNumber(_moneyForListView, 0)
    End Sub
    ''' <summary>
    ''' This wrapper and the ones below forward to the real handler only when both mState and the
    ''' control's Enabled flag meet the test. The "View" wrappers require VIEW state, and the "Edit"
    ''' wrappers require any other state.
    ''' </summary>
    Private Sub OnObjectIDKeyDownInView(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState = "VIEW" And txtObjectID.Enabled Then txtObjectID_KeyDown(sender, e)
    End Sub

    Private Sub OnBankIDKeyDownInView(ByVal sender As Object, ByVal e As System.EventArgs)

        If mState = "VIEW" And txtBankID.Enabled Then txtBankID_KeyDown(sender, e)
    End Sub

    ''' <summary>
    ''' ioe and iof have identical bodies.
    ''' </summary>
    Private Sub ioe(ByVal sender As Object, ByVal e As System.EventArgs)

        If mState = "VIEW" And txtObjectID.Enabled Then txtObjectID_Leave(sender, e)
    End Sub

    Private Sub iof(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState = "VIEW" And txtObjectID.Enabled Then txtObjectID_Leave(sender, e)
    End Sub

    Private Sub OnBankIDKeyDownInEdit(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState <> "VIEW" And txtBankID.Enabled Then txtBankID_KeyDown(sender, e)
    End Sub

    Private Sub OnExportKeyDownInEdit(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState <> "VIEW" And cboExport.Enabled Then cboExport_KeyDown(sender, e)
    End Sub

    Private Sub OnExportKeyDownInView(ByVal sender As Object, ByVal e As System.EventArgs)
        If mState = "VIEW" And cboExport.Enabled Then cboExport_KeyDown(sender, e)
    End Sub

    Private Sub dtpDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.LostFocus
        ' Runs only in ADD state. The closed-month check and the number rebuild both depend on the
        ' date just picked.
        If mState = "ADD" Then
            ' The lookup key is the date part only, so the time of day never affects the match.
            Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If objCloseDate IsNot Nothing Then
                If objCloseDate.IsClosed Then
                    mShowMessage([String].Empty, [String].Empty, "NgÃ y ch»n tี: " & objCloseDate.Date.ToString("MM/yyyy") & " ฤ ฦฐแปฃc kแบฟt sแป kแบฟ toรกn. Mแปi bแบกn chแปn ngรy khรกc.", mStrCaptionMessage)

                    ' A closed date is moved forward one day and focus is returned, so the next
                    ' LostFocus checks the new date again. The number below is still rebuilt on
                    ' this pass.
                    dtpDate.Value = dtpDate.Value.AddDays(1)
                    dtpDate.Focus()
                End If

            End If

            ' The receipt number is the prefix mNumberPrefix, then strHistoryStoreSign with a trailing "." only when it is
            ' not empty, then the picked date as yyMM, then the next number for the form's month,
            ' year and store. With mNumberPrefix "PT", strHistoryStoreSign empty, a two-digit year 24 and month 03, the
            ' result is "PT2403" followed by the sequence value.
            txtNumber.Text = mNumberPrefix & IIf(strHistoryStoreSign = String.Empty, String.Empty, strHistoryStoreSign & ".") & dtpDate.Value.ToString("yyMM").Replace(".", String.Empty) & ReceiptBankBus.GetNewNumberReceiptBank(month, year, mStoreID)
            ' The cboExport entries depend on the receipt date, so they are reloaded for each new
            ' date.
            LoadExportCombo(dtpDate.Value.Date)

        End If
    End Sub

    ''' <summary>
    ''' Puts a synthetic entry with ID "0000" ahead of the user's stores. Setting SelectedIndex to
    ''' -1 and then to 0 makes the selection change even when index 0 was already selected. A
    ''' non-empty mStoreID then overrides that default.
    ''' </summary>
    Private Sub LoadStoreCombo()
        Dim arr As ArrayList = StoreBus.ListByUserID(mUserID)
        Dim item As New StoreEntity
        item.ID = "0000"
        item.Name = "Tแบฅt cแบฃ"
        item.Name2 = "  All"
        arr.Insert(0, item)
        mLoadComboBox(cboStore, arr, "ID", "FullName", "Name2")
        cboStore.SelectedIndex = -1
        cboStore.SelectedIndex = 0

        If cboStore.Items.Count > 0 Then
            If mStoreID <> String.Empty Then
                cboStore.SelectedValue = mStoreID
            End If
        End If
    End Sub

    Private Sub cboStore_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Store changes are ignored until mStoreComboLoaded is True, so filling the combo does not reload the
        ' list.
        If Not mStoreComboLoaded Then Exit Sub
        Dim storeID As String
        ' Index 0 is the "All" entry added in LoadStoreCombo; an empty store ID lists every store.
        If cboStore.SelectedIndex = 0 Then
            storeID = String.Empty
        Else
            ' Concatenating String.Empty turns a Nothing SelectedValue into an empty string
            ' instead of leaving it Nothing.
            storeID = cboStore.SelectedValue & String.Empty
        End If
        FillListView(Me.month, Me.year, storeID)
    End Sub

    ''' <summary>
    ''' Moves dtpThang to the receipt's date when the receipt exists, and records mCurrentID even
    ''' when it does not. It then selects every row whose first column equals the ID, without
    ''' clearing rows that were selected before.
    ''' </summary>
    Public Sub SelectListViewItem(ByVal ID As String)
        Dim BankReceipt As ReceiptBankEntity
        BankReceipt = ReceiptBankBus.GetItemByKey(ID)
        If BankReceipt IsNot Nothing Then
            dtpThang.Value = BankReceipt.Date
        End If
        mCurrentID = ID
        For Each item As ListViewItem In lsv.Items
            If item.SubItems(0).Text = ID Then
                lsv.Focus()
                item.Selected = True
            End If
        Next

    End Sub

    Private Sub LoadExportCombo(ByVal receiptDate As Date)
        Try
            ' mExportComboLoaded stays False while the account combo is reloaded, so cboExport_SelectionChanged ignores the selection
            ' changes that the reload raises.
            mExportComboLoaded = False
            ' If this or any later step throws, mExportComboLoaded stays False and selections are
            ' ignored until a later load succeeds.
            Dim dttbl As DataTable = ExportBus.ListForReceipt(1, receiptDate, mUserID)

            Dim arrAccuontID As New ArrayList
            For Each r As DataRow In dttbl.Rows
                ' Concatenating String.Empty makes a Nothing ID become an empty string.
                Dim str1 As String = r("ID") & String.Empty
                ' The display text joins Contra, InvoiceNumber, the invoice date as dd/MM/yyyy and
                ' CustomerID, with mSeparator between the parts.
                Dim str2 As String = r("Sign") & " - " & r("Number") & mSeparator & "NgÃ y ch»n tี: " & CDate(r("Date")).ToString("dd/MM/yyyy") & mSeparator & r("CustomerID")

                ' The same text is given for both languages, so the entry reads the same whichever
                ' display text mLoadComboBox uses.
                Dim o As New ObjectForComboBox(str1, str2, str2)
                arrAccuontID.Add(o)
            Next
            ' The blank first entry lets the user choose no linked account, which unlocks the
            ' customer fields in cboExport_SelectionChanged.
            Dim o1 As New ObjectForComboBox(String.Empty, String.Empty, String.Empty)
            arrAccuontID.Insert(0, o1)
            mLoadComboBox(cboExport, arrAccuontID, "ValueMember", "TextVN", "TextEN")
            ' After a load nothing is selected; the blank entry at index 0 must be picked
            ' explicitly to unlock the payer fields.
            cboExport.SelectedIndex = -1
            mExportComboLoaded = True
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only Enter is handled: it moves focus on and suppresses the key press.
    ''' </summary>
    Private Sub cboExport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' A blank selection unlocks the ID and name boxes unless radIncome is checked, whose ID box
    ''' must stay read-only. Any other selection calls ShowInvoiceBalance with the entry's ID and
    ''' locks both boxes. The address box is never changed here.
    ''' </summary>
    Private Sub cboExport_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not mExportComboLoaded Or mState = "VIEW" Then Exit Sub
        Dim AccountID As String = cboExport.SelectedValue & String.Empty

        If AccountID = String.Empty Then
            If Not radIncome.Checked Then
                txtObjectID.ReadOnly = False
                txtObjectID.BackColor = mColorEditable
                txtObjectName.ReadOnly = False
                txtObjectName.BackColor = mColorEditable
            End If
        Else
            ShowInvoiceBalance(AccountID)
            txtObjectID.ReadOnly = True
            txtObjectID.BackColor = mColorLocked
            txtObjectName.ReadOnly = True
            txtObjectName.BackColor = mColorLocked
        End If


    End Sub

End Class
