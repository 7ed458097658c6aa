' Maintains the income list in a form that switches among three status values: the one it starts
' in, the one btnAdd_Click sets, and the one btnEdit_Click sets for an existing row.
' _Change_Status applies each value to the text boxes and buttons, and the handlers read _iStatus
' to decide what a click means, so btnEdit saves and btnExit cancels while a row is being added or
' edited. Rows come from IncomeBus into lsvList. Selecting a row in the starting status fills the
' boxes through _GetDetailInfoFromID and records _ID and _Index, which cancel, save and delete
' then rely on. Shortcut menu items pass to the button handlers only when the status and that
' button's Enabled flag allow it.
Imports SMmodule
Imports BussinessTier
Imports EntityTier

Public Class frmIncomeList
    ''' <summary>
    ''' _iStatus holds the current status string and starts as the value that the shortcut handlers
    ''' and lsvList_SelectedIndexChanged compare with for the starting status; handlers overwrite it
    ''' before calling _Change_Status.
    ''' </summary>
    Dim _iStatus As String = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ")
    Dim _ID As String = String.Empty ' ID Selected
    Dim _Index As Integer ' Index row selected
    ''' <summary>
    ''' These caption and title pairs are passed to mSetCaptionForButton when btnEdit and btnExit
    ''' switch roles between the starting status and add or edit.
    ''' </summary>
    Dim _sCaptionAdd As String = g.ax(736423617)
    Dim _sTitleAdd As String = g.ax(736423600)
    Dim _sCaptionEdit As String = g.ax(736423596)
    Dim _sTitleEdit As String = g.ax(736423579)
    Dim _sCaptionExit As String = g.ax(736423575)
    Dim _sTitleExit As String = g.ax(736423556)
    Dim _sCaptionCancel As String = g.ax(736427594)
    Dim _sTitleCancel As String = g.ax(736422245)
    ''' <summary>
    ''' _cEnableBackColor (WhiteSmoke) is given to read-only boxes and _cDisableBackColor (White) to
    ''' editable ones in _Change_Status.
    ''' </summary>
    Dim _cEnableBackColor As Color = Color.WhiteSmoke
    Dim _cDisableBackColor As Color = Color.White
    ''' <summary>
    ''' _GetOtherInfo fills this with the two search options for cboSearch; each further call would
    ''' append another pair.
    ''' </summary>
    Dim _arlComboBox As ArrayList = New ArrayList
    Dim _bIsLoadCbo As Boolean = False
    Dim _IdSelected As String

    Public Sub New()
        ' This class is loadded by User control, it needs to IdSelected vairiable,
        ' So must to override this sub new function in here
        ' So Dont't call another sub new(_itemID)
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the item ID that is later handed to mSetRightForm and
    ''' mSetButtonContainerEnableChanged; the parameterless constructor leaves _IdSelected as
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        InitializeComponent()
        _IdSelected = _itemID
    End Sub


#Region "Forms Events:"

    ''' <summary>
    ''' Order matters: the status is set before the list is filled, so selecting the first row below
    ''' fires lsvList_SelectedIndexChanged in the starting status and loads that row's details into
    ''' the boxes.
    ''' </summary>
    Private Sub frmIncomeList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set rights:
        mSetRightForm(Me, _IdSelected)
        mFillTitleControl(Me, mStrLang)

        'Change status:
        _Change_Status(_iStatus)

        _GetListInfo()

        _GetOtherInfo()

        If lsvList.Items.Count > 0 Then
            lsvList.Focus()
            lsvList.Items(0).Focused = True
            lsvList.Items(0).Selected = True
        End If

    End Sub

    'Change_Status
    Private Sub _Change_Status(ByVal _iStatus As String)
        ' The parameter shadows the field, and its upper-cased value picks the case. A value
        ' matching none of the three leaves the controls as they are, though the shortcut keys
        ' below are still reassigned.
        Select Case _iStatus.ToUpper
            Case g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ")

                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtNote.ReadOnly = True

                txtID.BackColor = _cEnableBackColor
                txtName.BackColor = _cEnableBackColor
                txtNote.BackColor = _cEnableBackColor

                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True

            ' This is the status set by btnAdd_Click: every box is editable, and of the buttons
            ' only btnEdit (acting as save) and btnExit (acting as cancel) stay enabled.
            Case g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÁØØ")
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtNote.ReadOnly = False

                txtID.BackColor = _cDisableBackColor
                txtName.BackColor = _cDisableBackColor
                txtNote.BackColor = _cDisableBackColor

                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False

            ' This is the status set by btnEdit_Click for an existing row: txtID stays read-only
            ' so the key being updated cannot change, while name and note open for editing.
            Case g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÓ×Ò")

                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtNote.ReadOnly = False

                txtID.BackColor = _cEnableBackColor
                txtName.BackColor = _cDisableBackColor
                txtNote.BackColor = _cDisableBackColor

                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
        End Select
        'Assign short key by screen mode:
        mSetButtonContainerEnableChanged(Me.panRight, _IdSelected)
    End Sub

    'Get list of incomes then assign to listview
    Private Sub _GetListInfo()
        Dim _arlIncome As ArrayList
        Dim itmX As ListViewItem
        Dim iX As Integer = 0

        ' Rebuilds the whole list from IncomeBus.GetListArr with two columns, ID and name. Rows
        ' are shaded by iX Mod 2: index 0 White, 1 AliceBlue, 2 White and so on.
        lsvList.Items.Clear()
        _arlIncome = IncomeBus.GetListArr()

        For Each Income As IncomeEntity In _arlIncome
            ' Initial subitems:
            Dim SubItems(1) As String
            ' Add sub item into array:
            SubItems(0) = Income.ID
            SubItems(1) = Income.Name
            ' Initial listview item:
            itmX = New ListViewItem(SubItems)
            ' Add item into listview:
            lsvList.Items.Add(itmX)
            ' Assign color for every row:
            If iX Mod 2 = 0 Then
                itmX.BackColor = Color.White
            Else
                itmX.BackColor = Color.AliceBlue
            End If
            iX = iX + 1
        Next

    End Sub

    ''' <summary>
    ''' Fills the list from search results instead of the full list. Nothing clears the rows and
    ''' returns without touching the text boxes, while an empty list also clears the boxes so no
    ''' stale details remain.
    ''' </summary>
    Private Sub _GetListInfo(ByVal _arlIncome As ArrayList)
        Dim itmX As ListViewItem
        Dim iX As Integer = 0

        lsvList.Items.Clear()
        If _arlIncome Is Nothing Then
            Return
        End If

        For Each Income As IncomeEntity In _arlIncome
            ' Initial subitems:
            Dim SubItems(1) As String
            ' Add sub item into array:
            SubItems(0) = Income.ID
            SubItems(1) = Income.Name
            ' Initial listview item:
            itmX = New ListViewItem(SubItems)
            ' Add item into listview:
            lsvList.Items.Add(itmX)
            ' Assign color for every row:
            If iX Mod 2 = 0 Then
                itmX.BackColor = Color.White
            Else
                itmX.BackColor = Color.AliceBlue
            End If
            iX = iX + 1
        Next

        ' Selecting the first row fires lsvList_SelectedIndexChanged, which loads its details into
        ' the boxes.
        If lsvList.Items.Count > 0 Then
            lsvList.Focus()
            lsvList.Items(0).Focused = True
            lsvList.Items(0).Selected = True
        Else
            _ClearTextBoxs()
        End If

    End Sub

    Private Sub _GetOtherInfo()
        Dim obj As ObjectForComboBox

        ' The two options are built from mStrCode and mStrName, the same constants cmdSearch_Click
        ' compares the combo's selected value with.
        obj = New ObjectForComboBox(mStrCode, "ID", "Code")
        _arlComboBox.Add(obj)
        obj = New ObjectForComboBox(mStrName, "Name", "Name")
        _arlComboBox.Add(obj)

        ' _bIsLoadCbo is False only while mLoadComboBox runs.
        _bIsLoadCbo = False
        mLoadComboBox(cboSearch, _arlComboBox, _
            TextCboName, _
            TextCboCode, _
            TextCboName)
        _bIsLoadCbo = True
    End Sub

    Private Sub _ClearTextBoxs()
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtNote.Text = String.Empty
    End Sub

#End Region

#Region "Buttons Handlers:"
    'New:
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'Change status:
        _iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÁØØ")
        ' btnEdit keeps its edit caption but becomes the save action, and btnExit takes the cancel
        ' caption; btnEdit_Click and btnExit_Click tell these roles apart by _iStatus, not by
        ' caption.
        _Change_Status(_iStatus)

        'Change caption of button:
        mSetCaptionForButton(btnEdit, _sCaptionEdit, _sTitleEdit)
        mSetIconButton(btnEdit, ENUM_BUTTON.BUTTON_EDIT)
        btnEdit.Enabled = True

        'Change caption of button:
        mSetCaptionForButton(btnExit, _sCaptionCancel, _sTitleCancel)
        mSetIconButton(btnExit, ENUM_BUTTON.BUTTON_EDIT)

        'Clear old info:
        _ClearTextBoxs()

        'Focused to Code control:
        txtID.Focus()

    End Sub

    'Edit:
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' One button has two roles, chosen by the status saved in sTemp: in the starting status it
        ' opens the loaded row for editing, otherwise it validates and saves.
        Dim sTemp As String = String.Empty
        'Change status:
        sTemp = _iStatus.ToUpper ' Save old status
        If sTemp = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") Then
            ' With no row loaded into the boxes there is nothing to edit, so the status stays
            ' unchanged.
            If txtID.Text.Trim = String.Empty Then
                Return
            End If
            'Change status:
            _iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÓ×Ò")
            _Change_Status(_iStatus)

            'Change caption of button:
            mSetCaptionForButton(btnEdit, _sCaptionEdit, _sTitleEdit)
            mSetIconButton(btnEdit, ENUM_BUTTON.BUTTON_EDIT)

            'Change caption of button:
            mSetCaptionForButton(btnExit, _sCaptionCancel, _sTitleCancel)
            mSetIconButton(btnExit, ENUM_BUTTON.BUTTON_EDIT)

            'Focused to Name control:
            txtName.Focus()

        ElseIf sTemp = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÓ×Ò") _
            OrElse sTemp = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÁØØ") Then
            ' A failed check leaves the status as it is, so the user can correct the input and
            ' press again.
            If Not _CheckData() Then
                Return
            End If
            ' Save data to database:
            _SaveData()

            'Change status:
            _iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ")
            _Change_Status(_iStatus)

            'Change caption of button:
            mSetCaptionForButton(btnEdit, _sCaptionAdd, _sTitleAdd)
            mSetIconButton(btnEdit, ENUM_BUTTON.BUTTON_ADD)
            mSetCaptionForButton(btnExit, _sCaptionExit, _sTitleExit)
            mSetIconButton(btnExit, ENUM_BUTTON.BUTTON_ADD)
        End If

    End Sub

    'Exit:
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' In the starting status this button closes the form. In add or edit it discards the
        ' input, returns to the starting status and reloads the row recorded in _ID, so the boxes
        ' show its stored values again.
        Dim sTemp As String = _iStatus.ToUpper ' Save old status
        If sTemp = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") Then
            Me.Close()
        ElseIf sTemp = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÓ×Ò") OrElse _
            sTemp = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÁØØ") Then
            'Change status:
            _iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ")
            _Change_Status(_iStatus)
            'Change caption of button:
            mSetCaptionForButton(btnEdit, _sCaptionAdd, _sTitleAdd)
            mSetCaptionForButton(btnExit, _sCaptionExit, _sTitleExit)
            mSetIconButton(btnEdit, ENUM_BUTTON.BUTTON_ADD)
            mSetIconButton(btnExit, ENUM_BUTTON.BUTTON_ADD)
            ' Clear old info:
            _ClearTextBoxs()
            'Show info of the selected item again:
            _GetDetailInfoFromID(_ID)
            ' _Index still points at the row selected before the add or edit began, or at the new
            ' row after an add was saved.
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items(_Index).Focused = True
                lsvList.Items(_Index).Selected = True
            End If
        End If
    End Sub

    'Get Detail Info from ID:
    Private Sub _GetDetailInfoFromID(ByVal _sID As String)
        ' An empty ID, as when no row has been selected yet, leaves the boxes empty.
        If _sID = String.Empty Then
            Return
        End If

        ' Reads the stored record by key and copies ID, name and note into the boxes.
        Dim obj As IncomeEntity = IncomeBus.GetItemByKey(_sID)
        Me.txtID.Text = obj.ID
        Me.txtName.Text = obj.Name
        Me.txtNote.Text = obj.Note

    End Sub

    'Check data before save:
    Private Function _CheckData() As Boolean
        ' Check Exists ID:
        If _iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÁØØ") Then
            ' Checks run only for a new row: an empty ID is refused, and so is one that
            ' IncomeBus.isExist already reports. In any other status the function returns True
            ' without checks.
            If Me.txtID.Text.Trim = String.Empty Then
                mShowMessage(G.Decrypt("3Z.41‐ü¤Ä½ÌÈÇËì§üÉį́üÉÇÁËÈÕ"), G.Decrypt("3Z.41‐üÊÌÁËèüìÄáÈü«±²±"), G.Decrypt("3Z.41‐ü¤ÄëÌü½ÈÍî"), G.Decrypt("3Z.41‐ü¬ÄìúÐ"))
                Me.txtID.Focus()
                Return False
            Else
                If IncomeBus.isExist(Me.txtID.Text.Trim) Then
                    mShowMessage(G.Decrypt("3Z.41‐ü¤ÄëÌü½ÈÍîü¸ÇÈÎÁüå²£¥ü©®£ü¸ÐëüØÐÐüÈÍü±ÀÐüÄáÈɯ˜"), G.Decrypt("3Z.41‐üÊÌÁËèüìÄáÈü«±²±"), G.Decrypt("3Z.41‐üÉùÈÊÃÈü±ÀÐü¤ÄëÌü½ÈÍî"), G.Decrypt("3Z.41‐ü¬ÄìúÐ"))
                    Me.txtID.Focus()
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    ' Save data:
    Private Sub _SaveData()

        ' The new row is appended at the end and selected. SelectedIndexChanged does not update _ID
        ' or _Index for that selection, because it only acts in the browse status, and the status is
        ' switched back only after _SaveData returns. So they are set here.
        If _iStatus.ToUpper = G.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÁØØ") Then
            Dim itmX As ListViewItem
            Dim SubItems() As String
            Dim _result As New IncomeEntity()
            'New update:
            With _result
                .ID = Me.txtID.Text.Trim
                .Name = Me.txtName.Text
                .Note = Me.txtNote.Text
            End With
            ' The record is stored first and then added to the list as the new last row; with four
            ' rows, for example, the new one gets index 4, which becomes _Index.
            IncomeBus.AddNew(_result)
            ' Initial subitems:
            ReDim SubItems(1)
            ' Add sub item into array:
            SubItems(0) = _result.ID
            SubItems(1) = _result.Name
            ' Initial listview item:
            itmX = New ListViewItem(SubItems)
            ' Add item into listview:
            lsvList.Items.Add(itmX)
            lsvList.Focus()
            lsvList.Items(lsvList.Items.Count - 1).Focused = True
            lsvList.Items(lsvList.Items.Count - 1).Selected = True
            _ID = _result.ID
            _Index = lsvList.Items.Count - 1

        ElseIf _iStatus.ToUpper = G.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÓ×Ò") Then
            Dim _result As New IncomeEntity()
            'Update info in editing mode:
            With _result
                .ID = Me.txtID.Text
                .Name = Me.txtName.Text
                .Note = Me.txtNote.Text
            End With
            IncomeBus.Update(_result)

            ' Only the name column is refreshed in place at _Index; the ID column keeps its text
            ' because txtID is read-only in this status.
            lsvList.Items(_Index).SubItems(1).Text = Me.txtName.Text


        End If

    End Sub

    'Search:
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        ' An empty search box restores the full list instead of searching.
        If txtSearch.Text.Trim = String.Empty Then
            _GetListInfo()
            Return
        End If

        Dim _arlIncome As ArrayList
        Dim _type As String

        ' The selected value is upper-cased before it is compared with mStrCode and mStrName; a
        ' value matching neither leaves the list unchanged.
        _type = cboSearch.SelectedValue.ToString.ToUpper


        If _type = mStrCode Then
            _arlIncome = IncomeBus.SearchByID(txtSearch.Text)
            _GetListInfo(_arlIncome)

        ElseIf _type = mStrName Then
            _arlIncome = IncomeBus.SearchByName(txtSearch.Text)
            _GetListInfo(_arlIncome)

        End If

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward through the tab order, wrapping at the end, and Up moves
    ''' back. SuppressKeyPress stops the key from reaching the text box.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote.KeyDown, txtName.KeyDown, txtID.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(ActiveControl, False, True, True, True)
        End If
    End Sub

    'Search:
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter searches only while btnSearch is enabled, which _Change_Status allows only in the
        ' starting status. It then selects the first row, which the no-argument _GetListInfo used
        ' for an empty search does not do itself.
        If e.KeyCode = Keys.Enter And btnSearch.Enabled = True Then

            cmdSearch_Click(sender, e)

            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items(0).Focused = True
                lsvList.Items(0).Selected = True
            End If
        End If
    End Sub

    Private Sub txtID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        ' Forces the code to upper case as it is typed; "ab1" becomes "AB1" and the caret is put
        ' back at position 3, the end, because assigning Text resets it. Setting Text raises this
        ' event again, but the comparison then finds no change and stops.
        If txtID.Text <> txtID.Text.ToUpper Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub

    Private Sub txtID_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.Validated
        ' In the add status this warns about a duplicate code as soon as the ID box is validated;
        ' _CheckData repeats the check at save time, so this only gives earlier feedback.
        If _iStatus.ToUpper = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄÁØØ") Then
            If IncomeBus.isExist(txtID.Text.Trim) Then
                mShowMessage(G.Decrypt("3Z.41‐ü¤ÄëÌü½ÈÍîü¸ÇÈÎÁüå²£¥ü©®£ü¸ÐëüØÐÐüÈÍü±ÀÐüÄáÈɯ˜"), G.Decrypt("3Z.41‐üÊÌÁËèüìÄáÈü«±²±"), G.Decrypt("3Z.41‐üÉùÈÊÃÈü±ÀÐü¤ÄëÌü½ÈÍî"), G.Decrypt("3Z.41‐ü¬ÄìúÐ"))
                Me.txtID.Focus()
            End If
        End If
    End Sub

    Private Sub lsvList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvList.SelectedIndexChanged
        Dim lsvSelectItems As ListView.SelectedListViewItemCollection
        Dim lsvSelectItem As ListViewItem
        ' The local _ID shadows the field, so the field changes only when a selected row is
        ' actually found; only the first selected item is used.
        Dim _ID As String = String.Empty
        ' Outside the starting status selections are ignored. This keeps the boxes from being
        ' overwritten during add or edit, and keeps _ID and _Index pointing at the row to return
        ' to.
        If Me._iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") Then
            lsvSelectItems = lsvList.SelectedItems
            For Each lsvSelectItem In lsvSelectItems
                _ID = lsvSelectItem.SubItems(0).Text
                _Index = lsvSelectItem.Index
                Exit For
            Next
            If _ID <> String.Empty Then
                Me._ID = _ID
                Me._GetDetailInfoFromID(_ID)
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' The record to delete is identified by the code in txtID, and the list row removed is the
        ' one at _Index; both come from the last selection made in the starting status.
        If lsvList.Items.Count = 0 Then
            Return
        End If
        ' Nothing is deleted unless the confirmation dialog returns Yes.
        If mShowMessage(mStrMessageDelete, mStrTitleMessage, _
                        g.Decrypt("3Z.41‐ü¼ÈëÈÌÊëìáÐÖÐÝ"), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            Dim _result As New IncomeEntity()
            With _result
                .ID = txtID.Text
            End With
            IncomeBus.Delete(_result)
            lsvList.Items.RemoveAt(_Index)
            _ClearTextBoxs()
            ' Selecting the first remaining row reloads its details through
            ' lsvList_SelectedIndexChanged.
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items(0).Focused = True
                lsvList.Items(0).Selected = True
            End If

        End If

    End Sub

    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub

    Private Sub Edit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click

        ' The edit, exit, delete and add shortcuts each call their button handler only in the
        ' starting status and while that button is enabled.
        If _iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub Save(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If _iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub Cancel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If _iStatus = G.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") And btnDelete.Enabled = True Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub Add(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If _iStatus = g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") And btnAdd.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub OK(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' The save and cancel shortcuts act only outside the starting status, reusing
        ' btnEdit_Click to save and btnExit_Click to discard.
        If _iStatus <> g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub ESC(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If _iStatus <> g.Decrypt("3Z.41‐-1””<78ü¨ÁÊÌÎËÌÁÈÄ") And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub

#End Region

End Class
