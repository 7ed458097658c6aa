' Drives a receipt entry form through three states held in mState: a view state (g.ax(736423642))
' where selecting a list row loads that receipt, a create state (g.ax(736421666)) entered from
' btnAdd, and an edit state (g.ax(736421660)) entered from btnSave while viewing. In create or
' edit, btnSave runs ValidateData and then UpdateData, and returns to the view state only when
' both succeed; btnCancel either closes the form or drops the input and reloads mEntityID. An edit
' never overwrites a row: UpdateData sets the versions that share a RootID to status 2 and adds a
' new entity under a fresh ID. mEntityID and mIndexListBox tie the shown receipt to its row in
' lstInformation, and the month and year fields, set when the store filter changes, scope number
' generation and duplicate checks.
Imports BussinessTier
Imports EntityTier
Imports UserCtr
Imports SMmodule
Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

#Region "Member"
    ''' <summary>
    ''' mState holds one of the three g.ax state values. mEntityID is the ID of the receipt on
    ''' screen, read from column 0 of its list row or set after a save.
    ''' </summary>
    Private mState, mEntityID As String
    ''' <summary>
    ''' Row of lstInformation that the shown receipt came from. UpdateData rewrites this row and
    ''' btnDeleted_Click removes it, each only when the index is below Items.Count.
    ''' </summary>
    Private mIndexListBox As Integer
    Private mNumberPrefix, mNumberGroup As String
    Private mCaptionEdit, mKeyEdit As String
    Private mCaptionSave, mKeySave As String
    Private mCaptionExit, mKeyExit As String
    Private mCaptionCancel, mKeyCancel As String
    ''' <summary>
    ''' Copied from dtpMonthYear when the store filter changes and passed to ReceiptBus for new
    ''' numbers and duplicate checks, so those use the listed period rather than dtpDate.
    ''' </summary>
    Public year, month As Integer
    ''' <summary>
    ''' Placed between each entity's ID and name in the display text of the lookup entries built by
    ''' the Load routines.
    ''' </summary>
    Private strSearch As String

#End Region

#Region "Form Event"
    Private Sub lvwReceipt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstInformation.SelectedIndexChanged
        ' Selection only drives the form in the view state, so clicking rows while creating or
        ' editing leaves the input alone.
        If mState <> g.ax(736423642) Then Exit Sub
        Dim strID As String
        Dim itm As ListViewItem
        Dim lstSelected As ListView.SelectedListViewItemCollection = lstInformation.SelectedItems
        strID = String.Empty
        ' Only the first selected item counts. Column 0 holds the receipt ID, as UpdateData writes
        ' it.
        For Each itm In lstSelected
            strID = itm.SubItems(0).Text & String.Empty
            mIndexListBox = itm.Index
            Exit For
        Next
        ' With nothing selected, for example after the last row is deleted, strID stays empty and
        ' neither mEntityID nor the form changes.
        If strID <> String.Empty Then
            mEntityID = strID
            loadInfo(strID)
        End If
    End Sub
    ''' <summary>
    ''' Handles btnAdd.Click rather than the form's Load event. It switches to the create state,
    ''' clears the inputs and proposes a number.
    ''' </summary>
    Private Sub frmReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mState = g.ax(736421666)
        ValueOfUpdateMode(mState)
        ClearWhenLoadForm()
        If mStoreID <> String.Empty Then lblStoreName.Text = CType(StoreBus.GetItemByKey(mStoreID), StoreEntity).Name
        dtpDate.Focus()

        mSetCaptionForButton(btnSave, mCaptionSave, mKeySave)
        mSetIconButton(btnSave, 2)
        btnSave.Enabled = True
        mSetCaptionForButton(btnCancel, mCaptionCancel, mKeyCancel)
        mSetIconButton(btnCancel, 2)
        ' The number is mNumberPrefix, then mNumberGroup and " %" when a group is set, then the
        ' two-digit year of dtpDate with "20" removed, then what ReceiptBus.GetNewNumberReceipt
        ' returns for the listed month, year and store. With prefix "PT", no group, a date in 2024
        ' and a returned "0007", the text is "PT240007".
        txtNumber.Text = mNumberPrefix & IIf(mNumberGroup = String.Empty, String.Empty, mNumberGroup & " %") & _
            dtpDate.Value.ToString("yy").Replace("20", String.Empty) & ReceiptBus.GetNewNumberReceipt(month, year, mStoreID)
    End Sub
    Private Sub btnAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' This button is Edit while browsing and Save while creating or editing; failed validation
        ' or a failed save keeps the form in its current state so input is not lost.
        If mState = g.ax(736423642) Then
            If lstInformation.Items.Count = 0 Then Exit Sub
            ' Editing is refused when dtpDate's day has a CloseDateEntity marked closed, or when
            ' the stored receipt has a store that differs from mStoreID. A receipt with an empty
            ' store can be edited from any store.
            Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not objCloseDate Is Nothing AndAlso objCloseDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, "Ngay " & objCloseDate.Date.ToString("dd") & g.ax(736421813), mStrCaptionMessage)
                Exit Sub
            ElseIf mEntityID <> String.Empty AndAlso _
                     Not (ReceiptBus.GetItemByKey(mEntityID).StoreID & String.Empty = mStoreID) And Not (ReceiptBus.GetItemByKey(mEntityID).StoreID & String.Empty = String.Empty) Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421458), mStrCaptionMessage)
                Exit Sub
            End If

            ' Passing the checks enters the edit state, and the buttons switch to their save and
            ' cancel captions with icon 2.
            mState = g.ax(736421660)
            ValueOfUpdateMode(mState)
            mSetCaptionForButton(btnSave, mCaptionSave, mKeySave)
            mSetIconButton(btnSave, 2)
            mSetCaptionForButton(btnCancel, mCaptionCancel, mKeyCancel)
            mSetIconButton(btnCancel, 2)
            dtpDate.Focus()
        ElseIf (mState = g.ax(736421666) Or mState = g.ax(736421660)) AndAlso ValidateData() Then
            If Not UpdateData() Then Exit Sub
            mState = g.ax(736423642)
            ValueOfUpdateMode(mState)
            mSetCaptionForButton(btnSave, mCaptionEdit, mKeyEdit)
            mSetIconButton(btnSave, 1)
            mSetCaptionForButton(btnCancel, mCaptionExit, mKeyExit)
            mSetIconButton(btnCancel, 1)
        End If
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' In the view state the button closes the form. Otherwise it drops the input and reloads
        ' mEntityID, which after a cancelled create is the receipt shown before btnAdd was
        ' pressed, or empty.
        If mState.ToUpper = g.ax(736423642) Then
            Me.Close()
        Else
            mState = g.ax(736423642)
            ClearWhenLoadForm()
            ValueOfUpdateMode(mState)
            loadInfo(mEntityID)
            mSetCaptionForButton(btnSave, mCaptionEdit, mKeyEdit)
            mSetIconButton(btnSave, 1)
            mSetCaptionForButton(btnCancel, mCaptionExit, mKeyExit)
            mSetIconButton(btnCancel, 1)
        End If
    End Sub
    Private Sub btnDeleted_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deletion uses the same closed-day and store checks as editing, then asks for
        ' confirmation showing the receipt number.
        If lstInformation.Items.Count = 0 Then Exit Sub
        Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not objCloseDate Is Nothing AndAlso objCloseDate.IsClosed Then
            mShowMessage(String.Empty, String.Empty, "Ngay " & objCloseDate.Date.ToString("dd") & g.ax(736421813), mStrCaptionMessage)
            Exit Sub
        ElseIf mEntityID <> String.Empty AndAlso _
                 Not (ReceiptBus.GetItemByKey(mEntityID).StoreID & String.Empty = mStoreID) And Not (ReceiptBus.GetItemByKey(mEntityID).StoreID & String.Empty = String.Empty) Then
            mShowMessage(String.Empty, String.Empty, g.ax(736421595), mStrCaptionMessage)
            Exit Sub
        End If
        If mShowMessage(g.ax(736420196), g.ax(736420190), g.ax(736378837) & txtNumber.Text & g.ax(736420345), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then

            ' The receipt stays in storage with its status set to LEntityStatus.DA_XOA, and the
            ' form is cleared before that.
            ClearWhenLoadForm()
            ReceiptBus.UpdateStatus(mEntityID, LEntityStatus.DA_XOA)

            ' The row is removed only when mIndexListBox is still in range. Afterwards the first
            ' row, if any, is selected and the count label is refreshed.
            If mIndexListBox < lstInformation.Items.Count Then
                lstInformation.Items.RemoveAt(mIndexListBox)
            End If
            If lstInformation.Items.Count > 0 Then
                lstInformation.Focus()
                lstInformation.Items(0).Selected = True
            End If
            lblHistoryAmount.Text = lstInformation.Items.Count & g.ax(736421655)

            ' Calling the selection handler directly loads whatever row is now selected. With an
            ' empty list it does nothing, and the cleared form stays.
            lvwReceipt_SelectedIndexChanged(sender, e)

        End If
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing needs a shown receipt, so with mEntityID empty the click does nothing.
        If Not mEntityID = String.Empty Then mPrintReceipt()
    End Sub
#End Region

#Region "Method"
    ''' <summary>
    ''' Opens frmPrintGeneral for the shown receipt and date as a child of this form's MDI parent.
    ''' The same g.ax value is passed as both name and ID.
    ''' </summary>
    Private Sub mPrintReceipt()
        Dim ID, strName As String
        ID = g.ax(736403232)
        strName = g.ax(736403232)
        Dim frm As New frmPrintGeneral(strName, mEntityID, ID, dtpDate.Value.Date)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub
    ''' <summary>
    ''' Checks run in order, and the first one that fails shows its message and returns False.
    ''' </summary>
    Private Function ValidateData() As Boolean
        Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CType(dtpDate.Value, Date).Date)
        If Not objCloseDate Is Nothing AndAlso objCloseDate.IsClosed Then
            mShowMessage(String.Empty, String.Empty, "Ngay " & objCloseDate.Date.ToString("dd") & g.ax(736420335), mStrCaptionMessage)
            Return False
        ElseIf dtpDate.Value.Month <> dtpMonthYear.Value.Month Or dtpDate.Value.Year <> dtpMonthYear.Value.Year Then
            mShowMessage(g.ax(736420196), g.ax(736420445), g.ax(736427363), mStrCaptionMessage)
            dtpDate.Focus()
            Return False
        ElseIf rdInputType4.Checked And cbxObjectName.SelectedValue & String.Empty = String.Empty Then
            mShowMessage(g.ax(736420196), g.ax(736419948), g.ax(736378756), mStrCaptionMessage)
            cbxObjectName.Focus()
            cbxObjectName.DroppedDown = True
            Return False
        ElseIf mState = g.ax(736421666) AndAlso ReceiptBus.IsExistNumber(txtNumber.Text, month, year, mStoreID) Then
            mShowMessage(g.ax(736419960), g.ax(736419948), g.ax(736419943) & txtNumber.Text & g.ax(736419910), mStrCaptionMessage)
            txtNumber.Text = mNumberPrefix & IIf(mNumberGroup = String.Empty, String.Empty, mNumberGroup & " %") & _
                dtpDate.Value.ToString("yy").Replace("20", String.Empty) & ReceiptBus.GetNewNumberReceipt(month, year, mStoreID)
        End If
        ' An empty amount is filled with the g.ax(736420043) text before UpdateData converts it
        ' with mGetNumBerSQL.
        If txtAmount.Text = String.Empty Then
            txtAmount.Text = g.ax(736420043)
        End If
        Return True
    End Function
    Private Function UpdateData() As Boolean
        Try
            ' Create path: a new entity whose RootID equals its own new ID starts a version chain
            ' and is saved with status 1.
            If (mState.ToUpper = g.ax(736421666)) Then ' Create a record
                Dim obj As New ReceiptEntity
                With obj
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = txtDescription.Text
                    .Doccument = txtDoccument.Text
                    .Number = txtNumber.Text
                    .RootID = .ID
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .CustomerID = txtCustomerID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = mStoreID
                    .ExportID = cbxExport.SelectedValue & String.Empty
                    ' The checked radio button sets ReceiptType 1 to 5, and only type 4 stores an
                    ' IncomeID, taken from cbxObjectName. With none checked, ReceiptType is not
                    ' set here.
                    If rdInputType1.Checked Then
                        .ReceiptType = 1
                    ElseIf rdInputType2.Checked Then
                        .ReceiptType = 2
                    ElseIf rdInputType3.Checked Then
                        .ReceiptType = 3
                    ElseIf rdInputType4.Checked Then
                        .ReceiptType = 4
                        .IncomeID = cbxObjectName.SelectedValue & String.Empty
                    ElseIf rdInputType5.Checked Then
                        .ReceiptType = 5
                    End If
                End With
                ReceiptBus.AddNew(obj)


                ' The new row goes to the top of the list, with the ID in column 0 as the
                ' selection handler expects. mIndexListBox points at it so that a following edit
                ' or delete finds it.
                Dim arr(6) As String
                mEntityID = obj.ID
                arr(0) = mEntityID
                arr(1) = txtNumber.Text
                arr(2) = dtpDate.Text
                arr(3) = txtObjectName.Text
                arr(4) = txtDescription.Text
                arr(5) = txtAmount.Text
                Dim lstItem As New ListViewItem(arr)
                lstInformation.Items.Insert(0, lstItem)
                mIndexListBox = 0

                lblHistoryAmount.Text = lstInformation.Items.Count & g.ax(736421655)
            ElseIf (mState.ToUpper = g.ax(736421660)) Then ' Update a record
                ' Edit path: every version under the record's RootID is set to status 2. The
                ' loaded entity is then given a new ID and the form's values, and is added again
                ' with status 1, keeping its RootID and StoreID.
                Dim obj As ReceiptEntity = ReceiptBus.GetItemByKey(mEntityID)
                ReceiptBus.UpdateStatusByRootID(obj.RootID, 2)
                With obj
                    .RootID = .RootID
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = txtDescription.Text
                    .Doccument = txtDoccument.Text
                    .Number = txtNumber.Text
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .CustomerID = txtCustomerID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = obj.StoreID & String.Empty
                    .ExportID = cbxExport.SelectedValue & String.Empty
                    If rdInputType1.Checked Then
                        .ReceiptType = 1
                    ElseIf rdInputType2.Checked Then
                        .ReceiptType = 2
                    ElseIf rdInputType3.Checked Then
                        .ReceiptType = 3
                    ElseIf rdInputType4.Checked Then
                        .ReceiptType = 4
                        .IncomeID = cbxObjectName.SelectedValue & String.Empty
                    ElseIf rdInputType5.Checked Then
                        .ReceiptType = 5
                    End If
                End With
                ReceiptBus.AddNew(obj)

                mEntityID = obj.ID
                ' The list row takes the new version's ID, so selecting it again loads the current
                ' version rather than the replaced one.
                If mIndexListBox < lstInformation.Items.Count Then
                    Dim itm As ListViewItem = lstInformation.Items(mIndexListBox)
                    itm.SubItems(0).Text = obj.ID
                    itm.SubItems(1).Text = txtNumber.Text
                    itm.SubItems(2).Text = dtpDate.Text
                    itm.SubItems(3).Text = txtObjectName.Text
                    itm.SubItems(4).Text = txtDescription.Text
                    itm.SubItems(5).Text = txtAmount.Text
                End If

            End If
        Catch ex As Exception
            mShowException(ex)
            ' A failed edit gives the shown version back its status 1, which the versioning above took.
            If mState.ToUpper = g.ax(736421660) Then ReceiptBus.UpdateStatus(mEntityID, 1)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Enter or Down moves focus forward through tab stops, wrapping at the end. SuppressKeyPress
    ''' keeps the key from reaching the control.
    ''' </summary>
    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        Dim strType As String
        ' Index 0 of cboStore means no store filter and passes an empty store to LoadDataToList.
        ' Any other index passes the selected value.
        If cboStore.SelectedIndex = 0 Then
            strType = String.Empty
        Else
            strType = cboStore.SelectedValue & String.Empty
        End If
        ' The form is cleared and mEntityID is reset, and month and year are copied from
        ' dtpMonthYear before the list is reloaded for that period.
        ValueOfUpdateMode(mState)
        mEntityID = String.Empty
        ClearWhenLoadForm()
        month = dtpMonthYear.Value.Month
        year = dtpMonthYear.Value.Year
        LoadDataToList(dtpMonthYear.Value.Month, dtpMonthYear.Value.Year, strType)
    End Sub
    Private Sub LoadCustomer()
        Try
            ' Each customer for the current user becomes an ObjectForListBox whose value is the ID
            ' and whose text is the ID, strSearch and name. The new list replaces the source of
            ' txtCustomerID.
            Dim arrCustomerAll As ArrayList = CustomerBus.GetListArrByUserID(mUserID)
            Dim arrList As New ArrayList
            Dim arrListbox As New ArrayList
            For Each obj As CustomerEntity In arrCustomerAll
                Dim objlst As New ObjectForListBox(obj.ID, obj.ID & strSearch & obj.Name)
                arrListbox.Add(objlst)
            Next
            txtCustomerID.ValueMember = g.ax(736420035)
            txtCustomerID.DisplayMember = g.ax(736420021)
            txtCustomerID.SetArrSoucre = arrListbox
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub LoadVendor()
        Try
            ' Works like LoadCustomer but fills txtCustomerID with all vendors, not filtered by
            ' user.
            Dim arrCustomerAll As ArrayList = VendorBus.GetListArr
            Dim arrList As New ArrayList
            Dim arrListbox As New ArrayList
            For Each obj As VendorEntity In arrCustomerAll
                Dim objlst As New ObjectForListBox(obj.ID, obj.ID & strSearch & obj.Name)
                arrListbox.Add(objlst)
            Next
            txtCustomerID.ValueMember = g.ax(736420035)
            txtCustomerID.DisplayMember = g.ax(736420021)
            txtCustomerID.SetArrSoucre = arrListbox
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub LoadEmployee()
        Try
            ' Works like LoadVendor for all employees. Whichever loader ran last decides what
            ' txtCustomerID offers.
            Dim arrCustomerAll As ArrayList = EmployeeBus.GetListArr
            Dim arrList As New ArrayList
            Dim arrListbox As New ArrayList
            For Each obj As EmployeeEntity In arrCustomerAll
                Dim objlst As New ObjectForListBox(obj.ID, obj.ID & strSearch & obj.Name)
                arrListbox.Add(objlst)
            Next
            txtCustomerID.ValueMember = g.ax(736420035)
            txtCustomerID.DisplayMember = g.ax(736420021)
            txtCustomerID.SetArrSoucre = arrListbox
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub LoadIncome()
        Try
            Dim dtSource As ArrayList = IncomeBus.GetListArr
            ' The combo is bound only when incomes exist. SelectedIndex -1 leaves nothing chosen,
            ' so ValidateData forces a pick for type 4.
            If dtSource.Count > 0 Then
                cbxObjectName.DataSource = dtSource
                cbxObjectName.DisplayMember = g.ax(736427615)
                cbxObjectName.ValueMember = g.ax(736422635)
                cbxObjectName.SelectedIndex = -1
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub txtCustomer_KeyUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomerID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Not txtCustomerID.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Not txtCustomerID.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            ' F4 opens the customer list dialog and F5 reloads customers. Both do nothing in the
            ' view state, and both refill txtCustomerID with customers whatever input type is
            ' checked.
            If mState = g.ax(736423642) Then Exit Sub
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand("Customer")
            Dim frm As New frmCustomerList(objMenu.itemID)
            mShowFromDialog(frm)
            LoadCustomer()
        ElseIf e.KeyCode = Keys.F5 Then
            If mState = g.ax(736423642) Then Exit Sub
            LoadCustomer()
        End If
    End Sub
    Private Sub txtCustomer_TextChangedEx(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustomerID.Validated
        Try
            ' Skipped while the list is open or in the view state. Otherwise it fills name and
            ' address from the code, then calls CalculateCloseAmount.
            If txtCustomerID.blnShowList Then Exit Sub
            If mState = g.ax(736423642) Then Exit Sub
            Dim code As String = txtCustomerID.Text
            LoadCustomerInfo(code)
            CalculateCloseAmount()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub LoadCustomerInfo(ByVal code As String)
        ' The checked input type picks the lookup: 1 for customers, 2 for employees, 3 for
        ' vendors. An unknown code clears txtCustomerID and leaves name and address as they were,
        ' while types 4 and 5 change nothing.
        If rdInputType1.Checked Then
            Dim obj As CustomerEntity = CustomerBus.GetItemByKey(code)
            If Not obj Is Nothing Then
                txtObjectName.Text = obj.Name
                txtObjectAddress.Text = obj.Address
            Else
                txtCustomerID.Text = String.Empty
            End If
        ElseIf rdInputType2.Checked Then
            Dim obj As EmployeeEntity = EmployeeBus.GetItemByKey(code)
            If Not obj Is Nothing Then
                txtObjectName.Text = obj.Name
                txtObjectAddress.Text = obj.Address
            Else
                txtCustomerID.Text = String.Empty
            End If
        ElseIf rdInputType3.Checked Then
            Dim obj As VendorEntity = VendorBus.GetItemByKey(code)
            If Not obj Is Nothing Then
                txtObjectName.Text = obj.Name
                txtObjectAddress.Text = obj.Address
            Else
                txtCustomerID.Text = String.Empty
            End If
        ElseIf rdInputType4.Checked Then
        End If
    End Sub
#End Region

End Class
