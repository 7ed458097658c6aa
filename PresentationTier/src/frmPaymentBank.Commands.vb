' Handles the commands of a bank payment voucher form, which moves between three states held in
' strStatus: browsing (g.ax(736423642)), adding (g.ax(736421666)) and editing (g.ax(736421660)).
' Add and Edit put the form into input mode and turn the Edit and Exit buttons into Save and
' Cancel. A second press of Edit runs IsInputValid, then SaveVoucher, which writes through
' BussinessTier.PaymentBankBus and copies the result into the lsv row tracked by intSelectedIndex.
' An edit is stored as a new record: UpdateStatusByRootID(RootID, 2) runs first. Filter_Changed
' reloads the list for the chosen month and store and sets the month and year used for numbering
' and duplicate checks.
Imports SMmodule.SMmodule
Imports UserCtr
Partial Public Class frmPaymentBank
    Inherits System.Windows.Forms.Form
#Region "Variable"
    ''' <summary>
    ''' These caption pairs, one per language, go to mSetCaptionForButton whenever Edit and Exit
    ''' switch between Edit/Save and Close/Cancel.
    ''' </summary>
    Private strEditCaptionVN As String
    Private strEditCaptionEN As String
    Private strSaveCaptionVN As String
    Private strSaveCaptionEN As String
    Private strCloseCaptionVN As String
    Private strCloseCaptionEN As String
    Private strCancelCaptionVN As String
    Private strCancelCaptionEN As String
    ''' <summary>
    ''' False until Filter_Changed first runs. That first run keeps strID, and every later run
    ''' clears it.
    ''' </summary>
    Private blnFilterLoaded As Boolean
#End Region
#Region "Control"
    Private Sub lsv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        ' Selecting in the list has no effect unless strStatus equals g.ax(736423642). This keeps a
        ' voucher being added or edited from being overwritten by LoadInfo.
        If Not strStatus = g.ax(736423642) Then
            Return
        End If
        Dim selectedID As String
        Dim selectedItems As ListView.SelectedListViewItemCollection = Me.lsv.SelectedItems
        Dim item As ListViewItem
        selectedID = String.Empty
        ' Only the first selected item is used. Its index is kept in intSelectedIndex so a later save or cancel
        ' can update or remove that same row.
        For Each item In selectedItems
            selectedID = item.SubItems(0).Text & String.Empty
            intSelectedIndex = item.Index
            Exit For
        Next
        ' An empty selection leaves strID and the fields as they are. WinForms also raises this
        ' event when the selection is cleared, which can produce an empty selection.
        If selectedID <> String.Empty Then
            strID = selectedID
            LoadInfo(selectedID)
        End If
    End Sub
    ''' <summary>
    ''' strStatus is set before anything else so that mSetAccessRight sees the add state. cboExpense
    ''' is disabled after mSetAccessRight, so for a vendor voucher that call cannot leave it
    ''' enabled.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strStatus = g.ax(736421666)
        rdb_Click(sender, e)
        mSetAccessRight(strStatus)
        mResetInfo()
        If Me.radVendor.Checked Then
            Me.cboExpense.Enabled = False
        End If
        Me.dtpDate.Focus()

        ' Icon 2 goes with the Save and Cancel captions, and icon 1 goes with Edit and Close.
        mSetCaptionForButton(Me.btnEdit, strSaveCaptionVN, strSaveCaptionEN)
        mSetIconButton(Me.btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(Me.btnExit, strCancelCaptionVN, strCancelCaptionEN)
        mSetIconButton(Me.btnExit, 2)

        ' The voucher number is strNumberPrefix, then strStoreCode plus a separator when strStoreCode is not empty, then the
        ' formatted voucher date with some characters removed, then the next sequence number for
        ' the listed month, year and store.
        Me.txtNumber.Text = strNumberPrefix & IIf(strStoreCode = String.Empty, String.Empty, strStoreCode & g.ax(736421853)) & Me.dtpDate.Value.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & BussinessTier.PaymentBankBus.GetNewNumberPaymentBank(month, year, mStoreID)
    End Sub
    ''' <summary>
    ''' In the browsing state this button starts an edit. In the add or edit state it acts as Save.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If strStatus = g.ax(736423642) Then
            If lsv.Items.Count = 0 Then
                Return
            End If
            ' An edit is refused when the date in dtpDate has a close-date record marked IsClosed.
            ' When there is no record (Nothing), the edit goes ahead.
            Dim entCloseDate As EntityTier.CloseDateEntity = BussinessTier.CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not entCloseDate Is Nothing Then
                If entCloseDate.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421817) & entCloseDate.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                    Return
                End If
            End If
            ' An edit is also refused when Payment_impdtBus.IsExistPayment reports a payment for
            ' strID.
            If BussinessTier.Payment_impdtBus.IsExistPayment(Me.strID) Then
                mShowMessage(String.Empty, String.Empty, g.ax(736427902), mStrCaptionMessage)
                Return
            End If
            strStatus = g.ax(736421660)
            mSetAccessRight(strStatus)
            If Me.radVendor.Checked Then
                Me.cboExpense.Enabled = False
            End If
            mSetCaptionForButton(Me.btnEdit, strSaveCaptionVN, strSaveCaptionEN)
            mSetIconButton(Me.btnEdit, 2)
            mSetCaptionForButton(Me.btnExit, strCancelCaptionVN, strCancelCaptionEN)
            mSetIconButton(Me.btnExit, 2)
            Me.txtDescription.Focus()
            ' For radOther, txtObjectID is made read-only after mSetAccessRight has run, so that
            ' setting is the one that stays.
            If Me.radOther.Checked Then
                Me.txtObjectID.ReadOnly = True
            End If
        ElseIf (strStatus = g.ax(736421666) Or strStatus = g.ax(736421660)) AndAlso IsInputValid() Then
            ' SaveVoucher shows any exception and returns False. The state is then kept, so the
            ' user can fix the input and save again or cancel.
            If Not SaveVoucher() Then Return
            strStatus = g.ax(736423642)
            mSetAccessRight(strStatus)
            mSetCaptionForButton(Me.btnEdit, strEditCaptionVN, strEditCaptionEN)
            mSetIconButton(Me.btnEdit, 1)
            mSetCaptionForButton(Me.btnExit, strCloseCaptionVN, strCloseCaptionEN)
            mSetIconButton(Me.btnExit, 1)
            ' Totals are recalculated only after a successful save.
            CalculateTotal()
        End If
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' When strStatus equals g.ax(736423642) this button closes the form. Otherwise it drops the
        ' unsaved input and reloads strID from storage.
        If strStatus.ToUpper = g.ax(736423642) Then
            Me.Close()
        Else
            strStatus = g.ax(736423642)
            ' The fields are cleared before LoadInfo(strID) refills them. A cancelled add never
            ' changed strID, so the voucher that was selected before Add is loaded again.
            mResetInfo()
            mSetAccessRight(strStatus)
            LoadInfo(strID)
            mSetCaptionForButton(Me.btnEdit, strEditCaptionVN, strEditCaptionEN)
            mSetIconButton(Me.btnEdit, 1)
            mSetCaptionForButton(Me.btnExit, strCloseCaptionVN, strCloseCaptionEN)
            mSetIconButton(Me.btnExit, 1)
        End If
    End Sub
    ''' <summary>
    ''' A delete needs a non-empty list, an open date in dtpDate and a Yes answer. Each of these
    ''' checks returns early when it fails.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then
            Return
        End If
        Dim entCloseDate As EntityTier.CloseDateEntity = BussinessTier.CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not entCloseDate Is Nothing Then
            If entCloseDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) & entCloseDate.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                Return
            End If
        End If
        ' The confirmation text embeds txtNumber.Text. Only DialogResult.Yes goes on to the status
        ' update.
        If mShowMessage(g.ax(736420196), g.ax(736420190), g.ax(736420170) & txtNumber.Text & g.ax(736420345), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            mResetInfo()
            ' The voucher gets status LEntityStatus.DA_XOA through UpdateStatus. strID itself is
            ' not cleared here.
            BussinessTier.PaymentBankBus.UpdateStatus(Me.strID, LEntityStatus.DA_XOA)
            ' intSelectedIndex is the index recorded on the last selection or insert. The bounds check keeps a
            ' stale index from throwing.
            If intSelectedIndex < lsv.Items.Count Then
                lsv.Items.RemoveAt(intSelectedIndex)
            End If
            ' Selecting the first remaining row lets lsv_SelectedIndexChanged load that voucher
            ' into the cleared fields.
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                lsv.Items.Item(0).Selected = True
            End If
            ' lblCount shows the row count followed by g.ax(736421655). SaveVoucher formats it the
            ' same way.
            Me.lblCount.Text = lsv.Items.Count & g.ax(736421655)
        End If
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing needs a current voucher. When strID is empty, as after a later filter change,
        ' nothing happens.
        If strID <> String.Empty Then
            PrintVoucher()
        End If
    End Sub
#End Region
#Region "Function"
    ''' <summary>
    ''' Opens frmPrintGeneral as an MDI child of this form's ParentForm. The call passes the report
    ''' name g.ax(736384088) twice, along with strID and the voucher date.
    ''' </summary>
    Private Sub PrintVoucher()
        Dim reportName As String
        reportName = g.ax(736384088)
        Dim pt As New PresentationTier.frmPrintGeneral(reportName, Me.strID, reportName, Me.dtpDate.Value.Date)
        pt.MdiParent = Me.ParentForm
        mShowForm(pt)
    End Sub
    ''' <summary>
    ''' The checks run in order and stop at the first failure, which shows a message, focuses the
    ''' control at fault and returns False. A duplicate number is not a failure: it is replaced with
    ''' a fresh number. An empty amount is not a failure either: it is set to g.ax(736420043).
    ''' </summary>
    Private Function IsInputValid() As Boolean
        Dim entCloseDate As EntityTier.CloseDateEntity = BussinessTier.CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not entCloseDate Is Nothing Then
            If entCloseDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) & entCloseDate.Date.ToString(g.ax(736422815)) & g.ax(736420335), mStrCaptionMessage)
                Return False
            End If
        End If
        ' Concatenating String.Empty turns a Nothing SelectedValue into an empty string, so having
        ' no selection counts as a missing expense.
        If Me.radExpense.Checked = True And Me.cboExpense.SelectedValue & String.Empty = String.Empty Then
            mShowMessage(g.ax(736420196), g.ax(736419948), g.ax(736384377), mStrCaptionMessage)
            Me.cboExpense.Focus()
            Return False
        End If
        ' The voucher date must be in the month and year shown by dtpThang. The month and
        ' year fields come from that picker and drive both numbering and the duplicate check.
        If Not Me.dtpDate.Value.Month = Me.dtpThang.Value.Month Or Not Me.dtpDate.Value.Year = Me.dtpThang.Value.Year Then
            mShowMessage(g.ax(736420196), g.ax(736420445), g.ax(736427363), mStrCaptionMessage)
            Me.dtpDate.Focus()
            Return False
        End If
        If Me.txtBankID.Text = String.Empty Then
            mShowMessage(g.ax(736420196), g.ax(736420445), g.ax(736420424), mStrCaptionMessage)
            Me.txtBankID.Focus()
            Return False
        End If
        ' This check applies only to a new voucher. If IsExistNumber finds the number for this
        ' month, year and store, a message is shown and the number is rebuilt the same way
        ' btnAdd_Click builds it. The function still returns True, so the save goes ahead with the
        ' new number.
        If strStatus = g.ax(736421666) AndAlso BussinessTier.PaymentBankBus.IsExistNumber(txtNumber.Text, month, year, mStoreID) Then
            mShowMessage(g.ax(736419960), g.ax(736419948), g.ax(736419943) & txtNumber.Text & g.ax(736419910), mStrCaptionMessage)
            txtNumber.Text = strNumberPrefix & IIf(strStoreCode = String.Empty, String.Empty, strStoreCode & g.ax(736421853)) & Me.dtpDate.Value.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & BussinessTier.PaymentBankBus.GetNewNumberPaymentBank(month, year, mStoreID)
        End If
        If Me.txtAmount.Text = String.Empty Then
            Me.txtAmount.Text = g.ax(736420043)
        End If

        Return True
    End Function
    ''' <summary>
    ''' Any exception in either branch is shown by mShowException and turns into False, which
    ''' btnEdit_Click uses to stay in input mode. When strStatus matches neither the add nor the
    ''' edit status, nothing is written and the function returns True.
    ''' </summary>
    Private Function SaveVoucher() As Boolean
        Try
            If strStatus.ToUpper = g.ax(736421666) Then
                Dim ent As New EntityTier.PaymentBankEntity
                With ent
                    ' A new voucher's RootID is its own ID. Later edits keep that RootID, so all
                    ' versions of the voucher share it.
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(Me.txtAmount.Text)
                    .Date = Me.dtpDate.Value.Date
                    .Description = Me.txtDescription.Text
                    .Doccument = Me.txtDoccument.Text
                    .Number = Me.txtNumber.Text
                    .RootID = .ID
                    .Status = 1
                    .UpdateTime = BussinessTier.GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ObjectID = Me.txtObjectID.Text
                    .ObjectName = Me.txtObjectName.Text
                    .ObjectAddress = Me.txtObjectAddress.Text
                    .StoreID = mStoreID
                    .BankID = Me.txtBankID.Text
                    .BankName = Me.txtBankName.Text
                    ' PaymentBankType follows the checked radio button, numbered 1 to 7 in the
                    ' order of this chain. The expense and employee choices set IsExpense to True.
                    ' The expense, employee and contractor choices store cboExpense's value as
                    ' ExpenseID, and the other choices store an empty string.
                    If Me.radVendor.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 1
                    ElseIf Me.radExpense.Checked Then
                        .IsExpense = True
                        .ExpenseID = Me.cboExpense.SelectedValue & String.Empty
                        .PaymentBankType = 2
                    ElseIf Me.radCustomer.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 3
                    ElseIf Me.radEmployee.Checked Then
                        .IsExpense = True
                        .ExpenseID = Me.cboExpense.SelectedValue & String.Empty
                        .PaymentBankType = 4
                    ElseIf Me.radOther.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 5
                    ElseIf Me.radBankToCash.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 6
                    ElseIf Me.radContractor.Checked Then
                        .ExpenseID = Me.cboExpense.SelectedValue & String.Empty
                        .PaymentBankType = 7
                    End If
                End With
                BussinessTier.PaymentBankBus.AddNew(ent)

                ' The entity is read back after AddNew so that the row can show ent.addCol, which
                ' this form never sets itself.
                ent = BussinessTier.PaymentBankBus.GetItemByKey(ent.ID)
                ' Dim tam(7) makes eight elements, and only 0 to 6 are filled. They are filled in
                ' the same column order that the edit branch writes.
                Dim tam(7) As String

                strID = ent.ID
                tam(0) = strID
                tam(1) = Me.txtNumber.Text
                tam(2) = Me.dtpDate.Text
                tam(3) = Me.txtObjectName.Text
                tam(4) = Me.txtDescription.Text
                tam(5) = Me.txtAmount.Text
                tam(6) = ent.addCol

                Dim lvi As New ListViewItem(tam)
                ' The new voucher is put at the top, which is why intSelectedIndex is set to 0 just after.
                lsv.Items.Insert(0, lvi)
                Me.intSelectedIndex = 0
                Me.lblCount.Text = lsv.Items.Count & g.ax(736421655)
            ElseIf strStatus.ToUpper = g.ax(736421660) Then
                ' An edit starts from the stored record for strID, so any field the form does not
                ' assign, RootID included, carries over.
                Dim ent As EntityTier.PaymentBankEntity = BussinessTier.PaymentBankBus.GetItemByKey(Me.strID)
                With ent
                    .RootID = .RootID
                    ' The edited version gets a new ID, and strID moves to it after the insert.
                    ' Later edits, deletes and prints therefore target this newest record.
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(Me.txtAmount.Text)
                    .Date = Me.dtpDate.Value.Date
                    .Description = Me.txtDescription.Text
                    .Doccument = Me.txtDoccument.Text
                    .Number = Me.txtNumber.Text
                    .Status = 1
                    .UpdateTime = BussinessTier.GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ObjectID = Me.txtObjectID.Text
                    .ObjectName = Me.txtObjectName.Text
                    .ObjectAddress = Me.txtObjectAddress.Text
                    .StoreID = mStoreID
                    .BankID = Me.txtBankID.Text
                    .BankName = Me.txtBankName.Text
                    If Me.radVendor.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 1
                    ElseIf Me.radExpense.Checked Then
                        .IsExpense = True
                        .ExpenseID = Me.cboExpense.SelectedValue & String.Empty
                        .PaymentBankType = 2
                    ElseIf Me.radCustomer.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 3
                    ElseIf Me.radEmployee.Checked Then
                        .IsExpense = True
                        .ExpenseID = Me.cboExpense.SelectedValue & String.Empty
                        .PaymentBankType = 4
                    ElseIf Me.radOther.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 5
                    ElseIf Me.radBankToCash.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentBankType = 6
                    ElseIf Me.radContractor.Checked Then
                        .ExpenseID = Me.cboExpense.SelectedValue & String.Empty
                        .PaymentBankType = 7
                    End If
                End With
                ' UpdateStatusByRootID runs before AddNew, so the record inserted next is not
                ' among those given status 2.
                BussinessTier.PaymentBankBus.UpdateStatusByRootID(ent.RootID, 2)
                BussinessTier.PaymentBankBus.AddNew(ent)
                strID = ent.ID
                ' The list row is only refreshed when intSelectedIndex still points inside the list; otherwise
                ' the saved edit shows up only after the list is reloaded.
                If intSelectedIndex < lsv.Items.Count Then
                    With lsv.Items.Item(intSelectedIndex)
                        ' Column 0 gets the new ID, so selecting this row later loads the newest
                        ' version and not the one it replaced.
                        .SubItems(0).Text = ent.ID
                        .SubItems(1).Text = Me.txtNumber.Text
                        .SubItems(2).Text = Me.dtpDate.Text
                        .SubItems(3).Text = Me.txtObjectName.Text
                        .SubItems(4).Text = Me.txtDescription.Text
                        .SubItems(5).Text = Me.txtAmount.Text
                        .SubItems(6).Text = ent.addCol
                    End With
                End If
            End If
        Catch ex As Exception
            mShowException(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Enter or Down moves focus to the next tab-stop control, wrapping after the last one.
    ''' SuppressKeyPress keeps the key from also reaching the current control. The method has no
    ''' Handles clause, so it runs only for controls whose KeyDown has been attached to it with
    ''' AddHandler.
    ''' </summary>
    Private Sub SelectNext_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Raised when the store changes in cboStore or the month changes in dtpThang. Either change
    ''' rebuilds the list for the new filter.
    ''' </summary>
    Private Sub Filter_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged, dtpThang.ValueChanged
        Dim selectedValue As String
        ' Index 0 of cboStore sends an empty store value to the list load.
        If Me.cboStore.SelectedIndex = 0 Then
            selectedValue = String.Empty
        Else
            selectedValue = Me.cboStore.SelectedValue & String.Empty
        End If
        ' mSetAccessRight runs with the unchanged strStatus, and mResetInfo then clears the fields
        ' before the list is reloaded.
        mSetAccessRight(strStatus)
        If blnFilterLoaded = True Then
            strID = String.Empty
        Else
            blnFilterLoaded = True
        End If
        mResetInfo()
        ' month and year are set before DisplayList. Numbering, IsExistNumber and the date check
        ' in IsInputValid therefore all use the newly chosen month.
        Me.month = Me.dtpThang.Value.Month
        Me.year = Me.dtpThang.Value.Year
        DisplayList(Me.dtpThang.Value.Month, Me.dtpThang.Value.Year, selectedValue)
    End Sub
    ''' <summary>
    ''' Vendors come from GetListArrByUserID(mUserID), so only the vendors returned for the current
    ''' user are offered. Each vendor becomes an ObjectForListBox whose value is its ID.
    ''' </summary>
    Private Sub LoadVendorList()
        Try

            Dim ab As ArrayList
            Dim items As ArrayList
            Dim tam As EntityTier.VendorEntity
            Dim item As ObjectForListBox
            ab = BussinessTier.VendorBus.GetListArrByUserID(mUserID)
            Dim abNew As New ArrayList
            items = New ArrayList
            For Each tam In ab
                ' The list shows the ID, strSeparator and the name, while the ID alone is the value kept.
                item = New ObjectForListBox(tam.ID, tam.ID & strSeparator & tam.Name)
                items.Add(item)
            Next
            ' All four lookup loaders use the same member names, g.ax(736420035) and
            ' g.ax(736420021). Both are set before the source is assigned.
            Me.txtObjectID.ValueMember = g.ax(736420035)
            Me.txtObjectID.DisplayMember = g.ax(736420021)
            Me.txtObjectID.SetArrSoucre = items
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as LoadVendorList, but the list from EmployeeBus.GetListArr is not
    ''' filtered by user. Assigning the new source replaces the one txtObjectID had.
    ''' </summary>
    Private Sub LoadEmployeeList()
        Try

            Dim ab As ArrayList
            Dim items As ArrayList
            Dim tam As EntityTier.EmployeeEntity
            Dim item As ObjectForListBox
            ab = BussinessTier.EmployeeBus.GetListArr()
            Dim abNew As New ArrayList
            items = New ArrayList
            For Each tam In ab
                item = New ObjectForListBox(tam.ID, tam.ID & strSeparator & tam.Name)
                items.Add(item)
            Next
            Me.txtObjectID.ValueMember = g.ax(736420035)
            Me.txtObjectID.DisplayMember = g.ax(736420021)
            Me.txtObjectID.SetArrSoucre = items
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Also fills txtObjectID, here with customers from CustomerBus.GetListArr. Whichever loader
    ''' ran last decides which kind of object the box offers.
    ''' </summary>
    Private Sub LoadCustomerList()
        Try

            Dim ab As ArrayList
            Dim items As ArrayList
            Dim tam As EntityTier.CustomerEntity
            Dim item As ObjectForListBox
            ab = BussinessTier.CustomerBus.GetListArr()
            Dim abNew As New ArrayList
            items = New ArrayList
            For Each tam In ab
                item = New ObjectForListBox(tam.ID, tam.ID & strSeparator & tam.Name)
                items.Add(item)
            Next
            Me.txtObjectID.ValueMember = g.ax(736420035)
            Me.txtObjectID.DisplayMember = g.ax(736420021)
            Me.txtObjectID.SetArrSoucre = items
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills txtBankID with banks as ID and name pairs. IsInputValid rejects a voucher whose
    ''' txtBankID text is empty.
    ''' </summary>
    Private Sub LoadBankList()
        Try

            Dim ab As ArrayList
            Dim items As ArrayList
            Dim tam As EntityTier.BankEntity
            Dim item As ObjectForListBox
            ab = BussinessTier.BankBus.GetListArr()
            Dim abNew As New ArrayList
            items = New ArrayList
            For Each tam In ab
                item = New ObjectForListBox(tam.ID, tam.ID & strSeparator & tam.Name)
                items.Add(item)
            Next
            Me.txtBankID.ValueMember = g.ax(736420035)
            Me.txtBankID.DisplayMember = g.ax(736420021)
            Me.txtBankID.SetArrSoucre = items
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region
End Class
