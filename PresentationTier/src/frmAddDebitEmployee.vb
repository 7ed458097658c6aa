' Runs a Windows Forms screen for employee debit vouchers: it lists the vouchers of one month and
' lets the user view, add, edit, delete and print them. Picking a month in dtpThang reloads the
' list in lsv. Selecting a row fills the detail fields through loadInfo. Add and Edit change
' _action, and loadForm then locks or unlocks the controls for that mode. In add and edit modes
' btnEdit acts as Save, running checkInputData and then save, and btnExit acts as Cancel. The
' handlers share state through _action, _itemIDSelected, _number, _month and _year, and a
' closed-book date or month blocks changes at several points.
Imports EntityTier
Imports BussinessTier
Imports UserCtr

Public Class frmAddDebitEmployee
    ''' <summary>
    ''' Current mode, compared against mCommandView, mCommandAdd and mCommandEdit; it decides what
    ''' loadForm enables and whether btnEdit and btnExit mean Edit/Exit or Save/Cancel.
    ''' </summary>
    Private _action As String = SMmodule.SMmodule.mCommandView
    ''' <summary>
    ''' ID of the record in the detail panel; empty means none, and it is cleared on a month change
    ''' and when delete empties the list.
    ''' </summary>
    Private _itemIDSelected As String = String.Empty
    ''' <summary>
    ''' Index in lsv of the selected row, used by delete and edit to find the row to change; save
    ''' sets it to 0 after an add because the new row is inserted at the top.
    ''' </summary>
    Private _number As Integer
    ''' <summary>
    ''' Written by save and read by btnEdit_Click, so a failed save keeps the form in add or edit
    ''' mode.
    ''' </summary>
    Private _saveOk As Boolean

    ''' <summary>
    ''' First segment of a generated voucher number, followed by "_prefix_" when _prefix is set,
    ''' then the date with slashes removed, then the next number from AddDebitEmployeeBus; with an
    ''' empty _prefix it is "PCL_" plus date text plus number.
    ''' </summary>
    Private _strNumberPrefix As String = "PCL_"
    ''' <summary>
    ''' Store sign, filled in Load only when the store config value equals "Them"; otherwise it
    ''' stays empty and the number has no store segment.
    ''' </summary>
    Private _prefix As String = String.Empty

    'Button captions
    Private _captionEditVN As String = "Sửa"
    ''' <summary>
    ''' Captions come in Vietnamese/English pairs for mSetCaptionForButton; btnEdit switches between
    ''' Edit and Save, and btnExit between Exit and Cancel.
    ''' </summary>
    Private _captionEditEN As String = "Edit"
    Private _captionSaveVN As String = "Ghi"
    Private _captionSaveEN As String = "Save"
    Private _captionExitVN As String = "Thoát"
    Private _captionExitEN As String = "Exit"
    Private _captionCancelVN As String = "Hủy"
    Private _captionCancelEN As String = "Cancel"

    'History
    Public strHistory As String = String.Empty

    'Datetime
    Private _month As Integer
    ''' <summary>
    ''' Month and year being browsed, copied from dtpThang; they feed the default detail date, the
    ''' next voucher number and the duplicate-number check.
    ''' </summary>
    Private _year As Integer

    ''' <summary>
    ''' Goes between employee ID and name in the combo text built by fillObjectCode.
    ''' </summary>
    Private _separateCharacter As String = " - "

    'Color
    Dim ReadOnlyControlChild As Color = Color.WhiteSmoke
    ''' <summary>
    ''' WhiteSmoke marks read-only fields in view mode, and White marks editable fields in add and
    ''' edit modes.
    ''' </summary>
    Dim EnableControlChild As Color = Color.White

    ''' <summary>
    ''' Passed to the permission call in loadForm; only the second constructor sets it, so the
    ''' parameterless one leaves it Nothing.
    ''' </summary>
    Private _menuItemID As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SMmodule.SMmodule.mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Same setup as the default constructor, and also keeps the menu item ID used for button
    ''' permissions.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SMmodule.SMmodule.mCloseOnEscape(Me)
        _menuItemID = _itemID
    End Sub

#Region "Events"

    ''' <summary>
    ''' Order matters here: store name and prefix come first, then the employee combo, then
    ''' _month/_year are read from dtpThang before it is reset to the first day of the current
    ''' month. If that reset changes the value, dtpThang_ValueChanged runs, refreshing _month,
    ''' _year, the form state and the list before the explicit load below.
    ''' </summary>
    Private Sub frmAddDebitEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Get font and language
        SMmodule.SMmodule.mFillTitleControl(Me, SMmodule.SMmodule.mStrLang)

        'Hien Ten Cua hang
        If SMmodule.SMmodule.mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(SMmodule.SMmodule.mStoreID).Name

            ' Appending String.Empty turns a Nothing value into an empty string, so a missing
            ' config value simply compares as not "Them".
            If ConfigBus.GetItemByKey(SMmodule.SMmodule.TYPE_STORE_CONFIG_ID).Value & String.Empty = "Them" Then
                Me._prefix = StoreBus.GetItemByKey(SMmodule.SMmodule.mStoreID).Sign & String.Empty
            Else
                Me._prefix = String.Empty
            End If
        End If

        'load employee list
        Me.fillObjectCode()

        Me._month = dtpThang.Value.Month
        Me._year = dtpThang.Value.Year

        ' Day 1 of the current month keeps the picker on a valid date in the browsed month.
        dtpThang.Value = New DateTime(Now.Year, Now.Month, 1)

        'load listview by month & year
        Call loadAddDebitEmployeeList(Me._month, Me._year)

        'init Shortkey MenuStrip 
        cMenuShortKey.Visible = False
        ' The shortcut menu is attached to the form but kept hidden and fully transparent; its
        ' items forward to the button handlers further down.
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' Clears every detail field and resets dtpDate to the default date that
    ''' mStrDefaultDateByMonthYear gives for _month/_year; it leaves _itemIDSelected alone.
    ''' </summary>
    Private Sub loadDetaiInfoForm()

        txtObjectAddress.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtDoccument.Text = String.Empty
        txtDescription.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtAmount.Text = String.Empty
        dtpDate.Value = CDate(SMmodule.SMmodule.mStrDefaultDateByMonthYear(Me._month, Me._year))
    End Sub

    ''' <summary>
    ''' Sets read-only, enabled and color state for the mode first, then applies permissions, then
    ''' the history flag, then the closed-book month, so the later steps can only disable further.
    ''' txtNumber is made read-only in view mode and never reopened, so the generated number can't
    ''' be typed over. btnEdit stays enabled in add and edit because it serves as Save.
    ''' </summary>
    Private Sub loadForm(ByVal action As String)

        If action.ToUpper = SMmodule.SMmodule.mCommandView Then

            txtObjectAddress.ReadOnly = True
            txtObjectID.ReadOnly = True
            txtObjectName.ReadOnly = True
            txtDoccument.ReadOnly = True
            txtDescription.ReadOnly = True
            txtNumber.ReadOnly = True
            txtAmount.ReadOnly = True

            dtpDate.Enabled = False
            dtpThang.Enabled = True

            btnPrint.Enabled = True
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True

            txtObjectAddress.BackColor = ReadOnlyControlChild
            txtObjectName.BackColor = ReadOnlyControlChild
            txtDoccument.BackColor = ReadOnlyControlChild
            txtDescription.BackColor = ReadOnlyControlChild
            txtNumber.BackColor = ReadOnlyControlChild
            txtAmount.BackColor = ReadOnlyControlChild
            txtObjectID.BackColor = ReadOnlyControlChild

        ElseIf action.ToUpper = SMmodule.SMmodule.mCommandAdd Then

            'Enable
            txtObjectAddress.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtAmount.ReadOnly = False

            dtpDate.Enabled = True
            ' Locking the month picker while editing stops a month change from reloading the list
            ' and clearing the selection halfway through an entry.
            dtpThang.Enabled = False

            btnPrint.Enabled = False
            btnAdd.Enabled = False
            btnDelete.Enabled = False

            txtObjectAddress.BackColor = EnableControlChild
            txtObjectName.BackColor = EnableControlChild
            txtDoccument.BackColor = EnableControlChild
            txtDescription.BackColor = EnableControlChild
            txtAmount.BackColor = EnableControlChild
            txtObjectID.BackColor = EnableControlChild

        ElseIf action.ToUpper = SMmodule.SMmodule.mCommandEdit Then

            'Enable
            txtObjectAddress.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtAmount.ReadOnly = False

            dtpDate.Enabled = True
            dtpThang.Enabled = False

            btnPrint.Enabled = False
            btnAdd.Enabled = False
            btnDelete.Enabled = False

            'Background Control
            txtObjectAddress.BackColor = EnableControlChild
            txtObjectName.BackColor = EnableControlChild
            txtDoccument.BackColor = EnableControlChild
            txtDescription.BackColor = EnableControlChild
            txtAmount.BackColor = EnableControlChild
            txtObjectID.BackColor = EnableControlChild

        End If

        'Permission for button
        Call SMmodule.SMmodule.mSetButtonContainerEnableChanged(panDetail, Me._menuItemID)


        ' A non-empty strHistory puts the form in a display-only state: the list is emptied and
        ' only Exit stays usable.
        If Me.strHistory <> String.Empty Then
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = False

            btnExit.Enabled = True
            btnPrint.Enabled = False

            dtpThang.Enabled = False
            lsv.Items.Clear()
        End If

        '' khoa cac chuc nang nhap lieu khi da chot
        If Not CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year) Is Nothing Then
            ' A CloseBook entry with Status True for the picked month disables Add, Delete and
            ' Edit; with no entry (Nothing) the buttons are left as they are.
            If CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year).Status = True Then
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter and Down move focus to the next control and Up to the previous one; SuppressKeyPress
    ''' keeps the key from reaching the text box. txtObjectID has its own handler because its arrow
    ''' keys also drive a dropdown.
    ''' </summary>
    Private Sub frmAddDebitEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown, txtDoccument.KeyDown, txtDescription.KeyDown, txtObjectAddress.KeyDown, txtObjectName.KeyDown, txtAmount.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lsv for the month, year and current user. Column 0 is the record ID, which the
    ''' selection, edit and delete code read back. String(6) makes seven slots, and the first six
    ''' are filled. On an exception the error is shown and the list keeps whatever rows were already
    ''' added.
    ''' </summary>
    Private Sub loadAddDebitEmployeeList(ByVal month As Integer, ByVal year As Integer)

        Dim itemLv As ListViewItem
        Dim item As String()
        Dim listAddDebitEmployee As ArrayList
        Dim addDebitEmployee As AddDebitEmployeeEntity
        Dim count As Integer

        Try
            Me.lsv.Items.Clear()

            ' In history mode the list stays empty.
            If Me.strHistory <> String.Empty Then Exit Sub

            listAddDebitEmployee = AddDebitEmployeeBus.ListByMonthYear(month, year, SMmodule.SMmodule.mUserID)

            For Each addDebitEmployee In listAddDebitEmployee
                item = New String(6) {}
                item(0) = addDebitEmployee.ID
                item(1) = addDebitEmployee.Number & String.Empty
                item(2) = addDebitEmployee.Date.ToString(SMmodule.SMmodule.mDateFormatPattern)
                item(3) = addDebitEmployee.ObjectName
                item(4) = addDebitEmployee.Description
                item(5) = SMmodule.SMmodule.mFormatNumber(addDebitEmployee.Amount)

                itemLv = New ListViewItem(item)
                Me.lsv.Items.Add(itemLv)
                ' count starts at 0, so the second, fourth and following even-numbered rows get
                ' AliceBlue banding.
                If count Mod 2 <> 0 Then
                    itemLv.BackColor = Color.AliceBlue
                End If
                count += 1
            Next

            If Me.lsv.Items.Count > 0 Then
                lsv.Focus()
                ' Selecting row 0 raises lsv_SelectedIndexChanged, which loads that record into
                ' the detail panel when in view mode.
                lsv.Items(0).Selected = True
            End If


            lblCount.Text = Me.lsv.Items.Count & " chứng từ"
        Catch ex As Exception
            SMmodule.SMmodule.mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fetches one record by ID and copies it into the detail fields; if nothing is found the
    ''' fields are left unchanged. It is called on row selection and on cancel. The store name label
    ''' changes only when the record has a store ID.
    ''' </summary>
    Public Sub loadInfo(ByVal id As String)

        Dim addDebitEmployee As AddDebitEmployeeEntity


        Try
            addDebitEmployee = AddDebitEmployeeBus.GetItemByKey(id)

            If addDebitEmployee Is Nothing Then Exit Sub

            With Me
                .txtNumber.Text = addDebitEmployee.Number
                .dtpDate.Value = addDebitEmployee.Date
                .txtObjectName.Text = addDebitEmployee.ObjectName
                .txtObjectAddress.Text = addDebitEmployee.ObjectAddress
                .txtDescription.Text = addDebitEmployee.Description
                .txtDoccument.Text = addDebitEmployee.Doccument
                .txtAmount.Text = addDebitEmployee.Amount
                .txtObjectID.Text = addDebitEmployee.ObjectID

                'hien thi ten cua hang
                If addDebitEmployee.StoreID <> String.Empty Then
                    Me.lblStoreName_value.Text = StoreBus.GetItemByKey(addDebitEmployee.StoreID).Name
                End If
            End With

        Catch ex As Exception
            SMmodule.SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only reacts in view mode so that selection changes during add or edit don't overwrite
    ''' entered data. It reads the ID from the first selected row and records its index. When the
    ''' selection is cleared itemID stays empty, so the details are not reloaded.
    ''' </summary>
    Private Sub lsv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        If Me._action <> SMmodule.SMmodule.mCommandView Then Exit Sub
        Dim itemID As String = String.Empty
        Dim item As ListViewItem

        With Me.lsv.SelectedItems
            For Each item In Me.lsv.SelectedItems
                itemID = item.SubItems(0).Text & String.Empty
                Me._number = item.Index
                Exit For
            Next
        End With

        If itemID <> String.Empty Then
            Me._itemIDSelected = itemID
            loadInfo(itemID)
        End If
    End Sub

    ''' <summary>
    ''' Switches to add mode, clears the detail fields, turns btnEdit into Save and btnExit into
    ''' Cancel, then builds the voucher number from prefix, store segment, date and the next number
    ''' for _month/_year and the store.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Me._action = SMmodule.SMmodule.mCommandAdd
        Me.loadForm(Me._action)
        Call Me.loadDetaiInfoForm()

        'hien thi ten cua hang
        If SMmodule.SMmodule.mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(SMmodule.SMmodule.mStoreID).Name
        End If

        ' Focus starts on the date, so leaving it triggers dtpDate_Validated, which checks the
        ' closed date and rebuilds the number.
        Me.dtpDate.Focus()


        'thiet lap cac button
        SMmodule.SMmodule.mSetCaptionForButton(btnEdit, _captionSaveVN, _captionSaveEN)
        SMmodule.SMmodule.mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True

        SMmodule.SMmodule.mSetCaptionForButton(btnExit, _captionCancelVN, _captionCancelEN)
        SMmodule.SMmodule.mSetIconButton(btnExit, 2)

        'hien thi phieu so
        txtNumber.Text = Me._strNumberPrefix & IIf(Me._prefix = String.Empty, String.Empty, (Me._prefix & "_")) & dtpDate.Value.ToString(SMmodule.SMmodule.mDateFormatPattern1).Replace(SMmodule.SMmodule.mStrSlash, String.Empty) & AddDebitEmployeeBus.GetNewNumberAddDebitEmployee(Me._month, Me._year, SMmodule.SMmodule.mStoreID)

    End Sub

    ''' <summary>
    ''' In view mode this starts an edit after closed-date and store checks. In add or edit mode it
    ''' validates and saves, then returns to view mode only if save succeeded.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Me._action = SMmodule.SMmodule.mCommandView Then
            If lsv.Items.Count = 0 Then Exit Sub
            ''thang da chot
            Dim closeDate As CloseDateEntity
            ' The check uses dtpDate, which in view mode holds the selected record's date.
            closeDate = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not closeDate Is Nothing Then
                If closeDate.IsClosed Then
                    SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, SMmodule._CLOSEBOOK_CONTENT1 & closeDate.Date.ToString(SMmodule.SMmodule.mDateFormatPattern) & SMmodule._CLOSEBOOK_CONTENT2, SMmodule.SMmodule.mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            If Me._itemIDSelected <> String.Empty Then
                ' Editing is allowed only when the record's store matches the current store or the
                ' record has no store. When no record is selected the check is skipped.
                If AddDebitEmployeeBus.GetItemByKey(Me._itemIDSelected).StoreID & String.Empty = SMmodule.SMmodule.mStoreID Or AddDebitEmployeeBus.GetItemByKey(Me._itemIDSelected).StoreID & String.Empty = String.Empty Then
                Else
                    SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, "Bạn không thể sửa chứng từ này vì thuộc cửa hàng khác.", SMmodule.SMmodule.mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            Me._action = SMmodule.SMmodule.mCommandEdit
            Me.loadForm(Me._action)

            'thiet lap cac button
            SMmodule.SMmodule.mSetCaptionForButton(btnEdit, _captionSaveVN, _captionSaveEN)
            SMmodule.SMmodule.mSetIconButton(btnEdit, 2)

            SMmodule.SMmodule.mSetCaptionForButton(btnExit, _captionCancelVN, _captionCancelEN)
            SMmodule.SMmodule.mSetIconButton(btnExit, 2)

            Me.dtpDate.Focus()

        ElseIf Me._action = SMmodule.SMmodule.mCommandAdd Or Me._action = SMmodule.SMmodule.mCommandEdit Then
            ' checkInputData can rewrite txtNumber (duplicate number) and txtAmount (empty becomes
            ' "0") before save reads them.
            If Me.checkInputData = True Then

                'save
                Call Me.save()
                ' On failure the form stays in add or edit mode with the user's input intact.
                If Not Me._saveOk Then Exit Sub

                Me._action = SMmodule.SMmodule.mCommandView
                Me.loadForm(Me._action)

                SMmodule.SMmodule.mSetCaptionForButton(btnEdit, _captionEditVN, _captionEditEN)
                SMmodule.SMmodule.mSetIconButton(btnEdit, 1)

                SMmodule.SMmodule.mSetCaptionForButton(btnExit, _captionExitVN, _captionExitEN)
                SMmodule.SMmodule.mSetIconButton(btnExit, 1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes by setting the record's status to DA_XOA rather than removing it, after the same
    ''' closed-date and store checks as editing. It then removes the row at _number and selects the
    ''' first remaining row, or clears the panel if none remain.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then Exit Sub
        ''thang da chot
        Dim closeDate As CloseDateEntity
        closeDate = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not closeDate Is Nothing Then
            If closeDate.IsClosed Then
                SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, SMmodule._CLOSEBOOK_CONTENT1 & closeDate.Date.ToString(SMmodule.SMmodule.mDateFormatPattern) & SMmodule._CLOSEBOOK_CONTENT2, SMmodule.SMmodule.mStrCaptionMessage)
                Exit Sub
            End If
        End If

        'kiem tra cua hang
        If Me._itemIDSelected <> String.Empty Then
            If AddDebitEmployeeBus.GetItemByKey(Me._itemIDSelected).StoreID & String.Empty = SMmodule.SMmodule.mStoreID Or AddDebitEmployeeBus.GetItemByKey(Me._itemIDSelected).StoreID & String.Empty = String.Empty Then
            Else
                SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, "Bạn không thể xóa chứng từ này vì thuộc cửa hàng khác.", SMmodule.SMmodule.mStrCaptionMessage)
                Exit Sub
            End If
        End If

        ' The confirmation text includes the voucher number; only Yes goes ahead.
        If SMmodule.SMmodule.mShowMessage("Hỏi", SMmodule.SMmodule.mCONST_YESNO, "Bạn có muốn xóa chứng từ này ra khỏi danh sách hay không ?" & Me.txtNumber.Text & Chr(13) & "Dữ liệu liên quan sẽ không còn.  Yes để xóa, No để bỏ qua.", SMmodule.SMmodule.mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            AddDebitEmployeeBus.UpdateStatus(Me._itemIDSelected, SMmodule.SMmodule.LEntityStatus.DA_XOA)

            'chuyen dong do
            If Me._number < Me.lsv.Items.Count Then
                Me.lsv.Items.RemoveAt(Me._number)
            End If

            If Me.lsv.Items.Count > 0 Then
                lsv.Focus()
                lsv.Items(0).Selected = True
            Else
                Me._itemIDSelected = String.Empty
                Call Me.loadDetaiInfoForm()
            End If


            lblCount.Text = Me.lsv.Items.Count & " chứng từ"

        End If
    End Sub

    ''' <summary>
    ''' Printing needs a selected record ID.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Me._itemIDSelected <> String.Empty Then
            printForm()

        End If
    End Sub

    ''' <summary>
    ''' In view mode this closes the form. Otherwise it cancels: it clears the fields, restores view
    ''' state, then reloads the selected record, so unsaved edits are thrown away.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If Me._action.ToUpper = SMmodule.SMmodule.mCommandView Then
            Me.Close()
        Else
            Me._action = SMmodule.SMmodule.mCommandView

            Call Me.loadDetaiInfoForm()
            Call Me.loadForm(Me._action)
            Call Me.loadInfo(Me._itemIDSelected)

            'thiet lap cac button
            SMmodule.SMmodule.mSetCaptionForButton(btnEdit, _captionEditVN, _captionEditEN)
            SMmodule.SMmodule.mSetIconButton(btnEdit, 1)

            SMmodule.SMmodule.mSetCaptionForButton(btnExit, _captionExitVN, _captionExitEN)
            SMmodule.SMmodule.mSetIconButton(btnExit, 1)
        End If
    End Sub

    ''' <summary>
    ''' For both date pickers Enter and Down move focus forward; Up is not handled here.
    ''' </summary>
    Private Sub dtpDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDate.KeyDown, dtpThang.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Re-runs loadForm so the closed-book check applies to the new month, drops the selection,
    ''' updates _month/_year, resets the details and reloads the list for the new month.
    ''' </summary>
    Private Sub dtpThang_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpThang.ValueChanged

        loadForm(Me._action)

        Me._itemIDSelected = String.Empty

        Me._month = dtpThang.Value.Month
        Me._year = dtpThang.Value.Year
        loadDetaiInfoForm()

        loadAddDebitEmployeeList(dtpThang.Value.Month, dtpThang.Value.Year)
    End Sub

    ''' <summary>
    ''' Builds the employee combo from every employee, with the ID as value and "ID - Name" as
    ''' display text. ValueMember and DisplayMember are set before the source is assigned. Errors
    ''' are shown and the combo keeps its old source.
    ''' </summary>
    Private Sub fillObjectCode()
        Dim lArrObject As ArrayList
        Dim objectEntity As EmployeeEntity
        Dim iObject As ObjectForListBox
        Dim lArrCombobox As ArrayList

        Try
            lArrObject = EmployeeBus.GetListArr()
            lArrCombobox = New ArrayList

            For Each objectEntity In lArrObject
                iObject = New ObjectForListBox(objectEntity.ID, objectEntity.ID & Me._separateCharacter & objectEntity.Name)

                lArrCombobox.Add(iObject)
            Next

            Me.txtObjectID.ValueMember = SMmodule.SMmodule.FID
            Me.txtObjectID.DisplayMember = SMmodule.SMmodule.FValues

            Me.txtObjectID.SetArrSoucre = lArrCombobox

        Catch ex As Exception
            SMmodule.SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Down and Up move focus only while the dropdown is closed, so the arrows can move within an
    ''' open list. F4 opens the employee list dialog and then reloads the combo, picking up
    ''' employees added there. F5 only reloads. Both are ignored in view mode.
    ''' </summary>
    Private Sub txtObjectID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObjectID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.Down And Me.txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.Up And Me.txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

        ElseIf e.KeyCode = Keys.F4 Then
            If Me._action = SMmodule.SMmodule.mCommandView Then
                Exit Sub

            End If

            Dim menu As MenuEntity
            ' The employee screen's menu entry is looked up by its command text; its itemID gives
            ' the dialog the same permission handling as this form.
            menu = MenuBus.GetItemByCommand("Nhan viên")
            Dim employeeListFrm As New frmEmployeeList(menu.itemID)
            SMmodule.SMmodule.mShowFromDialog(employeeListFrm)
            Call Me.fillObjectCode()

        ElseIf e.KeyCode = Keys.F5 Then
            If Me._action = SMmodule.SMmodule.mCommandView Then
                Exit Sub
            End If
            Call Me.fillObjectCode()
        End If
    End Sub

    ''' <summary>
    ''' After the user leaves the employee field, with its list closed and in add or edit mode, the
    ''' typed ID is resolved to the employee's name and address.
    ''' </summary>
    Private Sub txtObjectID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.Validated
        Try
            If Me.txtObjectID.blnShowList = True Then Exit Sub

            If Me._action = SMmodule.SMmodule.mCommandView Then Exit Sub


            Dim state As String = Me.txtObjectID.Text
            Call selectedItemCategory(state)

        Catch ex As Exception
            SMmodule.SMmodule.mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' An unknown ID clears txtObjectID but keeps the old name and address, so checkInputData then
    ''' rejects the empty ID.
    ''' </summary>
    Private Sub selectedItemCategory(ByVal objectID As String)

        Dim category As EmployeeEntity

        category = EmployeeBus.GetItemByKey(objectID)

        If Not category Is Nothing Then
            txtObjectName.Text = category.Name
            txtObjectAddress.Text = category.Address
        Else
            Me.txtObjectID.Text = String.Empty
        End If
    End Sub

    'menu
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        ' The shortcut items mirror the buttons: Add, Edit, Delete, Print and Exit work only in
        ' view mode, and Save and Cancel only in add or edit mode. Each also needs its button
        ' enabled, so permission and closed-book disabling apply here too.
        If Me._action = SMmodule.SMmodule.mCommandView And btnAdd.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If Me._action = SMmodule.SMmodule.mCommandView And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If Me._action = SMmodule.SMmodule.mCommandView And btnDelete.Enabled = True Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If Me._action = SMmodule.SMmodule.mCommandView And btnPrint.Enabled = True Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Me._action <> SMmodule.SMmodule.mCommandView And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Me._action <> SMmodule.SMmodule.mCommandView And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If Me._action = SMmodule.SMmodule.mCommandView And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' In add mode a closed date moves dtpDate forward one day and refocuses it. If the 10th is
    ''' closed it becomes the 11th, and the next validation checks again. The number is then rebuilt
    ''' because its date part may have changed. Edit mode skips all of this.
    ''' </summary>
    Private Sub dtpDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Validated
        If Me._action = SMmodule.SMmodule.mCommandAdd Then

            ''thang da chot
            Dim closeDate As CloseDateEntity
            closeDate = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not closeDate Is Nothing Then
                If closeDate.IsClosed Then
                    SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, SMmodule._CLOSEBOOK_CONTENT1 & closeDate.Date.ToString(SMmodule.SMmodule.mDateFormatPattern) & ". Hãy nhập chứng từ khác.", SMmodule.SMmodule.mStrCaptionMessage)
                    dtpDate.Value = dtpDate.Value.AddDays(1)
                    dtpDate.Focus()
                End If
            End If

            'hien thi phieu so
            txtNumber.Text = Me._strNumberPrefix & IIf(Me._prefix = String.Empty, String.Empty, (Me._prefix & "_")) & dtpDate.Value.ToString(SMmodule.SMmodule.mDateFormatPattern1).Replace(SMmodule.SMmodule.mStrSlash, String.Empty) & AddDebitEmployeeBus.GetNewNumberAddDebitEmployee(Me._month, Me._year, SMmodule.SMmodule.mStoreID)
        End If
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Add mode builds a new entity whose RootID equals its new ID, with status 1, server time,
    ''' current user and current store, then inserts a row at the top showing the entered text. Edit
    ''' mode reuses the stored entity with a new ID and the same RootID, marks the old record
    ''' LICH_SU and adds the new one, so each edit adds a version linked by RootID. Any exception
    ''' sets _saveOk to False.
    ''' </summary>
    Private Sub save()

        Dim itemList As String()
        Dim itemLv As ListViewItem
        Dim addDebitEmployee As AddDebitEmployeeEntity
        Dim addDebitEmployeeOld As AddDebitEmployeeEntity
        Dim itemLvOld As ListViewItem

        Me._saveOk = True
        Try

            If Me._action.ToUpper = SMmodule.SMmodule.mCommandAdd Then
                addDebitEmployee = New AddDebitEmployeeEntity
                With addDebitEmployee
                    .ID = SMmodule.SMmodule.mGetNewID()
                    .Amount = SMmodule.SMmodule.mGetNumBerSQL(txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = txtDescription.Text
                    .Doccument = txtDoccument.Text
                    .Number = txtNumber.Text
                    .RootID = .ID
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = SMmodule.SMmodule.mUserID
                    .ObjectID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = SMmodule.SMmodule.mStoreID
                End With

                AddDebitEmployeeBus.AddNew(addDebitEmployee)

                itemList = New String(6) {}
                Me._itemIDSelected = addDebitEmployee.ID

                itemList(0) = Me._itemIDSelected
                itemList(1) = txtNumber.Text
                itemList(2) = dtpDate.Text
                itemList(3) = txtObjectName.Text
                itemList(4) = txtDescription.Text
                itemList(5) = txtAmount.Text

                itemLv = New ListViewItem(itemList)
                Me.lsv.Items.Insert(0, itemLv)

                Me._number = 0

                lblCount.Text = Me.lsv.Items.Count & " chứng từ"

            ElseIf Me._action.ToUpper = SMmodule.SMmodule.mCommandEdit Then
                addDebitEmployeeOld = AddDebitEmployeeBus.GetItemByKey(Me._itemIDSelected)
                With addDebitEmployeeOld
                    ' RootID carries over unchanged, so every version of a voucher points back to
                    ' the first one.
                    .RootID = .RootID
                    .ID = SMmodule.SMmodule.mGetNewID()
                    .Amount = SMmodule.SMmodule.mGetNumBerSQL(txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = txtDescription.Text
                    .Doccument = txtDoccument.Text
                    .Number = txtNumber.Text
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = SMmodule.SMmodule.mUserID
                    .ObjectID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    ' An edited voucher keeps its original store, not the current one.
                    .StoreID = addDebitEmployeeOld.StoreID & String.Empty
                End With

                ''update old bill
                AddDebitEmployeeBus.UpdateStatus(Me._itemIDSelected, SMmodule.SMmodule.LEntityStatus.LICH_SU)

                ' The old record is marked history before the new version is added, and
                ' _itemIDSelected moves to the new ID so later edits, deletes and prints act on
                ' the current version.
                AddDebitEmployeeBus.AddNew(addDebitEmployeeOld)
                Me._itemIDSelected = addDebitEmployeeOld.ID

                'update listview
                If Me._number < Me.lsv.Items.Count Then
                    ' The existing row is updated in place, including the ID in column 0 that
                    ' selection and delete rely on.
                    itemLvOld = Me.lsv.Items(Me._number)
                    itemLvOld.SubItems(0).Text = addDebitEmployeeOld.ID
                    itemLvOld.SubItems(1).Text = txtNumber.Text
                    itemLvOld.SubItems(2).Text = dtpDate.Text
                    itemLvOld.SubItems(3).Text = txtObjectName.Text
                    itemLvOld.SubItems(4).Text = txtDescription.Text
                    itemLvOld.SubItems(5).Text = txtAmount.Text
                End If
            End If

        Catch ex As Exception
            ' Leaving _saveOk False keeps btnEdit_Click from switching back to view mode.
            Me._saveOk = False
            SMmodule.SMmodule.mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Opens frmPrintGeneral as an MDI child of this form's parent, passing "PCL" as caption and
    ''' stored procedure name together with the selected record ID and date.
    ''' </summary>
    Private Sub printForm()

        ''in bao cao nhan vien thanh toan
        Dim printFormCaption As String = "PCL"
        Dim printFormStoreProcedure As String = "PCL"

        Dim printGeneralForm As New frmPrintGeneral(printFormStoreProcedure, Me._itemIDSelected, printFormCaption, dtpDate.Value.Date)
        printGeneralForm.MdiParent = Me.ParentForm
        SMmodule.SMmodule.mShowForm(printGeneralForm)
    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure stops the save: closed date, required employee,
    ''' voucher date in the browsed month, then in add mode a duplicate number. A duplicate does not
    ''' block the save; the number is regenerated, the user is told, and True is returned. An empty
    ''' amount becomes "0".
    ''' </summary>
    Private Function checkInputData() As Boolean

        ''Neu ngay da chot thi khong cho luu
        Dim _closedDate As CloseDateEntity
        _closedDate = CloseDateBus.GetItemByKey(Me.dtpDate.Value.Date)

        If Not _closedDate Is Nothing Then
            If _closedDate.IsClosed Then
                SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, SMmodule._CLOSEBOOK_CONTENT1 & _closedDate.Date.ToString(SMmodule.SMmodule.mDateFormatPattern) & SMmodule._CLOSEBOOK_CONTENT4, SMmodule.SMmodule.mStrCaptionMessage)
                Return False
            End If
        End If

        If Me.txtObjectID.Text = String.Empty Then
            SMmodule.SMmodule.mShowMessage("Hỏi", "Nhập thiếu", "Bạn phải nhập đối tượng.", SMmodule.SMmodule.mStrCaptionMessage)
            Me.txtObjectID.Focus()
            Return False
        End If


        ' With dtpThang on month 3 of a year, a voucher dated in month 4, or in month 3 of another
        ' year, is rejected.
        If Me.dtpDate.Value.Month <> Me.dtpThang.Value.Month Or Me.dtpDate.Value.Year <> Me.dtpThang.Value.Year Then
            SMmodule.SMmodule.mShowMessage("Hỏi", "Nhập thiếu", "Ngày chứng từ phải thuộc tháng đang chọn. Hãy nhập ngày khác.", SMmodule.SMmodule.mStrCaptionMessage)
            dtpDate.Focus()
            Return False
        End If

        If Me._action = SMmodule.SMmodule.mCommandAdd Then
            ' _month/_year can stand in for dtpDate's month here because the check above has
            ' already made them match.
            If AddDebitEmployeeBus.IsExistNumber(Me.txtNumber.Text, Me._month, Me._year, SMmodule.SMmodule.mStoreID) Then
                SMmodule.SMmodule.mShowMessage("Có ý kiến", "Nhập trùng", "Phiếu số: " & Me.txtNumber.Text & ". Đã tồn tại. Để mã số phiếu mới.", SMmodule.SMmodule.mStrCaptionMessage)
                Me.txtNumber.Text = Me._strNumberPrefix & IIf(Me._prefix = String.Empty, String.Empty, (Me._prefix & "_")) & dtpDate.Value.ToString(SMmodule.SMmodule.mDateFormatPattern1).Replace(SMmodule.SMmodule.mStrSlash, String.Empty) & AddDebitEmployeeBus.GetNewNumberAddDebitEmployee(Me._month, Me._year, SMmodule.SMmodule.mStoreID)
            End If
        End If
        ' Filling in "0" gives save a numeric text to pass to mGetNumBerSQL.
        If Me.txtAmount.Text = String.Empty Then
            Me.txtAmount.Text = "0"
        End If
        Return True
    End Function

#End Region

End Class
