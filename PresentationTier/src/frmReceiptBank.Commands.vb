' Lets the user browse, add, edit, delete and print bank receipt records for one month and store.
' Selecting a row in lsv loads that record into the detail controls through loadInfo. btnAdd and
' btnEdit move mState from mXEM to mSINH or mSUA; a second btnEdit click validates with
' IsValidUserReceiptBank and writes with Save, and btnExit either closes the form or cancels.
' mState, mCurrentID and mSelectedIndex tie the detail panel to its list row. An edit is written
' as a new record with a new ID that keeps the old RootID, so a row's ID changes after every edit.
Imports System.Windows.Forms.ListView
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports UserCtr
Partial Public Class frmReceiptBank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one of mXEM, mSINH or mSUA and decides what btnEdit, btnExit and list selection do; it
    ''' starts in mXEM (viewing).
    ''' </summary>
    Private mState As String = mXEM
    ''' <summary>
    ''' ID of the record in the detail panel; emptied when the store or month changes and replaced
    ''' by the newly written ID after every save.
    ''' </summary>
    Private mCurrentID As String
    Private mSelectedIndex As Integer
    ''' <summary>
    ''' Leading part of every receipt number built in btnAdd_Click and IsValidUserReceiptBank.
    ''' </summary>
    Private mNumberPrefix As String
    ''' <summary>
    ''' The Vietnamese/English caption pairs are passed to mSetCaptionForButton: btnEdit switches
    ''' between Edit and Save, btnExit between Exit and Cancel, as mState changes.
    ''' </summary>
    Private mCaptionEditVN As String
    Private mCaptionEditEN As String
    Private mCaptionSaveVN As String
    Private mCaptionSaveEN As String
    Private mCaptionExitVN As String
    Private mCaptionExitEN As String
    Private mCaptionCancelVN As String
    Private mCaptionCancelEN As String
    ''' <summary>
    ''' Joins the parts of receipt numbers, export combo labels and customer lookup entries.
    ''' </summary>
    Private mSeparator As String
    ''' <summary>
    ''' Reads the record by key and returns silently if there is none; otherwise sets the type radio
    ''' and its object list, then fills the text fields. Any exception is shown by mShowException
    ''' and leaves the fields partly filled.
    ''' </summary>
    Public Sub loadInfo(ByVal id As String)
        Dim k As ReceiptBankEntity
        Try
            k = ReceiptBankBus.GetItemByKey(id)
            If k Is Nothing Then
                Exit Sub
            End If
            ' Codes are 1 customer, 2 employee, 3 vendor, 4 income, 5 cash to bank and 6 other;
            ' any other value leaves the radios unchanged. Save writes the same codes, so both
            ' mappings must change together.
            If k.ReceiptBankType = 1 Then
                radCustomer.Checked = True
                cboIncome.Enabled = False
                cboIncome.SelectedIndex = -1
                Call loadExportInfo()
            ElseIf k.ReceiptBankType = 2 Then
                radEmployee.Checked = True
                cboIncome.Enabled = False
                cboIncome.SelectedIndex = -1
                Call LoadEmployeeList()
            ElseIf k.ReceiptBankType = 3 Then
                radVendor.Checked = True
                cboIncome.Enabled = False
                cboIncome.SelectedIndex = -1
                Call LoadVendorList()
            ElseIf k.ReceiptBankType = 4 Then
                ' Only type 4 selects an income item from the record and does not change
                ' cboIncome.Enabled; every other type clears the selection with index -1 and
                ' disables the combo.
                radIncome.Checked = True
                cboIncome.SelectedValue = k.IncomeID
            ElseIf k.ReceiptBankType = 5 Then
                radCashToBank.Checked = True
                cboIncome.Enabled = False
                cboIncome.SelectedIndex = -1
            ElseIf k.ReceiptBankType = 6 Then
                radOther.Checked = True
                cboIncome.Enabled = False
                cboIncome.SelectedIndex = -1
            End If
            txtNumber.Text = k.Number
            dtpDate.Value = k.Date
            txtObjectName.Text = k.ObjectName
            txtObjectAddress.Text = k.ObjectAddress
            txtDescription.Text = k.Description
            txtDoccument.Text = k.Doccument
            ' Numeric and ID values are shown through CStr without formatting.
            txtAmount.Text = CStr(k.Amount)
            txtObjectID.Text = CStr(k.ObjectID)
            txtBankID.Text = CStr(k.BankID)
            txtBankName.Text = CStr(k.BankName)
            Dim sentry As ExportEntity
            ' A record without an export clears the export combo selection.
            If k.ExportID = String.Empty Then
                cboExport.SelectedValue = String.Empty
            Else
                ' A combo can only select a value that is in its data source, so when the record's
                ' export is not in the current list, an entry is built from the export and
                ' appended before selecting it.
                sentry = ExportBus.GetItemByKey(k.ExportID)
                Dim mlist As ArrayList
                mlist = cboExport.DataSource
                Dim mitem As ObjectForComboBox
                mitem = New ObjectForComboBox
                Dim mNeedAdd As Boolean
                mNeedAdd = True
                ' Linear search on ValueMember; the loop overwrites the mitem created above, and
                ' mNeedAdd stays True only when no entry matches.
                For Each mitem In mlist
                    If mitem.ValueMember = k.ExportID Then
                        mNeedAdd = False
                        Exit For
                    End If
                Next
                If mNeedAdd Then
                    mitem = New ObjectForComboBox
                    mitem.ValueMember = sentry.ID
                    ' Label is the sign, number, date and customer joined by mSeparator. For
                    ' example, with mSeparator " - ", sign "XK", number "001" and 5 March 2024 it
                    ' reads "Số phiếu xuất kho: XK - 001 - Ngày 05/03/2024 - " followed by the
                    ' customer name. The English text is identical.
                    mitem.TextVN = "Số phiếu xuất kho: " & sentry.Sign & mSeparator & sentry.Number & mSeparator & "Ngày " & sentry.Date.ToString("dd/MM/yyyy") & mSeparator & sentry.CustomerName
                    mitem.TextEN = "Số phiếu xuất kho: " & sentry.Sign & mSeparator & sentry.Number & mSeparator & "Ngày " & sentry.Date.ToString("dd/MM/yyyy") & mSeparator & sentry.CustomerName
                    mlist.Add(mitem)
                    ' Rebinds cboExport to the extended list so the new entry becomes selectable.
                    mLoadComboBox(cboExport, mlist, "ValueMember", "TextVN", "TextEN")
                End If
                cboExport.SelectedValue = k.ExportID & String.Empty
            End If
            ' A record with no StoreID leaves lblStoreName_value with whatever text it already
            ' had.
            If k.StoreID = String.Empty Then
                Exit Sub
            Else
                lblStoreName_value.Text = StoreBus.GetItemByKey(k.StoreID).Name
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub lvwReceiptBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        ' Selection changes load a record only when mState equals mXEM, so clicking the list during
        ' add or edit does not overwrite what is being typed.
        If mState <> mXEM Then
            Exit Sub
        End If
        Dim id As String
        Dim k As ListViewItem
        id = String.Empty
        ' Only the first selected row is used. mSelectedIndex remembers its position so Save and delete can
        ' update or remove that row.
        For Each k In lsv.SelectedItems
            id = k.SubItems(0).Text & String.Empty
            mSelectedIndex = k.Index
            Exit For
        Next
        If id = String.Empty Then
            Exit Sub
        End If
        mCurrentID = id
        loadInfo(id)
    End Sub
    ''' <summary>
    ''' Enters add mode, clears the detail panel and turns btnEdit into Save and btnExit into Cancel
    ''' before proposing a new number.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mState = mSINH
        SetDisplayButtons(mState)
        ClearDetail()

        dtpDate.Focus()
        mSetCaptionForButton(btnEdit, mCaptionSaveVN, mCaptionSaveEN)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, mCaptionCancelVN, mCaptionCancelEN)
        mSetIconButton(btnExit, 2)
        ' The number is mNumberPrefix, then strHistoryStoreSign and mSeparator when it is not empty, then the date as yyMM, then
        ' the next sequence. For example, mNumberPrefix "PT" with an empty strHistoryStoreSign gives "PT" + "2403" +
        ' sequence. The sequence is counted from the month and year fields, not from dtpDate.
        txtNumber.Text = CStr(mNumberPrefix & IIf(strHistoryStoreSign = String.Empty, String.Empty, strHistoryStoreSign & mSeparator) & dtpDate.Value.ToString("yyMM").Replace("/", String.Empty) & ReceiptBankBus.GetNewNumberReceiptBank(month, year, mStoreID))
    End Sub

    ''' <summary>
    ''' btnEdit has two roles: in view mode it starts an edit after the closed-day and store checks;
    ''' in add or edit mode it validates and saves.
    ''' </summary>
    Private Sub offSelectEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If mState = mXEM Then
            If lsv.Items.Count = 0 Then
                Exit Sub
            End If
            ' The closed-day check uses dtpDate, the date of the record loaded by loadInfo; when
            ' CloseDateBus returns Nothing for that date, editing is allowed.
            Dim closeDateEntity As CloseDateEntity
            closeDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not closeDateEntity Is Nothing Then
                If closeDateEntity.IsClosed = True Then
                    mShowMessage(String.Empty, String.Empty, "Ngày " & closeDateEntity.Date.ToString("dd/MM/yyyy") & " đã đóng sổ.", mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            ' A record created by another store cannot be edited; a missing StoreID becomes an
            ' empty string through the & String.Empty and is compared that way. With no current
            ' record the check is skipped.
            If mCurrentID <> String.Empty Then
                If ReceiptBankBus.GetItemByKey(mCurrentID).StoreID & String.Empty <> mStoreID Then
                    mShowMessage(String.Empty, String.Empty, "Bạn không thể sửa phiếu của cơ sở khác tạo ra.", mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            mState = mSUA
            SetDisplayButtons(mState)
            mSetCaptionForButton(btnEdit, mCaptionSaveVN, mCaptionSaveEN)
            mSetIconButton(btnEdit, 2)
            mSetCaptionForButton(btnExit, mCaptionCancelVN, mCaptionCancelEN)
            mSetIconButton(btnExit, 2)
            txtDescription.Focus()
            ' For cash-to-bank and income receipts the object ID box is read-only while editing.
            If radCashToBank.Checked Or radIncome.Checked Then
                txtObjectID.ReadOnly = True
            End If
        ElseIf mState = mSINH Or mState = mSUA Then
            ' Validation may replace txtNumber and set txtAmount to "0" before Save reads them.
            If Not IsValidUserReceiptBank() Then
                Exit Sub
            End If
            ' Save catches its own exceptions. After a failed save the form stays in mSINH or mSUA.
            If Not Save() Then Exit Sub
            ' Only after a successful save does the form return to view mode, restore the Edit and
            ' Exit captions and refresh the totals.
            mState = mXEM
            SetDisplayButtons(mState)
            mSetCaptionForButton(btnEdit, mCaptionEditVN, mCaptionEditEN)
            mSetIconButton(btnEdit, 1)
            mSetCaptionForButton(btnExit, mCaptionExitVN, mCaptionExitEN)
            mSetIconButton(btnExit, 1)
            ShowListTotal()
        End If
    End Sub

    ''' <summary>
    ''' btnExit closes the form in view mode and cancels an add or edit otherwise.
    ''' </summary>
    Private Sub closDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' mState is compared in upper case here and in Save.
        If mState.ToUpper = mXEM Then
            Me.Close()
        Else
            ' mState is set back to mXEM first so SetDisplayButtons shows the view-mode buttons.
            mState = mXEM
            ClearDetail()
            SetDisplayButtons(mState)

            ' Cancelling reloads mCurrentID to restore the values the edit replaced.
            loadInfo(mCurrentID)
            mSetCaptionForButton(btnEdit, mCaptionEditVN, mCaptionEditEN)
            mSetIconButton(btnEdit, 1)
            mSetCaptionForButton(btnExit, mCaptionExitVN, mCaptionExitEN)
            mSetIconButton(btnExit, 1)

        End If
    End Sub

    ''' <summary>
    ''' Runs the same closed-day and store-ownership checks as editing, then asks for confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then
            Exit Sub
        End If
        Dim closeDateEntity As CloseDateEntity
        closeDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not closeDateEntity Is Nothing Then
            If closeDateEntity.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, "Ngày " & closeDateEntity.Date.ToString("dd/MM/yyyy") & " đã đóng sổ.", mStrCaptionMessage)
                Exit Sub
            End If
        End If
        If mCurrentID <> String.Empty Then
            If ReceiptBankBus.GetItemByKey(mCurrentID).StoreID & String.Empty <> mStoreID Then
                mShowMessage(String.Empty, String.Empty, "Bạn không thể xoá phiếu của cơ sở khác tạo ra.", mStrCaptionMessage)
                Exit Sub
            End If
        End If
        If mShowMessage(mTitleDelete, mDescriptionDelete, "Bạn có chắc muốn xoá phiếu " & txtNumber.Text & " này không?", mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            ClearDetail()
            ' Deleting only changes the record's status to DA_XOA through UpdateStatus; the row is
            ' then removed from the list.
            ReceiptBankBus.UpdateStatus(mCurrentID, LEntityStatus.DA_XOA)
            ' mSelectedIndex can point past the end if the list has been reloaded since it was set, so the
            ' row is removed only while the index is still in range.
            If mSelectedIndex < lsv.Items.Count Then
                lsv.Items.RemoveAt(mSelectedIndex)
            End If
            ' Selecting the first remaining row loads it through
            ' lvwReceiptBank_SelectedIndexChanged when the form is in view mode.
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                lsv.Items(0).Selected = True
            End If
            ' The count label shows the number of rows followed by "phiếu".
            lblCount.Text = lsv.Items.Count & " phiếu"
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Handles btnPrint and prints only when a record is current.
    ''' </summary>
    Private Sub btnReload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If mCurrentID <> String.Empty Then
            Call printReceiptBank()
        End If
    End Sub
    ''' <summary>
    ''' Opens frmPrintGeneral as a child of this form's MDI parent, passing ReceiptBankPrintKey as
    ''' both grid name and export ID, with the current record ID and dtpDate's date.
    ''' </summary>
    Private Sub printReceiptBank()
        Dim frm As frmPrintGeneral
        Dim mGridName As String
        mGridName = ReceiptBankPrintKey
        Dim mExportID As String
        mExportID = ReceiptBankPrintKey
        frm = New frmPrintGeneral(mGridName, mCurrentID, mExportID, dtpDate.Value.Date)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message, usually focuses
    ''' the offending control and returns False. The order is closed day, working period, bank,
    ''' object, income item, duplicate number and empty amount.
    ''' </summary>
    Private Function IsValidUserReceiptBank() As Boolean
        Dim closeDateEntity As CloseDateEntity

        closeDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not closeDateEntity Is Nothing Then
            If closeDateEntity.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, "Ngày " & closeDateEntity.Date.ToString("dd/MM/yyyy") & " đã đóng sổ.", mStrCaptionMessage)
                Return False
            End If
        End If

        ' The date must fall in the month and year chosen in dtpThang; for example, a period of
        ' March 2024 with dtpDate on 1 April 2024 fails.
        If dtpDate.Value.Month <> dtpThang.Value.Month Or dtpDate.Value.Year <> dtpThang.Value.Year Then
            mShowMessage(mTitleMessageWarning, String.Empty, "Ngày không thuộc kỳ làm viêc.", mStrCaptionMessage)
            dtpDate.Focus()
            Return False
        End If

        ' A bank must be chosen, which is detected through txtBankID being non-empty.
        If txtBankID.Text = String.Empty Then
            mShowMessage(mTitleMessageWarning, String.Empty, "Bạn phải chọn ngân hàng.", mStrCaptionMessage)
            txtBankID.Focus()
            Return False
        End If

        'Nếu là phiếu chi hoặc thu
        If ((radCustomer.Checked Or radVendor.Checked Or radEmployee.Checked) And txtObjectName.Text = String.Empty) And _
                (cboExport.SelectedValue & String.Empty = String.Empty) Then
            ' Reached when a customer, vendor or employee receipt has neither an object name nor a
            ' selected export; other types skip this check.
            mShowMessage(mTitleMessageWarning, mTitleMessageWarning, "Bạn phải chọn đối tượng là một khách hàng, một nhà cung cấp hoặc số phiếu xuất kho.", mStrCaptionMessage)
            txtObjectID.Focus()
            Return False
        End If
        ' Income receipts need an income item; the combo is dropped down to prompt for one.
        If radIncome.Checked And cboIncome.SelectedValue & String.Empty = String.Empty Then
            mShowMessage(mTitleMessageWarning, mTitleMessageWarning, "Bạn phải chọn một mục thu.", mStrCaptionMessage)
            cboIncome.Focus()
            cboIncome.DroppedDown = True
            Return False
        End If
        ' The duplicate check runs only when adding. A clash does not fail validation: a new
        ' number is generated and the checks go on, so Save uses the regenerated number.
        If mState = mSINH Then
            If ReceiptBankBus.IsExistNumber(txtNumber.Text, month, year, mStoreID) Then
                mShowMessage(mTitleMessageError, mTitleMessageWarning, "Đã tồn tại số  " & txtNumber.Text & " trong cơ sở dữ liệu.", mStrCaptionMessage)
                txtNumber.Text = mNumberPrefix & IIf(strHistoryStoreSign = String.Empty, String.Empty, strHistoryStoreSign & mSeparator) & dtpDate.Value.ToString("yyMM").Replace("/", String.Empty) & ReceiptBankBus.GetNewNumberReceiptBank(month, year, mStoreID)
            End If
        End If
        ' An empty amount becomes "0", so Save passes "0" to mGetNumBerSQL instead of an empty
        ' string.
        If txtAmount.Text = String.Empty Then
            txtAmount.Text = "0"
        End If


        Return True
    End Function


    ''' <summary>
    ''' Returns False after showing any exception, which keeps the form in add or edit mode. Adding
    ''' inserts a new row at the top of the list; editing writes a new version and updates the
    ''' selected row.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            If mState.ToUpper = mSINH Then
                Dim r As ReceiptBankEntity
                r = New ReceiptBankEntity
                With r
                    ' A new record is its own RootID, so it starts a new version chain that later
                    ' edits extend.
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = txtDescription.Text
                    .Doccument = txtDoccument.Text
                    .Number = txtNumber.Text
                    .RootID = .ID
                    ' Every written version gets status 1; an edit sets earlier versions of the
                    ' same RootID to 2.
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .ObjectID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = mStoreID
                    .BankID = txtBankID.Text
                    .BankName = txtBankName.Text
                    .ExportID = cboExport.SelectedValue & String.Empty
                    If radCustomer.Checked Then
                        .ReceiptBankType = 1
                    ElseIf radEmployee.Checked Then
                        .ReceiptBankType = 2
                    ElseIf radVendor.Checked Then
                        .ReceiptBankType = 3
                    ElseIf radIncome.Checked Then
                        .ReceiptBankType = 4
                        .IncomeID = cboIncome.SelectedValue & String.Empty
                    ElseIf radCashToBank.Checked Then
                        .ReceiptBankType = 5
                    ElseIf radOther.Checked Then
                        .ReceiptBankType = 6
                    End If
                End With
                ReceiptBankBus.AddNew(r)
                Dim escreationdate As ListViewItem
                ' The array has seven slots, but only six are filled: ID, number, date text,
                ' object name, description and amount. Column 0 holds the ID that the selection
                ' handler reads back.
                Dim eadded(6) As String
                ' mCurrentID follows the saved record so print, cancel and edit act on it.
                mCurrentID = r.ID
                eadded(0) = mCurrentID
                eadded(1) = txtNumber.Text
                eadded(2) = dtpDate.Text
                eadded(3) = txtObjectName.Text
                eadded(4) = txtDescription.Text
                eadded(5) = txtAmount.Text
                escreationdate = New ListViewItem(eadded)
                ' The new row goes to the top and mSelectedIndex is set to 0, so an edit straight after this
                ' save updates this row.
                lsv.Items.Insert(0, escreationdate)
                mSelectedIndex = 0
                lblCount.Text = lsv.Items.Count & " phiếu"
            ElseIf mState.ToUpper = mSUA Then
                Dim r As ReceiptBankEntity
                ' An edit starts from the stored record, overwrites its fields from the form and
                ' gives it a new ID while keeping its RootID.
                r = ReceiptBankBus.GetItemByKey(mCurrentID)
                With r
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
                    .ObjectID = txtObjectName.Text
                    .ObjectID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = mStoreID
                    .BankID = txtBankID.Text
                    .BankName = txtBankName.Text
                    .ExportID = cboExport.SelectedValue & String.Empty
                    If radCustomer.Checked Then
                        .ReceiptBankType = 1
                    ElseIf radEmployee.Checked Then
                        .ReceiptBankType = 2
                    ElseIf radVendor.Checked Then
                        .ReceiptBankType = 3
                    ElseIf radIncome.Checked Then
                        .ReceiptBankType = 4
                        .IncomeID = cboIncome.SelectedValue & String.Empty
                    ElseIf radCashToBank.Checked Then
                        .ReceiptBankType = 5
                    ElseIf radOther.Checked Then
                        .ReceiptBankType = 6
                    End If
                End With
                ' This is called before AddNew, so the status 2 update runs while only the earlier
                ' versions of this RootID are stored.
                ReceiptBankBus.UpdateStatusByRootID(r.RootID, 2)
                ReceiptBankBus.AddNew(r)
                ' The row's ID column takes the new ID, so the next selection, print or cancel
                ' works on the latest version.
                mCurrentID = r.ID
                If mSelectedIndex < lsv.Items.Count Then
                    Dim item As ListViewItem
                    item = lsv.Items(mSelectedIndex)
                    item.SubItems(0).Text = r.ID
                    item.SubItems(1).Text = txtNumber.Text
                    item.SubItems(2).Text = dtpDate.Text
                    item.SubItems(3).Text = txtObjectName.Text
                    item.SubItems(4).Text = txtDescription.Text
                    item.SubItems(5).Text = txtAmount.Text
                End If
            End If
        Catch ex As Exception
            mShowException(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Enter or Down moves focus to the next control in tab order, including nested controls and
    ''' wrapping at the end; SuppressKeyPress keeps the key from reaching the current control.
    ''' </summary>
    Private Sub frmReceiptBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Runs when either the store combo or the period picker changes. Index 0 means no store filter
    ''' and is passed as an empty storeID. It clears the current record, stores the period and
    ''' refills the list.
    ''' </summary>
    Private Sub onChangeStore(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged, dtpThang.ValueChanged
        Dim storeID As String
        If cboStore.SelectedIndex = 0 Then
            storeID = String.Empty
        Else
            storeID = cboStore.SelectedValue & String.Empty
        End If
        Call SetDisplayButtons(mState)
        mCurrentID = String.Empty
        Call ClearDetail()
        ' These shared month and year fields are what btnAdd_Click and IsValidUserReceiptBank pass
        ' to ReceiptBankBus for numbering and duplicate checks.
        month = Me.dtpThang.Value.Month
        year = Me.dtpThang.Value.Year
        FillListView(dtpThang.Value.Month, dtpThang.Value.Year, storeID)
    End Sub
    ''' <summary>
    ''' Fills txtObjectID's lookup list with the customers returned for mUserID; any exception is
    ''' shown and the list is left as it was.
    ''' </summary>
    Private Sub loadExportInfo()
        Try
            Dim elistEntity As ArrayList
            elistEntity = CustomerBus.GetListArrByUserID(mUserID)
            Dim agregateEntity As CustomerEntity
            Dim asmallEntity As ObjectForListBox
            Dim areceiveEntity As ArrayList
            areceiveEntity = New ArrayList
            Dim adataSources As ArrayList
            adataSources = New ArrayList
            For Each agregateEntity In elistEntity
                ' Each entry shows the ID and name joined by mSeparator, with the ID as the value.
                asmallEntity = New ObjectForListBox(agregateEntity.ID, agregateEntity.ID & mSeparator & agregateEntity.Name)
                adataSources.Add(asmallEntity)
            Next
            txtObjectID.ValueMember = "ID"
            txtObjectID.DisplayMember = "name"
            txtObjectID.SetArrSoucre = adataSources
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
End Class
