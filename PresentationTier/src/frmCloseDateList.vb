' Maintains the list of closing dates. A list view shows each stored date and whether it is
' closed, and the date picker and checkbox edit one record at a time through CloseDateBus. The
' form runs in one of three modes held in valueMode: View, Add or Edit. ViewMode enables the
' controls for the current mode, and btnEdit and btnExit change role with it, acting as Edit and
' Exit in View and as Save and Cancel in Add or Edit. Selecting a row in View mode records its
' index and key and loads its record into the inputs; Save, Cancel and Delete all depend on those
' two values.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Public Class frmCloseDateList

    ''' <summary>
    ''' Current mode, which every handler branches on; ShowDetailInfo ignores selection changes
    ''' unless it equals CommandID.View.
    ''' </summary>
    Private valueMode As String = CommandID.View
    ''' <summary>
    ''' Key of the working row as a short date string, set by ShowDetailInfo or by a save in Add
    ''' mode; Cancel reloads the inputs from it.
    ''' </summary>
    Private valueKey As String = String.Empty
    ''' <summary>
    ''' Index in lsvList of the working row; Edit save, Delete and Cancel address the row through
    ''' it, so it must stay in step with the list.
    ''' </summary>
    Private indexSelected As Integer
    ''' <summary>
    ''' These pairs are handed to mSetCaptionForButton: the first two when btnEdit returns to its
    ''' View role, the next two when it becomes Save, and the last two pairs for btnExit in its
    ''' Cancel and Exit roles.
    ''' </summary>
    Private valueDeleted As String = "EditCaption"
    Private valueReadOK As String = "EditText"
    Private valueReadCancel As String = "SaveCaption"
    Private valueApprovedOK As String = "SaveText"
    Private valueApprovedCancel As String = "ExitCaption"
    Private valueButtonReadCancel As String = "ExitText"
    Private valueButtonReadOK As String = "CancelCaption"
    Private valueButtonApprovedOK As String = "CancelText"
    Private ColorOdd As Color = Color.WhiteSmoke
    Private ColorEven As Color = Color.White
    ''' <summary>
    ''' Entries for cboSearch; LoadComboBoxSearch appends to it without clearing, so it is filled
    ''' once at load.
    ''' </summary>
    Private arrObjectForComboBox As New ArrayList
    ''' <summary>
    ''' Set to False while mLoadComboBox fills cboSearch and to True afterwards.
    ''' </summary>
    Private ComboBoxBusyFlag As Boolean = False
    ''' <summary>
    ''' Passed to mSetRightForm and mSetButtonContainerEnableChanged; the parameterless constructor
    ''' leaves it Nothing.
    ''' </summary>
    Private itemID As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' This On Event will close this form when press ESCAPE key
        mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal _itemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' This On Event will close this form when press ESCAPE key
        mCloseOnEscape(Me)
        itemID = _itemID
    End Sub

#Region "Form's Events"
    Private Sub frmPositionList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mSetRightForm(Me, itemID)
        ' The function used to set title for control
        Call mFillTitleControl(Me, mStrLang)
        ' The list must be filled before the first row is selected below.
        Call ViewMode(valueMode)
        Call LoadListView()
        Call LoadComboBoxSearch()
        ' Select the first row in listview when loading
        If lsvList.Items.Count > 0 Then
            ' Selecting row 0 raises SelectedIndexChanged, and because valueMode starts as View,
            ' ShowDetailInfo loads that record and sets indexSelected and valueKey.
            lsvList.Focus()
            lsvList.Items(0).Focused = True
            lsvList.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' The mode is compared in upper case against the CommandID constants; an unmatched mode
    ''' changes no control here.
    ''' </summary>
    Private Sub ViewMode(ByVal _valueMode As String)
        Select Case _valueMode.ToUpper
            Case CommandID.View
                Me.dtpDate.Enabled = False
                Me.chkIsClosed.Enabled = False
                Me.btnAdd.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = True
            Case CommandID.Add
                Me.dtpDate.Enabled = True
                Me.chkIsClosed.Enabled = True
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                ' btnEdit stays enabled in every mode because it doubles as the Save button.
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False
            Case CommandID.Edit
                ' The date is locked in Edit mode because the record is identified by its date,
                ' and the Update built in btnEdit_WriteClick takes its key from dtpDate.
                Me.dtpDate.Enabled = False
                Me.chkIsClosed.Enabled = True
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False
        End Select
        ' Runs after the per-mode flags, so its result is applied on top of them.
        Call mSetButtonContainerEnableChanged(panRight, itemID)
    End Sub

    Private Sub LoadListView()
        '' ## show data into listview
        Me.lsvList.Items.Clear()
        Dim dtCloseDate As ArrayList = CloseDateBus.GetListArr
        Dim indexRow As Integer

        For Each aCloseDate As CloseDateEntity In dtCloseDate
            Dim aListItem As ListViewItem
            Dim itemValues(1) As String
            ' This format must match the one ShowDetailInfo passes to ParseExact, or selected rows
            ' will fail to parse.
            itemValues(0) = aCloseDate.Date.ToString("dd/MM/yyyy")
            itemValues(1) = CStr(IIf(aCloseDate.IsClosed, "Có", "Không"))
            aListItem = New ListViewItem(itemValues)
            Me.lsvList.Items.Add(aListItem)
            ' Set color for row
            If indexRow Mod 2 = 0 Then
                ' indexRow starts at 0, so rows 0, 2 and 4 are White and rows 1 and 3 are
                ' AliceBlue; rows appended later by a save keep the default color.
                aListItem.BackColor = Color.White
            Else
                aListItem.BackColor = Color.AliceBlue
            End If
            indexRow += 1
        Next
        ' ###
    End Sub

    Private Sub LoadListView(ByVal dtCloseDate As ArrayList)
    End Sub
#End Region

#Region "Add ComboBox to Search"
    Private Sub LoadComboBoxSearch()
        Dim EstimateNameCode As New ObjectForComboBox(CommandID.GetDate, "Date", "Date")
        arrObjectForComboBox.Add(EstimateNameCode)
        EstimateNameCode = New ObjectForComboBox(CommandID.IsClosedDate, "IsClosed", "IsClosed")
        arrObjectForComboBox.Add(EstimateNameCode)

        ComboBoxBusyFlag = False

        ' Fills cboSearch from the two entries added above; the flag is lowered only for the
        ' duration of this call.
        mLoadComboBox(cboSearch, arrObjectForComboBox, CommandID.Name, "CodeOrg", "NameOrg")
        ComboBoxBusyFlag = True
    End Sub
#End Region

#Region "-TOOLSTRIP: Add, Edit, Cancel, Exit, Copy, Approve, Delete-------------------------------"
    ''' <summary>
    ''' Resets the inputs to today's date and unchecked; shared by Add, Cancel and Delete.
    ''' </summary>
    Private Sub btnAdd_Click()
        Me.dtpDate.Value = Now.Date
        Me.chkIsClosed.Checked = False
    End Sub

    ''' <summary>
    ''' Captions and icons are set to the Save/Cancel form here because the Add button does not go
    ''' through btnEdit_Click.
    ''' </summary>
    Private Sub btnAdd_AddClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        valueMode = CommandID.Add
        Call ViewMode(valueMode)
        ' Set caption & icon for button
        mSetCaptionForButton(btnEdit, valueReadCancel, valueApprovedOK)
        mSetIconButton(btnEdit, 2)
        Me.btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, valueButtonReadOK, valueButtonApprovedOK)
        mSetIconButton(btnExit, 2)
        Call btnAdd_Click()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' In View mode this enters Edit; in Add or Edit it acts as Save and returns to View.
        Select Case valueMode.ToUpper
            Case CommandID.View
                valueMode = CommandID.Edit
                Call ViewMode(valueMode)
                ' Set caption & icon for button
                mSetCaptionForButton(btnEdit, valueReadCancel, valueApprovedOK)
                mSetIconButton(btnEdit, 2)
                mSetCaptionForButton(btnExit, valueButtonReadOK, valueButtonApprovedOK)
                mSetIconButton(btnExit, 2)
            Case CommandID.Edit, CommandID.Add
                ' A False result leaves the form in its current mode with the inputs untouched.
                If Not CheckBeforeSave() Then
                    Exit Sub
                End If
                ' Must run before valueMode is reset, because btnEdit_WriteClick chooses insert or
                ' update from the mode.
                btnEdit_WriteClick()
                valueMode = CommandID.View
                Call ViewMode(valueMode)
                ' Set caption & icon for button
                mSetCaptionForButton(btnEdit, valueDeleted, valueReadOK)
                mSetIconButton(btnEdit, 1)
                mSetCaptionForButton(btnExit, valueApprovedCancel, valueButtonReadCancel)
                mSetIconButton(btnExit, 1)
        End Select
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case valueMode.ToUpper
            Case CommandID.View
                Me.Close()
            ' Cancel writes nothing; it returns to View and puts back the inputs of the row that
            ' was current before editing.
            Case CommandID.Edit, CommandID.Add
                valueMode = CommandID.View
                Call ViewMode(valueMode)
                ' Set caption & icon for button
                mSetCaptionForButton(btnEdit, valueDeleted, valueReadOK)
                mSetCaptionForButton(btnExit, valueApprovedCancel, valueButtonReadCancel)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                Call btnAdd_Click()
                ' valueKey is empty until a row has been selected or saved, in which case the
                ' inputs stay cleared.
                If IsDate(valueKey) Then
                    Call LoadSelectedItem(CDate(valueKey))
                End If
                If lsvList.Items.Count > 0 Then
                    lsvList.Focus()
                    ' Reselecting indexSelected assumes it is still within the list; a save or
                    ' delete updates it.
                    lsvList.Items(indexSelected).Focused = True
                    lsvList.Items(indexSelected).Selected = True
                End If
        End Select
    End Sub

    Private Sub LoadSelectedItem(ByVal aDate As Date)
        If Not IsDate(aDate) Then Exit Sub
        Dim aCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(aDate)
        ' If no record has this date, the inputs keep whatever they held.
        If aCloseDate Is Nothing Then Exit Sub
        Me.dtpDate.Value = aCloseDate.Date
        Me.chkIsClosed.Checked = aCloseDate.IsClosed
    End Sub

    Private Function CheckBeforeSave() As Boolean
        Select Case valueMode
            Case CommandID.Add

            Case CommandID.Edit

        End Select
        Return True
    End Function

    ''' <summary>
    ''' Builds the entity from the inputs and writes it through CloseDateBus, then mirrors the
    ''' change in the list without reloading it.
    ''' </summary>
    Private Sub btnEdit_WriteClick()
        Select Case valueMode.ToUpper
            Case CommandID.Add
                Dim dt As New CloseDateEntity
                With dt
                    ' .Date drops the time part so the stored key is a whole day.
                    .Date = dtpDate.Value.Date
                    .IsClosed = chkIsClosed.Checked
                End With
                CloseDateBus.AddNew(dt)
                ' The new row uses the same text format as LoadListView but gets no alternating
                ' color. With three rows already listed, it lands at index 3.
                Dim item As New ListViewItem(New String() {dt.Date.ToString("dd/MM/yyyy"), _
                CStr(IIf(dt.IsClosed, "Có", "Không"))})
                Me.lsvList.Items.Add(item)
                lsvList.Focus()
                ' The mode is still Add here, so this selection does not run ShowDetailInfo.
                ' indexSelected and valueKey (kept as ShowDetailInfo keeps it) are set to the new row here.
                indexSelected = lsvList.Items.Count - 1
                valueKey = dt.Date.ToShortDateString()
                lsvList.Items(lsvList.Items.Count - 1).Focused = True
                lsvList.Items(lsvList.Items.Count - 1).Selected = True

            Case CommandID.Edit
                Dim dt As New CloseDateEntity
                With dt
                    .Date = dtpDate.Value.Date
                    .IsClosed = chkIsClosed.Checked
                End With
                ' Since the date cannot change in Edit mode, it still identifies the record that
                ' was loaded.
                CloseDateBus.Update(dt)
                Dim item As ListViewItem = Me.lsvList.Items(indexSelected)
                ' Only the closed column needs refreshing, because the date column cannot have
                ' changed.
                item.SubItems(1).Text = CStr(IIf(dt.IsClosed, "Có", "Không"))
        End Select
    End Sub
#End Region

#Region "Search"
    Private Sub Search(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click

    End Sub

    ''' <summary>
    ''' Enter or Down moves focus forward and Up moves it back, wrapping at the ends.
    ''' SuppressKeyPress keeps the key from also reaching the current control.
    ''' </summary>
    Private Sub SearchByKeypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Select the next control, there are no need to press Tab to change focus
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            SelectNextControl(ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub SearchByEnterKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' After searching, the first row is selected so its details show.
        If e.KeyCode = Keys.Enter Then
            Call Search(sender, e)
            '-Select the first row in listview when searching
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items(0).Focused = True
                lsvList.Items(0).Selected = True
            End If
        End If
    End Sub

#End Region

#Region "Validate data"
    Private Sub CheckExist(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Validated
        ' Only an Add can create a duplicate, since the date is locked in Edit mode; the warning
        ' appears when a record for the picked day already exists.
        If valueMode.ToUpper = CommandID.Add Then
            Dim obj As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If obj IsNot Nothing Then
                mShowMessage(MessageCode.ExistData, mMessageToShow.tbrMess_0006, "Ngày chốt sổ này đã tồn tại.", mStrCaptionMessage)
            End If
        End If
    End Sub
#End Region

#Region "listview Events"
    Private Sub ShowDetailInfo(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvList.SelectedIndexChanged
        ' Get the value of the primarykey listview selected row
        If valueMode <> CommandID.View Then Exit Sub
        Dim aSelectItem As ListViewItem
        Dim key As String = String.Empty
        Dim objSelect As ListView.SelectedListViewItemCollection = lsvList.SelectedItems
        For Each aSelectItem In objSelect
            ' The row text is parsed back with the day-first format used when the row was built,
            ' then stored in the same short date form as btnEdit_WriteClick uses.
            key = Date.ParseExact(aSelectItem.SubItems(0).Text, "dd/MM/yyyy", Nothing).ToShortDateString()
            indexSelected = aSelectItem.Index
            Exit For
        Next
        ' The value of primary key be using to check the other infomation from the database
        ' That be shown
        If Not IsDate(key) Then Exit Sub
        ' Value dispaly item listview selected
        valueKey = key
        ' When the selection is cleared, key stays empty, so valueKey and indexSelected keep their
        ' previous values.
        LoadSelectedItem(CDate(key))
    End Sub
#End Region

#Region "User selected to delete a row item in table"
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim deleteORY As DialogResult
        ' Guards an empty list or a stale index: with no rows, 0 >= 0 exits before asking.
        If indexSelected >= lsvList.Items.Count Then Exit Sub
        deleteORY = mShowMessage(MessageCode.ConfirmData, mMessageToShow.tbrMess_0005, "Bạn có muốn xóa ngày chốt sổ này không?", mStrCaptionMessage)
        If deleteORY = DialogResult.Yes Then
            Dim dt As New CloseDateEntity
            ' The record to delete is keyed by the picker's date, which ShowDetailInfo loaded from
            ' the selected row.
            dt.Date = dtpDate.Value.Date
            CloseDateBus.Delete(dt)
            ' Removes the same row by index, so indexSelected must still point at the row whose
            ' date is in the picker.
            lsvList.Items.RemoveAt(indexSelected)
            Call btnAdd_Click()
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                ' Selecting row 0 lets ShowDetailInfo refill the inputs and reset indexSelected
                ' and valueKey.
                lsvList.Items(0).Focused = True
                lsvList.Items(0).Selected = True
            End If
        End If
    End Sub
#End Region

#Region "Shortcut key to search Deadline list"
    ''' <summary>
    ''' Enter in the search field list moves straight to the search text box.
    ''' </summary>
    Private Sub SearchByShortcutkey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtSearch.Focus()
        End If
    End Sub

    Private Sub btnAdd_AddShortKEY(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        ' Each shortcut forwards to its button handler only in the mode and enabled state where
        ' that button's click would do the same thing.
        If valueMode = CommandID.View And btnAdd.Enabled Then
            btnAdd_AddClick(sender, e)
        End If
    End Sub

    Private Sub btnEdit_EditShortKEY(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If valueMode = CommandID.View And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub btnDelete_DeleteShortKEY(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If valueMode = CommandID.View And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub btnEdit_SaveShortKEY(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Save and Cancel share their handlers with Edit and Exit; checking that the mode is not
        ' View here is what selects their Save and Cancel branches.
        If valueMode <> CommandID.View And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub btnExit_CancelShortKEY(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If valueMode <> CommandID.View And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub btnExit_ExitShortKEY(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If valueMode = CommandID.View And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub
#End Region

End Class
