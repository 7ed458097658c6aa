Imports SMmodule.SMmodule
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports System.Windows.Forms
Imports UserCtr
Imports SMcommon

Public Class frmManagerUser
    ''' <summary>
    ''' Current editing mode: empty means view mode, otherwise it is one of the three ax values set
    ''' by btnAdd, btnEdit or btnSetPass. SetEditMode, SaveData, the Activated handler and
    ''' lsv_SelectedIndexChanged all branch on it, so it must be set back to empty whenever editing
    ''' ends.
    ''' </summary>
    Private mFlag As String = String.Empty
    ''' <summary>
    ''' Copied from mKey when the form is constructed, and passed as the second argument to
    ''' EncryptMD5 each time a password is saved.
    ''' </summary>
    Private mPassDefault As String = mKey
    ''' <summary>
    ''' Identifier handed to mSetRightForm each time SetViewMode runs; it stays Nothing when the
    ''' parameterless constructor is used.
    ''' </summary>
    Private itemIdx As String
    ''' <summary>
    ''' Index in lsv of the user last loaded into the detail controls. The edit branch of SaveData
    ''' writes the new full name into this row, so it must match the row that was selected when
    ''' editing started.
    ''' </summary>
    Private idxLsv As Integer


    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub

    Sub New(ByVal _itemID As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        itemIdx = _itemID
    End Sub



    ''' <summary>
    ''' Rebuilds lsv from the first table returned by UserBus.ListData, one row per data row, with
    ''' columns userID then userName. Row colours alternate by position: row 0 is AliceBlue, row 1
    ''' mColorEnable, row 2 AliceBlue again.
    ''' </summary>
    Private Sub LoadDatalsvUser()
        Try
            lsv.Items.Clear()

            Dim itmEty As New UserEntity
            Dim itmL As ListViewItem
            Dim dt As DataSet = UserBus.ListData
            ' When ListData returns Nothing the list is left empty and nothing is selected.
            If dt Is Nothing Then Exit Sub
            Dim i As Integer = 0
            Dim rowsData As DataRow
            For Each rowsData In dt.Tables(0).Rows
                itmEty = New UserEntity(rowsData)
                Dim arrTemp(1) As String
                arrTemp(0) = itmEty.userID
                arrTemp(1) = itmEty.userName
                itmL = New Windows.Forms.ListViewItem(arrTemp)
                lsv.Items.Add(itmL)

                If (i Mod 2 = 0) Then
                    itmL.BackColor = Color.AliceBlue
                Else
                    itmL.BackColor = mColorEnable
                End If
                i = i + 1
            Next
            lsv.Focus()

            ' Selecting row 0 raises lsv_SelectedIndexChanged, which loads that user into the
            ' detail controls because mFlag is empty at this point.
            If (lsv.Items.Count > 0) Then
                lsv.Items(0).Selected = True
                lsv.Items(0).Focused = True
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to browse mode. Action buttons are enabled, Save and Cancel are disabled,
    ''' and every input becomes read-only with the disabled colour. mSetRightForm runs last, after
    ''' the buttons are enabled, so anything it sets on the form is not overwritten here.
    ''' </summary>
    Private Sub SetViewMode()
        btnSave.Enabled = False
        btnCancel.Enabled = False
        btnAdd.Enabled = True
        btnSetPass.Enabled = True
        btnDelete.Enabled = True
        btnViewRight.Enabled = True
        btnExit.Enabled = True
        btnEdit.Enabled = True

        chkIsEditCode.Enabled = False
        chkIsHidePrice.Enabled = False

        With txtUserID
            .ReadOnly = True
            .BackColor = mColorDisable
        End With

        With txtFullName
            .ReadOnly = True
            .BackColor = mColorDisable
        End With

        With txtPass
            .ReadOnly = True
            .BackColor = mColorDisable
        End With

        With txtComfirm
            .ReadOnly = True
            .BackColor = mColorDisable
        End With

        '' combobox StoreID
        cboStore.Enabled = False
        ' A read-only grid keeps store rows from being ticked outside edit mode.
        dgStore.ReadOnly = True

        mSetRightForm(Me, itemIdx)
    End Sub

    ''' <summary>
    ''' Unlocks inputs according to mFlag, so the caller must assign mFlag first. With mFlag empty,
    ''' only the buttons change and the inputs stay as SetViewMode left them.
    ''' </summary>
    Private Sub SetEditMode()
        btnSave.Enabled = True
        btnCancel.Enabled = True
        btnAdd.Enabled = False
        btnSetPass.Enabled = False
        btnDelete.Enabled = False
        btnViewRight.Enabled = False
        btnExit.Enabled = False
        btnEdit.Enabled = False

        ' Edit mode. The user ID stays locked because SaveData looks the record up by its text.
        ' Passwords stay locked because they are changed only in set-password mode. The name, both
        ' flags and the store controls open.
        If (mFlag = ax(736421660)) Then   ''edit 
            chkIsEditCode.Enabled = True
            chkIsHidePrice.Enabled = True

            With txtUserID
                .ReadOnly = True
                .BackColor = mColorDisable
            End With

            With txtFullName
                .ReadOnly = False
                .BackColor = mColorEnable
            End With

            With txtPass
                .ReadOnly = True
                .BackColor = mColorDisable
            End With

            With txtComfirm
                .ReadOnly = True
                .BackColor = mColorDisable
            End With

            '' combobox StoreID
            cboStore.Enabled = True
            dgStore.ReadOnly = False
        ElseIf (mFlag = ax(736382485)) Then
            chkIsEditCode.Enabled = False
            chkIsHidePrice.Enabled = False

            With txtUserID
                .ReadOnly = True
                .BackColor = mColorDisable
            End With

            With txtFullName
                .ReadOnly = True
                .BackColor = mColorDisable
            End With

            With txtPass
                .ReadOnly = False
                .BackColor = mColorEnable
            End With

            With txtComfirm
                .ReadOnly = False
                .BackColor = mColorEnable
            End With

            '' combobox StoreID
            cboStore.Enabled = False
            dgStore.ReadOnly = True
        ElseIf (mFlag = ax(736421666)) Then
            chkIsEditCode.Enabled = True
            chkIsHidePrice.Enabled = True

            With txtUserID
                .ReadOnly = False
                .BackColor = mColorEnable
            End With

            With txtFullName
                .ReadOnly = False
                .BackColor = mColorEnable
            End With

            With txtPass
                .ReadOnly = False
                .BackColor = mColorEnable
            End With

            With txtComfirm
                .ReadOnly = False
                .BackColor = mColorEnable
            End With

            '' combobox StoreID
            cboStore.Enabled = True
            dgStore.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Validates a new user and stops at the first failure, showing a message and focusing the
    ''' offending control. The checks run in this order: the user ID contains the ax(736410673)
    ''' text, the trimmed user ID is blank, the trimmed password and confirmation differ, or no
    ''' store is chosen.
    ''' </summary>
    Private Function isValidUserID() As Boolean
        If (txtUserID.Text.IndexOf(ax(736410673)) >= 0) Then
            mShowMessage(ax(736382467), ax(736406899), ax(736382698), String.Empty)
            txtUserID.Focus()
            Return False
        ElseIf (txtUserID.Text.Trim = String.Empty) Then
            mShowMessage(ax(736382467), ax(736406899), ax(736382613), String.Empty)
            txtUserID.Focus()
            Return False
        ElseIf (txtPass.Text.Trim <> txtComfirm.Text.Trim) Then
            mShowMessage(ax(736381266), ax(736406899), ax(736381255), String.Empty)
            txtPass.Focus()
            Return False
        ElseIf (cboStore.SelectedValue & String.Empty = String.Empty) Then
            mShowMessage(String.Empty, ax(736406899), ax(736381398), String.Empty)
            cboStore.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Looks for the trimmed user ID among the IDs in column 0 of lsv, using case-sensitive
    ''' equality, so "abc" does not match "ABC". On a match it shows a message and focuses
    ''' txtUserID.
    ''' </summary>
    Private Function CheckExists() As Boolean
        Dim itmL As ListViewItem
        Dim found As Boolean = False
        For Each itmL In lsv.Items
            If (itmL.SubItems(0).Text = txtUserID.Text.Trim) Then
                found = True
                Exit For
            End If
        Next
        If (found = True) Then
            mShowMessage(String.Empty, ax(736425962), ax(736381319), mStrCaptionMessage)
            txtUserID.Focus()
        End If
        Return found
    End Function

    ''' <summary>
    ''' Persists the form according to mFlag; any other value, including empty, does nothing. When a
    ''' check fails, the branch exits with mFlag unchanged, so the form stays in the same mode with
    ''' the input kept for correction.
    ''' </summary>
    Private Sub SaveData()
        Dim usrEnt As New UserEntity
        Dim utl As New Utility

        If (mFlag = ax(736382485)) Then   ''set password for user
            If (txtPass.Text.Trim <> txtComfirm.Text.Trim) Then
                mShowMessage(ax(736381266), ax(736406899), ax(736381255), String.Empty)
                txtPass.Focus()
                Exit Sub
            End If
            ' The record is re-fetched by ID so that only the name and password are replaced and
            ' its other fields keep their stored values.
            usrEnt = UserBus.GetItemByKey(txtUserID.Text)
            ' The name box is read-only in this mode, so this writes back the name that was loaded
            ' for the user.
            usrEnt.userName = txtFullName.Text
            usrEnt.passWord = utl.EncryptMD5(txtPass.Text, mPassDefault)
            UserBus.Update(usrEnt)
            mShowMessage(String.Empty, ax(736406899), ax(736395947), mStrCaptionMessage)
            ' The password boxes are cleared so the entered password is not left on screen in view
            ' mode.
            txtPass.Text = String.Empty
            txtComfirm.Text = String.Empty
            mFlag = String.Empty
            SetViewMode()
        ElseIf (mFlag = ax(736421660)) Then  ''edit
            ' The stored record is fetched first so that fields this form does not show survive
            ' the update.
            usrEnt = UserBus.GetItemByKey(txtUserID.Text)
            usrEnt.userName = txtFullName.Text
            usrEnt.IsEditCode = chkIsEditCode.Checked
            usrEnt.isHidePrice = chkIsHidePrice.Checked
            UserBus.Update(usrEnt)
            mFlag = String.Empty
            SetViewMode()
            ' idxLsv points at the row that was loaded for editing, so its name column is updated
            ' in place instead of reloading the whole list.
            Dim itmL As ListViewItem = lsv.Items(idxLsv)
            itmL.SubItems(1).Text = txtFullName.Text

            ' With no store chosen the user's stores are left as they are.
            If (cboStore.SelectedValue & String.Empty = String.Empty) Then Exit Sub

            ' Store links are replaced as a whole. All of the user's rows are deleted, then the
            ' chosen store is added with True and each ticked grid row with False.
            User_StoreBus.DeleteByUserID(txtUserID.Text)

            ''save Store manager.
            Dim usrStore As New User_StoreEntity(txtUserID.Text, cboStore.SelectedValue & String.Empty, True)  ''store default manage

            User_StoreBus.AddNew(usrStore)

            Dim row As DataGridViewRow
            For Each row In dgStore.Rows
                usrStore = New User_StoreEntity(txtUserID.Text, row.Cells(ax(736403843)).Value & String.Empty, False)
                ' A ticked row equal to the chosen store is skipped, so that store is not stored
                ' twice. Example: the combo holds S1 and S1 and S2 are ticked, so the rows written
                ' are (S1, True) and (S2, False).
                If ((row.Cells(ax(736407343)).Value = True) And (row.Cells(ax(736403843)).Value & String.Empty <> cboStore.SelectedValue & String.Empty)) Then   ''kiem tra cac store duoc chon
                    User_StoreBus.AddNew(usrStore)
                End If
            Next
        ElseIf mFlag = ax(736421666) Then
            ' Validation and then the duplicate check must both pass before anything is written.
            If isValidUserID() = False Then Exit Sub
            If CheckExists() = True Then Exit Sub

            usrEnt.userID = txtUserID.Text
            usrEnt.userName = txtFullName.Text
            usrEnt.IsEditCode = chkIsEditCode.Checked
            usrEnt.isHidePrice = chkIsHidePrice.Checked
            usrEnt.passWord = utl.EncryptMD5(txtPass.Text, mPassDefault)
            UserBus.AddNew(usrEnt)

            mShowMessage(String.Empty, ax(736406899), ax(736381037), mStrCaptionMessage)
            txtPass.Text = String.Empty
            txtComfirm.Text = String.Empty


            ''save Store manager.
            Dim usrStore As New User_StoreEntity(txtUserID.Text, cboStore.SelectedValue & String.Empty, True)  ''store default manage

            ' No delete is needed before this insert, unlike the edit branch, because the user has
            ' just been created.
            User_StoreBus.AddNew(usrStore)

            Dim row As DataGridViewRow
            For Each row In dgStore.Rows
                usrStore = New User_StoreEntity(txtUserID.Text, row.Cells(ax(736403843)).Value & String.Empty, False)
                If ((row.Cells(ax(736407343)).Value = True) And (row.Cells(ax(736403843)).Value & String.Empty <> cboStore.SelectedValue & String.Empty)) Then   ''kiem tra cac store duoc chon
                    User_StoreBus.AddNew(usrStore)
                End If
            Next

            ' The new user is appended to the end of lsv instead of reloading the list, then
            ' selected. idxLsv becomes its index: with 5 rows already present, the new row is
            ' index 5.
            Dim itmL As ListViewItem
            Dim arrTemp(1) As String
            arrTemp(0) = usrEnt.userID
            arrTemp(1) = usrEnt.userName
            itmL = New Windows.Forms.ListViewItem(arrTemp)
            lsv.Items.Add(itmL)
            lsv.Update()


            lsv.Focus()
            lsv.Items(lsv.Items.Count - 1).Selected = True
            lsv.Items(lsv.Items.Count - 1).Focused = True
            idxLsv = lsv.Items.Count - 1

            mFlag = String.Empty
            SetViewMode()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the user named in txtUserID, clears the name fields, removes the selected list row
    ''' and reselects the first row. It then deletes the user's store links. Any exception is passed
    ''' to mShowException.
    ''' </summary>
    Private Sub DeleteUser()
        Try
            ' The ID is kept here because txtUserID is cleared and then refilled by the selection
            ' handler before the store links are deleted.
            Dim itmEty As New UserEntity
            itmEty.userID = txtUserID.Text
            UserBus.Delete(txtUserID.Text)
            Me.txtUserID.Text = String.Empty
            Me.txtFullName.Text = String.Empty


            '' remove in ListView 
            If lsv.SelectedItems.Count > 0 Then
                lsv.Items.RemoveAt(lsv.SelectedItems(0).Index)
            End If
            lsv.Update()
            lsv.Focus()
            If lsv.Items.Count > 0 Then
                ' Selecting the first remaining row loads that user into the detail controls
                ' through lsv_SelectedIndexChanged.
                lsv.Items(0).Selected = True
                lsv.Items(0).Focused = True
            End If


            ''delete UserStore
            User_StoreBus.DeleteByUserID(itmEty.userID)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the shown user whenever the form is activated, for example after the rights dialog
    ''' closes. This happens only in view mode, so an edit in progress is not overwritten.
    ''' </summary>
    Private Sub frmManagerUser_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        If txtUserID.Text <> String.Empty AndAlso mFlag = String.Empty Then
            LoadData2txt(txtUserID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Order matters: captions first, then cboStore's list, then view mode, then users. Users come
    ''' last so that selecting the first row can set cboStore's value from a list that is already
    ''' loaded.
    ''' </summary>
    Private Sub frmManagerUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''Fill Multi-language to control 
        mFillTitleControl(CType(Me, Form), mStrLang)

        LoadStore()
        SetViewMode()

        LoadDatalsvUser()

    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The flag is set before SetEditMode, which reads it. Only the ID and name are cleared; the
    ''' check boxes, the store combo and the grid keep the values of the user shown before.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mFlag = ax(736421666)
        SetEditMode()

        With txtUserID
            .Text = String.Empty
            .ReadOnly = False
            .BackColor = mColorEnable
            .Focus()
        End With

        txtFullName.Text = String.Empty

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        mFlag = ax(736421660)
        SetEditMode()
        txtFullName.Focus()
    End Sub

    Private Sub btnSetPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetPass.Click
        mFlag = ax(736382485)
        SetEditMode()
        txtPass.Focus()
    End Sub

    ''' <summary>
    ''' Restores view mode and clears the inputs. It then calls the selection handler for the row
    ''' that is still selected, so the fields are refilled from stored data and unsaved changes are
    ''' dropped. mFlag must already be empty, because the handler exits while a mode is set.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            SetViewMode()

            mFlag = String.Empty

            Me.txtUserID.Text = String.Empty
            Me.txtFullName.Text = String.Empty
            txtPass.Text = String.Empty
            txtComfirm.Text = String.Empty

            lsv.Focus()
            If (lsv.Items.Count > 0) Then
                Dim itmSlt As System.Windows.Forms.ListView.SelectedListViewItemCollection = lsv.SelectedItems
                If itmSlt.Count > 0 Then
                    ' Setting Selected on an item that is already selected does not raise
                    ' SelectedIndexChanged, so the handler is invoked directly below.
                    lsv.Items(lsv.SelectedItems(0).Index).Selected = True
                    lsv.Items(lsv.SelectedItems(0).Index).Focused = True
                    lsv_SelectedIndexChanged(sender, e)
                End If
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Opens the rights dialog for the user in txtUserID. When it closes, the Activated handler
    ''' reloads that user.
    ''' </summary>
    Private Sub btnViewRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewRight.Click
        Dim sendForm As frmManagerUserRight = New frmManagerUserRight(txtUserID.Text)
        mShowFromDialog(sendForm)
    End Sub

    ''' <summary>
    ''' Fills cboStore from StoreBus.GetListArr through mLoadComboBox, then clears the selection so
    ''' no store is preselected. When the list is empty the combo is not filled.
    ''' </summary>
    Private Sub LoadStore()
        Dim arrStore As ArrayList = StoreBus.GetListArr
        If (arrStore.Count > 0) Then
            mLoadComboBox(cboStore, arrStore, ax(736422635), ax(736427615), ax(736427615))
            cboStore.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Loads one user into the detail controls. The name and flags come from UserBus, and the store
    ''' flagged True from User_StoreBus goes into cboStore, or no selection if there is none.
    ''' dgStore is then rebound to a freshly fetched store table, and each grid row whose store ID
    ''' matches any store linked to the user is ticked.
    ''' </summary>
    Private Sub LoadData2txt(ByVal _itmKey As String)
        Dim row As DataGridViewRow

        Dim usrEnt As UserEntity = UserBus.GetItemByKey(_itmKey)

        txtUserID.Text = _itmKey
        txtFullName.Text = usrEnt.userName
        chkIsEditCode.Checked = usrEnt.IsEditCode
        chkIsHidePrice.Checked = usrEnt.isHidePrice

        ''Load StoreManager
        Dim usrStore As User_StoreEntity = User_StoreBus.GetItemByUser_Primary(_itmKey, True)
        If Not usrStore Is Nothing Then
            cboStore.SelectedValue = usrStore.StoreID
        Else
            cboStore.SelectedIndex = -1
        End If

        Dim dtStore As DataTable
        dtStore = BussinessTier.StoreBus.GetListTable
        dgStore.AutoGenerateColumns = False
        ' Rebinding to a new table rebuilds the grid rows, so ticks left from the previously shown
        ' user are replaced.
        dgStore.DataSource = dtStore

        ''load Other Store user manage.
        Dim arrStore As ArrayList = User_StoreBus.ListByUserID(_itmKey)
        Dim sto As User_StoreEntity
        For Each sto In arrStore
            For Each row In dgStore.Rows
                If (row.Cells(ax(736403843)).Value & String.Empty = sto.StoreID) Then
                    row.Cells(ax(736407343)).Value = True     ''Kiem tra ben luoi
                    ' The tick is committed at once so the cell holds the new value instead of a
                    ' pending edit.
                    dgStore.CommitEdit(DataGridViewDataErrorContexts.Commit)    ''   Commit edit
                    ' Leaving the inner loop after the first matching row means each linked store
                    ' ticks at most one grid row.
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Loads the selected user and records its row index, but only in view mode, so selection
    ''' changes while adding or editing do not overwrite the inputs. If several rows are selected,
    ''' each is loaded in turn and the last one stays shown.
    ''' </summary>
    Private Sub lsv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        Try
            If mFlag <> String.Empty Then Exit Sub
            If mFlag <> String.Empty Then Exit Sub
            ''Load Data and fill into control
            Dim itmL As ListViewItem
            For Each itmL In lsv.SelectedItems
                LoadData2txt(itmL.SubItems(0).Text)
                idxLsv = itmL.Index
            Next
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


#Region "Keypress"
    ''' <summary>
    ''' Enter or Down moves focus forward and Up moves it back, giving the order user ID, full name,
    ''' password, confirmation, Save.
    ''' </summary>
    Private Sub txtUserID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserID.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            txtFullName.Focus()
        End If
    End Sub

    Private Sub txtFullName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFullName.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            txtPass.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtUserID.Focus()
        End If
    End Sub

    Private Sub txtPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPass.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            txtComfirm.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtFullName.Focus()
        End If
    End Sub

    Private Sub txtComfirm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComfirm.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            btnSave.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            txtPass.Focus()
        End If

    End Sub
#End Region


    ''' <summary>
    ''' The entered ID is trimmed and lower-cased before comparison, so " ABC" is compared as "abc".
    ''' A match with ax(736408253) only shows a message. Any other user is deleted only when the
    ''' confirmation returns Yes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If txtUserID.Text.Trim.ToLower = ax(736408253) Then
            mShowMessage(String.Empty, ax(736420445), ax(736380960), ax(736380931))
        ElseIf mShowMessage(String.Empty, ax(736420190), ax(736381171), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            DeleteUser()
        End If
    End Sub
End Class
