' A Windows form for maintaining store records: it lists stores by ID and name, shows the selected
' store's details, and lets the user add, edit, delete and search them. One mode string,
' mStrConst_Display ("DISPLAY", "ADD" or "EDIT"), drives the whole form: mLoadView sets which
' fields are editable and which buttons are enabled, and btnEdit and btnExit change meaning
' (Edit/Save, Exit/Cancel) depending on it. Data passes through StoreBus: the list is filled from
' GetListArr or a search, a selected row is loaded into the text boxes through GetItemByKey, and
' saving builds a StoreEntity from the text boxes for AddNew or Update. mIndex and mItemID
' remember the current row and key, so cancel, save, delete and search can find that row again.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Public Class frmStoreList
    ''' <summary>
    ''' Despite its name this holds the current mode and is reassigned by the handlers. Some checks
    ''' compare it case-sensitively and others after ToUpper, so only upper-case values should ever
    ''' be assigned.
    ''' </summary>
    Dim mStrConst_Display As String = "DISPLAY"
    ''' <summary>
    ''' The name/caption key pairs below are passed to mSetCaptionForButton when btnEdit and btnExit
    ''' switch between their display roles and their save/cancel roles.
    ''' </summary>
    Dim mStrConst_Edit As String = "btnEdit"
    Dim mStrConst_EditCaption As String = "EDIT_CAPTION"
    Dim mStrConst_Save As String = "SAVE"
    Dim mStrConst_SaveCaption As String = "SAVE_CAPTION"
    Dim mStrConst_Exit As String = "btnExit"
    Dim mStrConst_ExitCaption As String = "EXIT_CAPTION"
    Dim mStrConst_Cancel As String = "CANCEL"
    Dim mStrConst_CancelCaption As String = "CANCEL_CAPTION"
    ''' <summary>
    ''' Back colours that mark a text box as read-only or editable in mLoadView.
    ''' </summary>
    Dim mColor_ReadOnly As Color = Color.WhiteSmoke
    Dim mColor_Normal As Color = Color.White
    ''' <summary>
    ''' Search options for cboSearch. mLoadComboBox fills it once on load and never clears it.
    ''' </summary>
    Dim mArrCombo As New ArrayList
    ''' <summary>
    ''' Set to False while cboSearch is being filled and to True afterwards.
    ''' </summary>
    Dim mIsLoad As Boolean = False

    ''' <summary>
    ''' Key given to the second constructor and passed to mSetRightForm and
    ''' mSetButtonContainerEnableChanged. It stays Nothing when the parameterless constructor is
    ''' used.
    ''' </summary>
    Dim mStrItemID As String
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me) 'close when press Escape key on keyboard
    End Sub
    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me) 'close when press Escape key on keyboard
        mStrItemID = _itemID
    End Sub
    ''' <summary>
    ''' Runs in order: rights, titles, display mode, list, search combo, then selection of the first
    ''' row. That selection raises SelectedIndexChanged, which in DISPLAY mode loads the row into
    ''' the detail boxes. The shortcut menu is attached as the context menu but kept invisible and
    ''' transparent.
    ''' </summary>
    Private Sub frmStoreList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, mStrItemID)
        mFillTitleControl(Me, mStrLang)
        mLoadView(mStrConst_Display) ' Display
        mFillToList() 'Fill Data to the List
        mLoadComboBox() ' Load Combobox
        If lsvStoreList.Items.Count > 0 Then
            lsvStoreList.Focus()
            lsvStoreList.Items.Item(0).Focused = True
            lsvStoreList.Items.Item(0).Selected = True
        End If
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' Modes are matched after ToUpper. An unknown mode changes no control, but
    ''' mSetButtonContainerEnableChanged still runs. In ADD and EDIT, btnEdit stays enabled because
    ''' it then acts as Save.
    ''' </summary>
    Private Sub mLoadView(ByVal strTypeLoad As String)
        Select Case strTypeLoad.ToUpper
            Case "DISPLAY"
                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtAddress.ReadOnly = True
                txtNote.ReadOnly = True
                txtTel.ReadOnly = True
                txtID.BackColor = mColor_ReadOnly
                txtName.BackColor = mColor_ReadOnly
                txtAddress.BackColor = mColor_ReadOnly
                txtNote.BackColor = mColor_ReadOnly
                txtTel.BackColor = mColor_ReadOnly

                chk.Enabled = False

                txtSign.ReadOnly = True
                txtSign.BackColor = mColor_ReadOnly
                'Button
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True

            Case "ADD"
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtAddress.ReadOnly = False
                txtNote.ReadOnly = False
                txtTel.ReadOnly = False
                txtID.BackColor = mColor_Normal
                txtName.BackColor = mColor_Normal
                txtAddress.BackColor = mColor_Normal
                txtNote.BackColor = mColor_Normal
                txtTel.BackColor = mColor_Normal

                chk.Enabled = True

                txtSign.ReadOnly = False
                txtSign.BackColor = mColor_Normal
                'Button
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
            ' txtID stays read-only here because mUpdateData sends the box's text as the key to
            ' StoreBus.Update.
            Case "EDIT"
                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtAddress.ReadOnly = False
                txtNote.ReadOnly = False
                txtTel.ReadOnly = False
                txtID.BackColor = mColor_ReadOnly
                txtName.BackColor = mColor_Normal
                txtAddress.BackColor = mColor_Normal
                txtNote.BackColor = mColor_Normal
                txtTel.BackColor = mColor_Normal

                chk.Enabled = True

                txtSign.ReadOnly = False
                txtSign.BackColor = mColor_Normal
                'Button
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False

        End Select

        ' Runs after the per-mode settings, so any button state it sets inside panRight is applied
        ' last.
        mSetButtonContainerEnableChanged(panRight, mStrItemID)
    End Sub

    ''' <summary>
    ''' Reloads every store and colours rows alternately: row 0 White, row 1 AliceBlue, row 2 White,
    ''' and so on. It selects no row, unlike the overload below.
    ''' </summary>
    Private Sub mFillToList()
        lsvStoreList.Items.Clear()
        Dim mArrList As ArrayList = StoreBus.GetListArr()
        Dim i As Integer
        Dim item As ListViewItem
        For Each entit As StoreEntity In mArrList
            Dim strArr(1) As String
            strArr(0) = entit.ID
            strArr(1) = entit.Name

            item = New ListViewItem(strArr)
            lsvStoreList.Items.Add(item)
            'Set Backcolor for each listviewitem
            If i Mod 2 = 0 Then
                item.BackColor = Color.White
            Else
                item.BackColor = Color.AliceBlue
            End If
            i = i + 1
        Next

    End Sub
    ''' <summary>
    ''' A Nothing list only empties the list and leaves the detail boxes as they are. An empty list
    ''' also clears the detail boxes. Otherwise the first row is selected, which loads its details
    ''' through the selection handler.
    ''' </summary>
    Private Sub mFillToList(ByVal arrList As ArrayList)
        lsvStoreList.Items.Clear()
        If arrList Is Nothing Then Return
        Dim i As Integer
        Dim item As ListViewItem
        For Each entit As StoreEntity In arrList
            Dim strArr(1) As String
            strArr(0) = entit.ID
            strArr(1) = entit.Name

            item = New ListViewItem(strArr)
            lsvStoreList.Items.Add(item)
            'Set Backcolor for each listviewitem
            If i Mod 2 = 0 Then
                item.BackColor = Color.White
            Else
                item.BackColor = Color.AliceBlue
            End If
            i = i + 1
        Next
        If lsvStoreList.Items.Count > 0 Then
            lsvStoreList.Focus()
            lsvStoreList.Items.Item(0).Focused = True
            lsvStoreList.Items.Item(0).Selected = True
        Else
            mEmptyControls()
        End If

    End Sub

    Private Sub mLoadComboBox()
        ' btnSearch_Click matches the upper-cased SelectedValue against "ID" and "STORENAME", the
        ' same values given as the first argument of these two entries.
        Dim mObjectForComboBox As New ObjectForComboBox("ID", "ID", "ID") 'Load Combo Search theo Id
        mArrCombo.Add(mObjectForComboBox)
        mObjectForComboBox = New ObjectForComboBox("StoreName", "Name", "STORE_NAME") 'Load Combo Search theo Name
        mArrCombo.Add(mObjectForComboBox)
        mIsLoad = False
        SMmodule.mLoadComboBox(cboSearch, mArrCombo, "ValueMember", "TextVN", "TextEN") 'Load vao combo
        mIsLoad = True
    End Sub

    ''' <summary>
    ''' Clears only the detail fields. The list, the mode and mIndex are left alone.
    ''' </summary>
    Private Sub mEmptyControls()
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtAddress.Text = String.Empty
        txtNote.Text = String.Empty
        txtSign.Text = String.Empty
        txtTel.Text = String.Empty
        chk.Checked = False
    End Sub

    ''' <summary>
    ''' Enters ADD mode. btnEdit becomes Save and btnExit becomes Cancel, using icon index 2 in
    ''' place of the display-mode index 1.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mStrConst_Display = "ADD"
        mLoadView(mStrConst_Display)

        'Set Caption For Button
        mSetCaptionForButton(btnEdit, mStrConst_Save, mStrConst_SaveCaption)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        'Set Caption For Button
        mSetCaptionForButton(btnExit, mStrConst_Cancel, mStrConst_CancelCaption)
        mSetIconButton(btnExit, 2)
        'Clear Controls
        mEmptyControls()
        txtID.Focus()
    End Sub

    ''' <summary>
    ''' btnEdit does two jobs. In DISPLAY it starts editing, but only if a record is loaded
    ''' (non-empty ID). In ADD or EDIT it validates, saves and returns to DISPLAY.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Select Case mStrConst_Display.ToUpper
            Case "DISPLAY"
                If txtID.Text.Trim = String.Empty Then
                    Exit Sub
                Else
                    mStrConst_Display = "EDIT"
                    mLoadView(mStrConst_Display)

                    'Set Caption For Button
                    mSetCaptionForButton(btnEdit, mStrConst_Save, mStrConst_SaveCaption)
                    mSetIconButton(btnEdit, 2)
                    'Set Caption For Button
                    mSetCaptionForButton(btnExit, mStrConst_Cancel, mStrConst_CancelCaption)
                    mSetIconButton(btnExit, 2)
                    txtName.Focus()
                End If
            Case "EDIT", "ADD"
                If Not CheckValidate() Then Exit Sub 'Check Text Null or Duplicate
                'update data
                mUpdateData()

                ' The mode is reset only after mUpdateData, because mUpdateData reads the mode to
                ' choose between AddNew and Update.
                mStrConst_Display = "DISPLAY"
                mLoadView(mStrConst_Display)

                'Set Caption For Button
                mSetCaptionForButton(btnEdit, mStrConst_Edit, mStrConst_EditCaption)
                mSetIconButton(btnEdit, 1)
                'Set Caption For Button
                mSetCaptionForButton(btnExit, mStrConst_Exit, mStrConst_ExitCaption)
                mSetIconButton(btnExit, 1)

        End Select
    End Sub

    ''' <summary>
    ''' In DISPLAY this closes the form. In ADD or EDIT it cancels: typed values are discarded by
    ''' reloading the stored record for mItemID, and row mIndex is reselected. After a cancelled
    ''' add, both still point to the row selected before the add.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case mStrConst_Display.ToUpper
            Case "DISPLAY"
                Me.Close()
                Exit Sub
            Case "EDIT", "ADD"
                mStrConst_Display = "DISPLAY"
                mLoadView(mStrConst_Display)

                'Set Caption For Button
                mSetCaptionForButton(btnEdit, mStrConst_Edit, mStrConst_EditCaption)
                mSetCaptionForButton(btnExit, mStrConst_Exit, mStrConst_ExitCaption)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                mEmptyControls()

                ' With an empty mItemID (nothing was ever selected) ShowDatas returns at once, and
                ' the boxes stay cleared.
                ShowDatas(mItemID)
                If lsvStoreList.Items.Count > 0 Then
                    lsvStoreList.Focus()
                    ' mIndex must be a valid row here. It is set by the selection handler, by an
                    ' add and by an empty search.
                    lsvStoreList.Items.Item(mIndex).Focused = True
                    lsvStoreList.Items.Item(mIndex).Selected = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Bound to SelectedIndexChanged. It is ignored outside DISPLAY so that selecting the new row
    ''' during an add does not overwrite the typed fields. Only the first selected item is used.
    ''' When the selection is cleared, str stays empty and the boxes keep the last record.
    ''' </summary>
    Private Sub lsvStoreList_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvStoreList.SelectedIndexChanged
        If mStrConst_Display <> "DISPLAY" Then Exit Sub
        Dim ListSelect As ListView.SelectedListViewItemCollection = lsvStoreList.SelectedItems
        Dim str As String = String.Empty
        Dim item As ListViewItem
        For Each item In ListSelect
            str = item.SubItems(0).Text
            mIndex = item.Index
            Exit For
        Next
        If str <> String.Empty Then
            mItemID = str
            ShowDatas(str)
        End If
    End Sub

    ''' <summary>
    ''' Needs a loaded ID and a Yes answer. The row removed is the one at mIndex, which is expected
    ''' to be the record shown in txtID. The first remaining row is then selected, and its details
    ''' load through the selection handler.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If txtID.Text.Trim = String.Empty Then Exit Sub
        If mShowMessage("DELETE_MESSAGE", mCONST_YESNO, "QUESTION", mStrCaptionMessage) = DialogResult.Yes Then
            Dim entDel As StoreEntity = New StoreEntity
            entDel.ID = Me.txtID.Text
            StoreBus.Delete(entDel)
            lsvStoreList.Items.RemoveAt(mIndex)
            mEmptyControls()
            If lsvStoreList.Items.Count > 0 Then
                lsvStoreList.Focus()
                lsvStoreList.Items.Item(0).Focused = True
                lsvStoreList.Items.Item(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty key is ignored. Otherwise the record is fetched by key and every detail field,
    ''' including the default flag, is overwritten.
    ''' </summary>
    Private Sub ShowDatas(ByVal str As String)
        If str = String.Empty Then Exit Sub
        Dim entit As StoreEntity = StoreBus.GetItemByKey(str)
        txtID.Text = entit.ID
        txtName.Text = entit.Name
        txtAddress.Text = entit.Address
        txtNote.Text = entit.Note
        txtTel.Text = entit.Tel
        txtSign.Text = entit.Sign
        chk.Checked = entit.IsDefault
    End Sub

    ''' <summary>
    ''' Only ADD is checked: the ID must be non-blank and must not already exist (compared trimmed).
    ''' EDIT passes with no checks.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        If mStrConst_Display = "ADD" Then
            If txtID.Text.Trim = String.Empty Then
                mShowMessage("ID_NULL", "MASTER_DATA_MESSAGE_CAPTION", "ID", "WARNING") 'ID is required
                txtID.Focus()
                Return False
            Else
                If StoreBus.isExist(Me.txtID.Text.Trim) Then
                    mShowMessage("ID_DUPLICATE", "MASTER_DATA_MESSAGE_CAPTION", "ID", "WARNING") ' ID is exist
                    txtID.Focus()
                    Return False
                End If
            End If
        ElseIf mStrConst_Display = "EDIT" Then

        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds the entity from the text boxes and upper-cases Sign. For ADD, the new row is appended
    ''' at the end without the alternating colour and becomes mIndex and mItemID. Its selection is
    ''' ignored by the selection handler because the mode is still ADD. For EDIT, the store is
    ''' updated and row mIndex is refreshed.
    ''' </summary>
    Private Sub mUpdateData()
        If mStrConst_Display.ToUpper = "ADD" Then
            Dim entAdd As StoreEntity = New StoreEntity
            With entAdd
                .ID = Me.txtID.Text
                .Name = Me.txtName.Text
                .Address = Me.txtAddress.Text
                .Note = Me.txtNote.Text
                .Tel = Me.txtTel.Text
                .IsDefault = Me.chk.Checked
                .Sign = Me.txtSign.Text.ToUpper
            End With

            StoreBus.AddNew(entAdd)
            'Add item to listview
            Dim arrItem() As String = {entAdd.ID, entAdd.Name}
            Dim itemAdd As New ListViewItem(arrItem)
            lsvStoreList.Items.Add(itemAdd)
            mIndex = itemAdd.Index
            mItemID = entAdd.ID
            'goto entAdd item added
            lsvStoreList.Focus()
            lsvStoreList.Items.Item(lsvStoreList.Items.Count - 1).Focused = True
            lsvStoreList.Items.Item(lsvStoreList.Items.Count - 1).Selected = True
        ElseIf mStrConst_Display.ToUpper = "EDIT" Then
            Dim entEdi As StoreEntity = New StoreEntity
            With entEdi
                .ID = Me.txtID.Text
                .Name = Me.txtName.Text
                .Address = Me.txtAddress.Text
                .Note = Me.txtNote.Text
                .Tel = Me.txtTel.Text
                .IsDefault = Me.chk.Checked
                .Sign = Me.txtSign.Text.ToUpper
            End With
            StoreBus.Update(entEdi)

            ' Only the name column changes, because the ID cannot be edited in EDIT mode.
            Dim itemEdit As ListViewItem = lsvStoreList.Items.Item(mIndex)
            itemEdit.SubItems(1).Text = Me.txtName.Text
        End If
    End Sub

    ''' <summary>
    ''' With blank search text, the full list is reloaded and mIndex is found again from mItemID, so
    ''' later cancel, edit and delete steps target the right row. If mItemID is not found, mIndex
    ''' keeps its old value. Otherwise the combo's value picks a search by ID or by name, and any
    ''' other value does nothing.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If txtSearch.Text.Trim = String.Empty Then
            mFillToList()
            For Each itemFound As ListViewItem In lsvStoreList.Items
                If itemFound.SubItems(0).Text = mItemID Then
                    mIndex = itemFound.Index
                    Exit For
                End If
            Next
            Exit Sub
        End If
        Dim arrList As ArrayList
        Select Case cboSearch.SelectedValue.ToString.ToUpper
            Case "ID" 'Search ID
                arrList = StoreBus.SearchByID(txtSearch.Text)
                mFillToList(arrList)
            Case "STORENAME"
                arrList = StoreBus.SearchByName(txtSearch.Text)
                mFillToList(arrList)
        End Select
    End Sub

#Region "KeyDown"
    ''' <summary>
    ''' Enter and Down move focus to the next control, and Up to the previous one, by sending Tab or
    ''' Shift+Tab keystrokes.
    ''' </summary>
    Private Sub txtControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown, txtName.KeyDown, txtAddress.KeyDown, txtNote.KeyDown, txtTel.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            SendKeys.Send("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.Send("+{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Searching by Enter works only in DISPLAY. Selecting the first row afterwards is the only
    ''' selection made when the search text is blank, since that path of btnSearch_Click selects
    ''' nothing.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter And mStrConst_Display = "DISPLAY" Then
            btnSearch_Click(sender, e)
            If lsvStoreList.Items.Count > 0 Then
                lsvStoreList.Focus()
                lsvStoreList.Items.Item(0).Focused = True
                lsvStoreList.Items.Item(0).Selected = True
            End If
        End If
    End Sub

    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub
#End Region

#Region "Check Validate"
    ''' <summary>
    ''' Forces the ID to upper case and moves the caret to the end, because assigning Text resets
    ''' it. The assignment raises TextChanged again, but the text is then already upper case, so it
    ''' does not repeat.
    ''' </summary>
    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        If txtID.Text <> txtID.Text.ToUpper Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves txtID. It warns and refocuses, but does not cancel the move. In ADD
    ''' it warns about an existing ID; CheckValidate repeats that check on save. In any mode it
    ''' warns when mConvertNvarcharToVarchar would change the trimmed text.
    ''' </summary>
    Private Sub txtID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated 'Check ID Duplicate
        If mStrConst_Display.ToUpper = "ADD" Then
            'Add
            If StoreBus.isExist(txtID.Text.Trim) Then
                mShowMessage("ID_DUPLICATE", "MASTER_DATA_MESSAGE_CAPTION", "ID", "WARNING")
                txtID.Focus()
            End If
        End If
        If txtID.Text.Trim <> mConvertNvarcharToVarchar(txtID.Text.Trim) Then
            mShowMessage("SPECIAL_NVARCHAR", "SPECIAL_NVARCHAR_CAPTION", "WARNING", "WARNING")
            txtID.Focus()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Row index and key of the current record. They are shared by the selection, save, cancel,
    ''' delete and search code.
    ''' </summary>
    Dim mIndex As Integer
    Dim mItemID As String = String.Empty
    ''' <summary>
    ''' Each shortcut item forwards to its button only in the mode where that button has the
    ''' matching meaning, and only while the button is enabled. Add, Edit, Delete and Exit need
    ''' DISPLAY.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If mStrConst_Display = "DISPLAY" And btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If mStrConst_Display = "DISPLAY" And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If mStrConst_Display = "DISPLAY" And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Save and Cancel forward to btnEdit and btnExit only outside DISPLAY, where those buttons act
    ''' as Save and Cancel.
    ''' </summary>
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If mStrConst_Display <> "DISPLAY" And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If mStrConst_Display <> "DISPLAY" And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If mStrConst_Display = "DISPLAY" And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub
 
End Class
