' Lists units from UnitBus and lets the user view, add, edit and delete one, switching between
' three modes held in mAction. On load it applies rights and titles, puts the controls in view
' mode and fills the list view. In view mode, selecting a row loads that unit's ID, name and note
' into the text boxes through UnitBus.GetItemByKey. The Edit button doubles as Save and the Exit
' button as Cancel, and mItemID and mRowNo remember the current unit so Cancel can reload it. The
' hidden context menu sends shortcut keys to the same handlers, gated by mode and by button state.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports SMcommon.SMcommon
Public Class frmUnitList
#Region "Templates"
    ''' <summary>
    ''' Current mode; it starts in view mode, and each mode change goes through mLoadView so the
    ''' text boxes and buttons match it.
    ''' </summary>
    Dim mAction As String = gViewState
    ''' <summary>
    ''' ID of the unit last selected in view mode or just added; Cancel reloads it, and while it is
    ''' empty LoadForm does nothing.
    ''' </summary>
    Dim mItemID As String = String.Empty
    ''' <summary>
    ''' List view index of that unit, set on selection and after adding; Cancel reselects it, an
    ''' update rewrites its name column and Delete removes it.
    ''' </summary>
    Dim mRowNo As Integer
    ''' <summary>
    ''' Caption pairs passed to mSetCaptionForButton to switch the Edit and Exit buttons between
    ''' their view-mode labels and their Save and Cancel labels.
    ''' </summary>
    Dim constButtonEdit As String = "Söa"
    Dim constWhenEdit As String = "&Ghi"
    Dim constButtonSave As String = "Ghi (Ctrl + S)"
    Dim constUntitleMessage As String = "Th«ng Bo"
    Dim constButtonExit As String = "Tho¸t"
    Dim constWhenAddNew As String = "&Thªm"
    Dim constButtonCancel As String = "Tho¸t (Ctrl + Q)"
    Dim constUntitleCancel As String = "Th«ng Bo"
    Dim mContainerColor As Color = Color.WhiteSmoke
    Dim mActiveColor As Color = Color.White
    Dim mList As New ArrayList
    Dim mIsChanged As Boolean = False
    Dim mRightID As String

    ''' <summary>
    ''' Message texts for mShowMessage, kept as pairs of a local-language text and an English text.
    ''' </summary>
    Private Const constValidateFirstTime As String = "Hay nhËp tªn"
    Private Const constValidateFirstTimeEng As String = "Please enter the unit ID."
    Private Const constValidateDuplicateError As String = "Dßng dÊu nµy ®· tån t¹i trªn hÖ thèng."
    Private Const constValidateDuplicateErrorEng As String = "This unit ID already exists."
    Private Const constValidateIDExistEng As String = "This unit ID is already in use."
    Private Const constValidateCaptionMessage As String = "Thêng b¸o"
    Private Const constValidateSpecialCharError As String = "Dßng nµy kh«ng ®îc chøa c¸c kÝ tù ®Æc biÖt."
    Private Const constValidateSpecialCharErrorEng As String = "The unit ID must not contain special characters."
    Private Const constCaptionWarning As String = "Warning"
    Private Const constRootErrorEng As String = "The root unit cannot be deleted."
    Private Const constRootCaption As String = "Error"
    Private Const constConfirmDeleteEng As String = "Do you want to delete this unit?"
#End Region

    ''' <summary>
    ''' With this constructor mRightID stays Nothing, and that is what the rights helpers receive on
    ''' load and on every mode change.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' _itemID becomes mRightID, the key handed to the rights helpers; it is not used as a unit ID.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mCloseOnEscape(Me)

        'Complement
        mRightID = _itemID
    End Sub

#Region "Form Events"

    Private Sub frmUnitList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Cai dat cac thuoc tinh day du cho Form nay
        mSetRightForm(Me, mRightID)

        mFillTitleControl(Me, mStrLang)

        '' For fist time load Data.
        mLoadView(mAction)
        ' The list is filled after mLoadView, so selecting the first row below fires
        ' SelectedIndexChanged while mAction is already view mode, and the first unit is loaded
        ' into the text boxes.
        mLoadListView()

        '--- Set dau focus tren listview.
        If lsvCurrencyList.Items.Count > 0 Then
            lsvCurrencyList.Focus()
            lsvCurrencyList.Items(0).Focused = True
            lsvCurrencyList.Items(0).Selected = True
        End If

        ' The context menu is attached to the form but kept invisible and fully transparent, so
        ' its item handlers act only as keyboard shortcuts.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' View mode locks all three boxes in the container colour, add mode unlocks all of them, and
    ''' update mode keeps txtID read-only so the key cannot change. Add and update mode disable Add
    ''' and Delete but leave Edit (as Save) and Exit (as Cancel) enabled. aState is upper-cased
    ''' before matching, and an unmatched state changes no control but still reaches the rights
    ''' step.
    ''' </summary>
    Private Sub mLoadView(ByVal aState As String)
        Select Case aState.ToUpper
            Case gViewState
                '' Set Default Status control.
                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtNote.ReadOnly = True

                txtID.BackColor = mContainerColor
                txtName.BackColor = mContainerColor
                txtNote.BackColor = mContainerColor

                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
            Case gAddNewState
                '' Set color for control info
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtNote.ReadOnly = False

                '' Set Default BackCOlor
                txtID.BackColor = mActiveColor
                txtName.BackColor = mActiveColor
                txtNote.BackColor = mActiveColor

                '' Set Default Button.
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True

            Case gUpdateState
                ''' Set color for control info
                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtNote.ReadOnly = False

                '' Set Default BackCOlor
                txtID.BackColor = mContainerColor
                txtName.BackColor = mActiveColor
                txtNote.BackColor = mActiveColor

                '' Set Default Button.
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True

        End Select

        ' This runs after the mode settings, so the rights helper has the last word on which
        ' buttons in the right-hand panel stay enabled.
        mSetButtonContainerEnableChanged(panRight, mRightID)

    End Sub

#End Region

#Region "Form Controls Events"

    'Fill listview using arraylist
    Private Sub mLoadListView()

        ' Clearing first keeps repeated calls from adding the same rows twice.
        lsvCurrencyList.Items.Clear()

        '--- Phuong law thu cong
        Dim vListArr As ArrayList
        ' Each UnitEntity in the returned ArrayList becomes a two-column row of ID and name.
        vListArr = UnitBus.GetListArr

        '--- UsingOther method
        Dim vItem(1) As String
        Dim itmX As ListViewItem
        Dim vRow As Integer
        Dim vUnititem As UnitEntity
        For Each vUnititem In vListArr
            vItem(0) = vUnititem.ID
            vItem(1) = vUnititem.Name
            ' Reusing the two-slot vItem array is harmless because the constructor builds the
            ' row's sub-items from the strings it holds.
            itmX = New ListViewItem(vItem)
            lsvCurrencyList.Items.Add(itmX)
            ' vRow starts at 0, so a three-unit list is coloured white, AliceBlue, white.
            If vRow Mod 2 = 0 Then
                itmX.BackColor = Color.White
            Else
                itmX.BackColor = Color.AliceBlue
            End If
            vRow += 1
        Next

    End Sub

    'Using for Search Method
    Private Sub mLoadListView(ByVal aList As ArrayList)

        lsvCurrencyList.Items.Clear()
        ' A Nothing list leaves the view empty and skips the focus step, whereas an empty list
        ' also clears the text boxes below.
        If aList Is Nothing Then
            Exit Sub
        End If
        '--- UsingOther method
        Dim vItem(1) As String
        Dim itmX As ListViewItem
        Dim vRow As Integer
        Dim vUnititem As UnitEntity
        For Each vUnititem In aList
            vItem(0) = vUnititem.ID
            vItem(1) = vUnititem.Name
            itmX = New ListViewItem(vItem)
            lsvCurrencyList.Items.Add(itmX)
            If vRow Mod 2 = 0 Then
                itmX.BackColor = Color.White
            Else
                itmX.BackColor = Color.AliceBlue
            End If
            vRow += 1
        Next
        '--- Set dau focus tren listview.
        If lsvCurrencyList.Items.Count > 0 Then
            lsvCurrencyList.Focus()
            lsvCurrencyList.Items(0).Focused = True
            lsvCurrencyList.Items(0).Selected = True
        Else
            ' With no rows nothing can be selected, so the boxes are cleared instead of showing a
            ' unit that is no longer listed.
            mClearView()
        End If
    End Sub

    ''' <summary>
    ''' Only the text is emptied; read-only state and colours stay as mLoadView set them.
    ''' </summary>
    Private Sub mClearView()
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtNote.Text = String.Empty

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' mItemID and mRowNo keep the previous selection during add mode, because the selection
        ' handler ignores changes outside view mode, so Cancel can return to that unit.
        mAction = gAddNewState
        mLoadView(mAction)
        mSetCaptionForButton(btnEdit, constButtonSave, constUntitleMessage)
        btnEdit.Enabled = True '--- Set enabled = true when add New
        mSetCaptionForButton(btnExit, constButtonCancel, constUntitleCancel)
        mClearView()
        txtID.Focus()
    End Sub

    ''' <summary>
    ''' In view mode this enters update mode; in add or update mode it acts as Save, validating,
    ''' persisting and returning to view mode.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Select Case mAction.ToUpper
            Case gViewState
                '--- Chuyen sang che do sua
                If txtID.Text.Trim = String.Empty Then
                    ' No unit is loaded (for example the list is empty), so there is nothing to
                    ' edit and the mode stays unchanged.
                    Exit Sub
                End If

                mAction = gUpdateState
                mLoadView(mAction)
                mSetCaptionForButton(btnEdit, constButtonSave, constUntitleMessage)
                mSetCaptionForButton(btnExit, constButtonCancel, constUntitleCancel)
                txtName.Focus()

            Case gUpdateState, gAddNewState
                '--- Validate data
                If Not mValidateData() Then
                    Exit Sub
                End If
                ' mAddNewOrEdit reads mAction to choose between add and update, so the switch back
                ' to view mode has to come after it.
                mAddNewOrEdit()
                mAction = gViewState
                mLoadView(mAction)
                mSetCaptionForButton(btnEdit, constButtonEdit, constWhenEdit)
                mSetCaptionForButton(btnExit, constButtonExit, constWhenAddNew)

        End Select
    End Sub

    ''' <summary>
    ''' In view mode Exit closes the form; in add or update mode it drops the edit and restores the
    ''' remembered unit and row.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case mAction.ToUpper
            Case gViewState
                Me.Close()
            Case gUpdateState, gAddNewState
                ''Cancel Add or edit -> set Mode Browse.
                mAction = gViewState
                mLoadView(mAction)
                mSetCaptionForButton(btnEdit, constButtonEdit, constWhenEdit)
                mSetCaptionForButton(btnExit, constButtonExit, constWhenAddNew)
                mClearView()
                ' Rereading the unit from the database replaces whatever was typed during the
                ' cancelled edit; with mItemID empty the boxes stay cleared.
                LoadForm(mItemID)
                If lsvCurrencyList.Items.Count > 0 Then
                    lsvCurrencyList.Focus()
                    lsvCurrencyList.Items(mRowNo).Focused = True
                    lsvCurrencyList.Items(mRowNo).Selected = True
                End If
        End Select
    End Sub
    'Db LOADFORM
    Private Sub LoadForm(ByVal aID As String)
        ' Covers, for example, a Cancel before any row has ever been selected.
        If aID = String.Empty Then
            Exit Sub
        End If
        Dim vEntity As UnitEntity
        ' The returned entity's ID, Name and Note fill the three boxes.
        vEntity = UnitBus.GetItemByKey(aID)

        'Chuyen class to Control.
        txtID.Text = vEntity.ID
        txtName.Text = vEntity.Name
        txtNote.Text = vEntity.Note
    End Sub
    'Add New or Update data to Database
    Private Function mValidateData() As Boolean
        ' Only add mode is checked: the trimmed ID must be non-blank and unknown to
        ' UnitBus.isExist. In update mode the ID box is read-only and the function returns True.
        ' Each failure shows a message, puts focus back on txtID and returns False.
        If mAction = gAddNewState Then
            '--- Validate data
            If txtID.Text.Trim = String.Empty Then
                mShowMessage(constValidateFirstTime, gCaptionConfirm, constValidateFirstTimeEng, constValidateCaptionMessage)
                txtID.Focus()
                Return False
            End If

            If UnitBus.isExist(txtID.Text.Trim) Then
                mShowMessage(constValidateDuplicateError, gCaptionConfirm, constValidateDuplicateErrorEng, constValidateCaptionMessage)
                txtID.Focus()
                Return False
            End If
        ElseIf mAction = gUpdateState Then

        End If
        Return True
    End Function
    ''' <summary>
    ''' Builds a UnitEntity from the three boxes and passes it to UnitBus.AddNew or UnitBus.Update
    ''' according to the mode. An update rewrites only the name column of row mRowNo, since the ID
    ''' cannot change in that mode.
    ''' </summary>
    Private Sub mAddNewOrEdit()
        Dim vRese() As String
        Dim itm As ListViewItem
        If mAction.ToUpper = gAddNewState Then


            Dim vEntity As New UnitEntity
            '' Chuyen du lieu tu Control qua Class
            With vEntity
                .ID = txtID.Text
                .Name = txtName.Text
                .Note = txtNote.Text
            End With

            '--- Call Add Method in Bus Layer.
            UnitBus.AddNew(vEntity)

            '--- Update to Listview
            ReDim vRese(1)
            vRese(0) = vEntity.ID
            vRese(1) = vEntity.Name
            itm = New ListViewItem(vRese)
            lsvCurrencyList.Items.Add(itm)

            '-- Set dau focus tren listview.
            lsvCurrencyList.Focus()
            ' Count - 1 is the row just appended: with 5 rows before the add, the new unit sits at
            ' index 5, which is also stored in mRowNo.
            lsvCurrencyList.Items(lsvCurrencyList.Items.Count - 1).Focused = True
            lsvCurrencyList.Items(lsvCurrencyList.Items.Count - 1).Selected = True
            mRowNo = lsvCurrencyList.Items.Count - 1
            mItemID = vEntity.ID

        ElseIf mAction.ToUpper = gUpdateState Then
            Dim vEntity As New UnitEntity
            '' Chuyen du lieu tu Control qua Class
            With vEntity
                .ID = txtID.Text
                .Name = txtName.Text
                .Note = txtNote.Text
            End With

            '--- Call Update Method in Bus Layer.
            UnitBus.Update(vEntity)

            '--- Update to Listview
            itm = lsvCurrencyList.Items(mRowNo)
            ' SubItems(1) is the name column; SubItems(0) holds the ID, which stays the same.
            itm.SubItems(1).Text = txtName.Text

        End If

    End Sub


#End Region

#Region "TextBox Events"

    ''' <summary>
    ''' Enter and Down move focus forward through the form's controls and Up moves it back;
    ''' SuppressKeyPress stops the text box from also handling the key.
    ''' </summary>
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote.KeyDown, txtName.KeyDown, txtID.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged

        ' The comparison stops endless recursion: setting Text raises TextChanged again, but on
        ' that pass the text is already upper-case. Replacing Text moves the caret, so it is put
        ' back at the end.
        If txtID.Text <> txtID.Text.ToUpper Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length, 0)
        End If

    End Sub
    '--- Validate data
    Private Sub txtID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated

        '--- Neu k co ma ve duyet.
        If mAction.ToUpper = gAddNewState Then
            ' In add mode a duplicate ID is reported as soon as the box is left, not only at Save,
            ' where mValidateData checks it again.
            If UnitBus.isExist(txtID.Text.Trim()) Then
                mShowMessage(constValidateDuplicateError, gCaptionConfirm, constValidateIDExistEng, gCaptionError)
                txtID.Focus()
            End If
        End If

        ' The ID is refused when mConvertNvarcharToVarchar changes its trimmed text; this check
        ' runs in every mode.
        If txtID.Text.Trim <> mConvertNvarcharToVarchar(txtID.Text.Trim) Then
            mShowMessage(constValidateSpecialCharError, constCaptionWarning, constValidateSpecialCharErrorEng, gCaptionError)
            txtID.Focus()
        End If
    End Sub

#End Region

#Region "Listview Events"

    ''' <summary>
    ''' Outside view mode, selection changes are ignored so an edit in progress is not overwritten
    ''' by another unit.
    ''' </summary>
    Private Sub lsvCurrencyList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvCurrencyList.SelectedIndexChanged

        If mAction <> gViewState Then Exit Sub

        Dim vItems As ListView.SelectedListViewItemCollection = lsvCurrencyList.SelectedItems
        Dim vItem As ListViewItem
        Dim vtmpValue As String = String.Empty
        ' Only the first selected item is used. When the selection is cleared the loop never runs,
        ' vtmpValue stays empty and the boxes keep what they show.
        For Each vItem In vItems
            vtmpValue = vItem.SubItems(0).Text
            mRowNo = vItem.Index
            Exit For
        Next
        If vtmpValue <> String.Empty Then
            mItemID = vtmpValue
            LoadForm(vtmpValue)
        End If
    End Sub

#End Region

#Region "Appicaiton Definded"

    ''' <summary>
    ''' Refuses the root unit, compared upper-cased and trimmed with gRootString, then asks for
    ''' confirmation. On Yes it deletes by ID through UnitBus, removes row mRowNo and selects the
    ''' first remaining row, which loads that unit.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If txtID.Text.ToUpper.Trim = gRootString Then
            mShowMessage(constRootError, gCaptionConfirm, constRootErrorEng, constRootCaption)
            Exit Sub
        End If
        If mShowMessage(gConfirmDelete, mStrCaption, constConfirmDeleteEng, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then

            Dim vEntity As New UnitEntity
            vEntity.ID = txtID.Text
            UnitBus.Delete(vEntity)

            lsvCurrencyList.Items.RemoveAt(mRowNo)
            mClearView()
            If lsvCurrencyList.Items.Count > 0 Then
                lsvCurrencyList.Focus()
                lsvCurrencyList.Items(0).Focused = True
                lsvCurrencyList.Items(0).Selected = True
            End If
        End If
    End Sub
#End Region

#Region "Short Key and Menu event"
    ''' <summary>
    ''' Each shortcut calls its button handler only when the mode fits and the button is enabled, so
    ''' a shortcut follows the same rules as a click.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If mAction = gViewState And btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If mAction = gViewState And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If mAction = gViewState And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Not binds before And, so Save acts only outside view mode and only while the Edit button is
    ''' enabled.
    ''' </summary>
    Private Sub mnuShortKey_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Not mAction = gViewState And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not mAction = gViewState And btnExit.Enabled Then
            btnCancel_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Exit goes through btnCancel_Click, which closes the form in view mode.
    ''' </summary>
    Private Sub mnuShortKey_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If mAction = gViewState And btnExit.Enabled Then
            btnCancel_Click(sender, e)
        End If
    End Sub

#End Region

End Class
