' Manages a list of expense records on a Windows Forms screen. A list view shows each record's ID
' and name, and three text boxes show the selected record's ID, name and note. The form switches
' between browse, add and edit modes, held in mstrShortKey. For each mode, mSetButtonState sets
' the read-only flags, colours and button states; btnEdit also acts as OK and btnExit as Close or
' cancel. Records are read and written through ExpenseBus: selecting a row loads its details, and
' OK runs IsValidData and then DoUpdate, which saves the record and patches the list view in
' place. mintRowFocus and mstrRowFocus remember the last browsed row so cancel and delete can find
' it again.
Imports VELRIVIA.Protect
Imports SMmodule.SMmodule
Imports SMcommon.SMcommon
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier


Public Class frmExpenseList

#Region "   --- Member variables ---"
    ''' <summary>
    ''' Current mode; the form starts in browse, and every handler branches on this value.
    ''' </summary>
    Private mstrShortKey As String = cstrMdBrowse
    ''' <summary>
    ''' ID of the last browsed row, or of a newly added one; cancel reloads this record's details.
    ''' </summary>
    Private mstrRowFocus As String = String.Empty
    ''' <summary>
    ''' List index of the same row; delete, cancel and the edit branch of DoUpdate use it to reach
    ''' the row.
    ''' </summary>
    Private mintRowFocus As Integer
    ''' <summary>
    ''' These caption and tooltip pairs are swapped onto btnEdit and btnExit when entering or
    ''' leaving add and edit mode.
    ''' </summary>
    Private cmstrModifyCaption As String = cstrModify
    Private cmstrModifyTooltip As String = cstrBtnModifyTooltip
    Private cmstrOKCaption As String = cstrOK
    Private cmstrOKTooltip As String = cstrOKTooltip
    Private cmstrDeleteCaption As String = cstrDelete
    Private cmstrDeleteTooltip As String = cstrDeleteTooltip
    Private cmstrCloseCaption As String = cstrClose
    Private cmstrCloseTooltip As String = cstrCloseTooltip
    ''' <summary>
    ''' cEnableColor (WhiteSmoke) is applied to read-only boxes and cDisableColor (White) to
    ''' editable ones.
    ''' </summary>
    Private cEnableColor As System.Drawing.Color = Drawing.Color.WhiteSmoke
    Private cDisableColor As System.Drawing.Color = Drawing.Color.White
    ''' <summary>
    ''' Search field choices bound to cboSearch; filled once on load.
    ''' </summary>
    Private marrDataSource As ArrayList = New ArrayList
    Private mblnIsComboBox As Boolean = False
    ''' <summary>
    ''' Passed to mSetRightForm and mSetButtonContainerEnableChanged; stays Nothing when the
    ''' parameterless constructor is used.
    ''' </summary>
    Private mstrItemToFind As String
#End Region

#Region "   --- Public methods ---"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        InitializeComponent()
        mstrItemToFind = _itemID
    End Sub
#End Region

#Region "   --- Private methods ---"
    '----------------------------------------------
    Private Sub frmExpenseList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------------------------------
        ' Lay quyen
        mSetRightForm(Me, mstrItemToFind)
        '---------------------------------------
        mFillTitleControl(Me, mStrLang)
        'SET UP INITIAL STATE
        mSetButtonState(mstrShortKey)
        'DISPLAY LIST
        mDisplayList()
        ' The search combo is filled after the list is shown.
        mLoadDataSoureComboBox()
        'SET FOCUS
        If lsvList.Items.Count > 0 Then
            ' Selecting the first row while in browse mode raises SelectedIndexChanged, which
            ' loads that record into the detail boxes.
            lsvList.Focus()
            lsvList.Items.Item(0).Focused = True
            lsvList.Items.Item(0).Selected = True
        End If
    End Sub

    '----------------------------------------------
    Private Sub mSetButtonState(ByVal strShortKey As String)
        ' Modes are compared upper-cased; an unknown mode leaves the controls as they are, but the
        ' container call below still runs.
        Select Case strShortKey.ToUpper
            Case Is = cstrMdBrowse
                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtNote.ReadOnly = True
                txtID.BackColor = cEnableColor
                txtName.BackColor = cEnableColor
                txtNote.BackColor = cEnableColor
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True
            Case Is = cstrMdAdd
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtNote.ReadOnly = False
                txtID.BackColor = cDisableColor
                txtName.BackColor = cDisableColor
                txtNote.BackColor = cDisableColor
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                ' In add mode btnEdit stays enabled because it acts as the OK button.
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
            Case Is = cstrMdEdit
                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtNote.ReadOnly = False
                txtID.BackColor = cEnableColor
                txtName.BackColor = cDisableColor
                txtNote.BackColor = cDisableColor
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
        End Select
        ' Runs after the per-mode settings on every mode change.
        mSetButtonContainerEnableChanged(panRight, mstrItemToFind)
    End Sub

    '----------------------------------------------
    Private Sub mDisplayList()
        ' Full reload from ExpenseBus. Unlike the overload, this version neither handles Nothing
        ' nor selects a row.
        lsvList.Items.Clear()

        Dim arrSourceData As ArrayList = ExpenseBus.GetListArr
        Dim objExpense As ExpenseEntity
        Dim lstvItem As ListViewItem
        Dim itemCount As Integer
        For Each objExpense In arrSourceData
            ' The ID is the item text (SubItems(0)) and the name is SubItems(1); the selection
            ' handler and DoUpdate depend on this layout.
            Dim strCells(1) As String
            strCells(0) = objExpense.ID
            strCells(1) = objExpense.Name

            lstvItem = New ListViewItem(strCells)
            lsvList.Items.Add(lstvItem)
            ' Rows alternate by position: index 0 White, 1 AliceBlue, 2 White, and so on.
            If (itemCount Mod 2 = 0) Then
                lstvItem.BackColor = System.Drawing.Color.White
            Else
                lstvItem.BackColor = System.Drawing.Color.AliceBlue
            End If
            itemCount = itemCount + 1
        Next
    End Sub

    '----------------------------------------------
    Private Sub mDisplayList(ByVal arrSourceData As ArrayList)
        ' The list is cleared before the Nothing check, so a Nothing result shows an empty list.
        lsvList.Items.Clear()
        If arrSourceData Is Nothing Then Exit Sub

        Dim objExpense As ExpenseEntity
        Dim lstvItem As ListViewItem
        Dim itemCount As Integer
        For Each objExpense In arrSourceData
            Dim strCells(1) As String
            strCells(0) = objExpense.ID
            strCells(1) = objExpense.Name

            lstvItem = New ListViewItem(strCells)
            lsvList.Items.Add(lstvItem)
            If (itemCount Mod 2 = 0) Then
                lstvItem.BackColor = System.Drawing.Color.White
            Else
                lstvItem.BackColor = System.Drawing.Color.AliceBlue
            End If
            itemCount = itemCount + 1
        Next
        ' A non-empty result selects its first row, which reloads the details; an empty result
        ' blanks the detail boxes instead.
        If lsvList.Items.Count > 0 Then
            lsvList.Focus()
            lsvList.Items.Item(0).Focused = True
            lsvList.Items.Item(0).Selected = True
        Else
            mInitDetailInfo()
        End If

    End Sub

    '----------------------------------------------
    Private Sub mLoadDataSoureComboBox()
        Dim objCBoItem As ObjectForComboBox
        ' The value members "ID" and "NAME" are the keys btnSearch_Click matches after
        ' upper-casing.
        objCBoItem = New ObjectForComboBox("ID", "Mã chi phí", "Tìm theo mã")
        marrDataSource.Add(objCBoItem)
        objCBoItem = New ObjectForComboBox("NAME", "Tên chi phí", "Tìm theo tên")
        marrDataSource.Add(objCBoItem)
        mblnIsComboBox = False
        ' The last three arguments name the ObjectForComboBox properties used for the value and
        ' the two display texts.
        mLoadComboBox(cboSearch, marrDataSource, "ValueMember", "TextVN", "TextEN")
        mblnIsComboBox = True
    End Sub

    '----------------------------------------------
    Private Sub mInitDetailInfo()
        ' Clears only the detail boxes; the remembered row ID and index are kept.
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtNote.Text = String.Empty
    End Sub

    '----------------------------------------------
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The mode is set first so mSetButtonState applies the add layout; then btnEdit becomes OK
        ' and btnExit becomes Close, with icon set 2.
        mstrShortKey = cstrMdAdd
        mSetButtonState(mstrShortKey)
        mSetCaptionForButton(btnEdit, cmstrOKCaption, cmstrOKTooltip)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, cmstrCloseCaption, cmstrCloseTooltip)
        mSetIconButton(btnExit, 2)
        ' The boxes are cleared so the new record is typed into an empty form.
        mInitDetailInfo()
        txtID.Focus()
    End Sub

    '----------------------------------------------
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Plays two roles: in browse it starts editing, and in add or edit it confirms and saves.
        Select Case mstrShortKey.ToUpper
            Case Is = cstrMdBrowse
                ' Editing needs a record loaded into the detail boxes.
                If txtID.Text.Trim = String.Empty Then Exit Sub
                mstrShortKey = cstrMdEdit
                mSetButtonState(mstrShortKey)
                mSetCaptionForButton(btnEdit, cmstrOKCaption, cmstrOKTooltip)
                mSetIconButton(btnEdit, 2)
                mSetCaptionForButton(btnExit, cmstrCloseCaption, cmstrCloseTooltip)
                mSetIconButton(btnExit, 2)
                txtName.Focus()
            Case Is = cstrMdEdit, cstrMdAdd
                ' If validation fails the form stays in add or edit mode with the typed values
                ' kept.
                If Not IsValidData() Then Exit Sub
                ' DoUpdate must run before the mode is reset because it branches on mstrShortKey.
                DoUpdate()
                mstrShortKey = cstrMdBrowse
                mSetButtonState(mstrShortKey)
                mSetCaptionForButton(btnEdit, cmstrModifyCaption, cmstrModifyTooltip)
                mSetIconButton(btnEdit, 1)
                mSetCaptionForButton(btnExit, cmstrDeleteCaption, cmstrDeleteTooltip)
                mSetIconButton(btnExit, 1)
        End Select
    End Sub

    '----------------------------------------------
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' In browse this closes the form; in add or edit it cancels, discarding the typed values
        ' and reloading the remembered record.
        Select Case mstrShortKey.ToUpper
            Case Is = cstrMdBrowse
                Me.Close()
            Case Is = cstrMdEdit, cstrMdAdd
                mstrShortKey = cstrMdBrowse
                mSetButtonState(mstrShortKey)
                mSetCaptionForButton(btnEdit, cmstrModifyCaption, cmstrModifyTooltip)
                mSetCaptionForButton(btnExit, cmstrDeleteCaption, cmstrDeleteTooltip)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                mInitDetailInfo()
                ' If no row was ever selected, mstrRowFocus is empty, the reload is skipped and
                ' the boxes stay blank.
                mDisplayDetailInfo(mstrRowFocus)
                If lsvList.Items.Count > 0 Then
                    lsvList.Focus()
                    ' The mode is already browse here, so reselecting the remembered index fires
                    ' the selection handler and loads the details again.
                    lsvList.Items.Item(mintRowFocus).Focused = True
                    lsvList.Items.Item(mintRowFocus).Selected = True
                End If
        End Select
    End Sub

    '----------------------------------------------
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If txtID.Text.Trim = String.Empty Then Exit Sub
        ' Only a Yes answer in the confirmation dialog goes on to delete.
        If mShowMessage("", mCONST_YESNO, "", mStrCaptionMessage) = DialogResult.Yes Then
            Dim objExpense As ExpenseEntity = New ExpenseEntity
            ' Only the ID is filled in on the entity passed to Delete.
            objExpense.ID = txtID.Text
            ExpenseBus.Delete(objExpense)
            ' The row is removed by the remembered index, which the selection handler sets
            ' together with the ID shown in txtID.
            lsvList.Items.RemoveAt(mintRowFocus)
            mInitDetailInfo()
            ' Afterwards the first row is selected, which loads its details.
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items.Item(0).Focused = True
                lsvList.Items.Item(0).Selected = True
            End If
        End If
    End Sub

    '----------------------------------------------
    Private Sub mDisplayDetailInfo(ByVal _ID As String)
        ' An empty ID does nothing and leaves the boxes unchanged.
        If _ID = String.Empty Then Exit Sub
        Dim objExpense As ExpenseEntity
        ' Loads the full record, including Note, which the list view does not show.
        objExpense = ExpenseBus.GetItemByKey(_ID)
        txtID.Text = objExpense.ID
        txtName.Text = objExpense.Name
        txtNote.Text = objExpense.Note
    End Sub

    Private Function IsValidData() As Boolean
        ' Only add mode is checked: the ID must be non-blank and must not already exist according
        ' to ExpenseBus.isExist on the trimmed text.
        If mstrShortKey = cstrMdAdd Then
            If txtID.Text.Trim = String.Empty Then
                mShowMessage("Xin vui lòng nhập mã chi phí", cstrCaptionMsgBoxWarning, "Mã loại chi phí không thể bỏ trống", cstrMessageKhongTiepTuc)
                txtID.Focus()
                Return False
            End If
            If ExpenseBus.isExist(txtID.Text.Trim) Then
                mShowMessage("Mã chi phí đã tồn tại trong hệ thống", cstrCaptionMsgBoxWarning, "Mã chi phí đã tồn tại trong hệ thống", cstrMessageKhongTiepTuc)
                txtID.Focus()
                Return False
            End If
        End If
        ' The edit branch is empty, so edits always pass validation.
        If mstrShortKey = cstrMdEdit Then
            ' Xoa bo trong 19/02/2010
        End If

        Return True
    End Function

    Private Sub DoUpdate()
        Dim lstItem As ListViewItem

        ' Saves the new record, then appends a row at the end without the alternating row colour.
        If mstrShortKey.ToUpper = cstrMdAdd Then
            Dim objExpense As ExpenseEntity = New ExpenseEntity
            With objExpense
                .ID = txtID.Text
                .Name = txtName.Text
                .Note = txtNote.Text
            End With
            ExpenseBus.AddNew(objExpense)

            Dim strCells(1) As String
            strCells(0) = objExpense.ID
            strCells(1) = objExpense.Name

            lstItem = New ListViewItem(strCells)
            lsvList.Items.Add(lstItem)

            lsvList.Focus()
            ' The mode is still add here, so the selection handler returns early; the row index
            ' and ID are therefore set explicitly. Example: with 5 rows, the new row gets index 4
            ' once added.
            lsvList.Items(lsvList.Items.Count - 1).Focused = True
            lsvList.Items(lsvList.Items.Count - 1).Selected = True
            mintRowFocus = lsvList.Items.Count - 1
            mstrRowFocus = objExpense.ID


        ElseIf mstrShortKey.ToUpper = cstrMdEdit Then
            Dim objExpense As ExpenseEntity = New ExpenseEntity
            With objExpense
                .ID = txtID.Text
                .Name = txtName.Text
                .Note = txtNote.Text
            End With
            ' Only the name cell of the remembered row is rewritten; the ID cannot change because
            ' txtID is read-only in edit mode.
            ExpenseBus.Update(objExpense)

            lstItem = lsvList.Items(mintRowFocus)
            lstItem.SubItems(1).Text = txtName.Text
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Blank search text reloads the whole list.
        If txtSearch.Text.Trim = String.Empty Then
            mDisplayList(ExpenseBus.GetListArr)
            Exit Sub
        End If
        ' The selected combo value, upper-cased, picks the search; any value other than ID or NAME
        ' leaves the list unchanged.
        Dim strKey As String = cboSearch.SelectedValue.ToString.ToUpper
        Dim arrResult As ArrayList
        If strKey = "ID" Then
            ' The search text is passed untrimmed.
            arrResult = ExpenseBus.SearchByID(txtSearch.Text)
            mDisplayList(arrResult)
        ElseIf strKey = "NAME" Then
            arrResult = ExpenseBus.SearchByName(txtSearch.Text)
            mDisplayList(arrResult)
        End If
    End Sub

    Private Sub mGoNextControlExtend(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown, _
     txtNote.KeyDown, txtID.KeyDown

        ' Enter and Down move forward and Up moves back through the tab order, wrapping at the
        ' ends; SuppressKeyPress stops the key from reaching the text box.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Up) Then
            e.SuppressKeyPress = True
            SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Searching by Enter is allowed only in browse mode, the same mode in which btnSearch is
        ' enabled.
        If (e.KeyCode = Keys.Enter) AndAlso mstrShortKey = cstrMdBrowse Then
            btnSearch_Click(sender, e)
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items.Item(0).Focused = True
                lsvList.Items.Item(0).Selected = True
            End If
        End If
    End Sub

    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        ' Enter in the combo moves focus to the search text box.
        If (e.KeyCode = Keys.Enter) Then
            txtSearch.Focus()
        End If
    End Sub

    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        ' Forces upper case; setting Text raises this event again, but the second pass finds the
        ' text already upper-case and stops. The caret is put back at the end, so typing "ab1"
        ' shows "AB1" with the cursor after the 1.
        If Not txtID.Text.ToUpper = txtID.Text Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub

    Private Sub txtID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated
        ' Runs when focus leaves txtID; in add mode it warns about a duplicate ID and returns
        ' focus to the box.
        If mstrShortKey.ToUpper = cstrMdAdd Then
            If ExpenseBus.isExist(txtID.Text.Trim) Then
                mShowMessage("Mã chi phí đã tồn tại trong hệ thống", cstrCaptionMsgBoxWarning, cstrCaptionOtherModule, cstrMessageQuayTroVe)
                txtID.Focus()
            End If
        End If

        ' Any difference between the ID and the result of mConvertNvarcharToVarchar shows a
        ' message and refocuses the box, in every mode.
        If txtID.Text.Trim <> mConvertNvarcharToVarchar(txtID.Text.Trim) Then
            mShowMessage("Mã chi phí chỉ nhập các ký tự từ A đến Z và số", "", "Lỗi nhập mã chi phí", cstrMessageQuayTroVe)
            txtID.Focus()
        End If
    End Sub

#End Region

    Private Sub lsvList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvList.SelectedIndexChanged
        ' Ignored outside browse, so selection changes made by DoUpdate or during add and edit do
        ' not overwrite the boxes.
        If mstrShortKey <> cstrMdBrowse Then Exit Sub
        Dim objSelectItems As ListView.SelectedListViewItemCollection = lsvList.SelectedItems
        Dim objItem As ListViewItem
        Dim strID As String = String.Empty
        ' Only the first selected item is used.
        For Each objItem In objSelectItems
            strID = objItem.SubItems(0).Text
            mintRowFocus = objItem.Index
            Exit For
        Next
        ' The event also fires when the selection is cleared; then strID stays empty and the
        ' remembered row and boxes keep their previous values.
        If Not (strID = String.Empty) Then
            mstrRowFocus = strID
            mDisplayDetailInfo(strID)
        End If
    End Sub

    Private Sub cMenuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        ' The menu shortcuts forward to the button handlers only when the mode and the button's
        ' enabled state allow that action.
        If mstrShortKey = cstrMdBrowse And btnAdd.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    '--------------------------------------------------------------
    Private Sub btnEdit_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        ' Only in browse, so this shortcut can start editing but not save.
        If mstrShortKey = cstrMdBrowse And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub btnDelete_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If mstrShortKey = cstrMdBrowse And btnDelete.Enabled = True Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    '--------------------------------------------------------------
    Private Sub mnuShortKey_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Only outside browse, so this shortcut runs the save branch of btnEdit_Click.
        If mstrShortKey <> cstrMdBrowse And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    '--------------------------------------------------------------
    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        ' Outside browse, this shortcut runs the cancel branch of btnExit_Click.
        If mstrShortKey <> cstrMdBrowse And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub
    '--------------------------------------------------------------
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        ' In browse, btnExit_Click closes the form.
        If mstrShortKey = cstrMdBrowse And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub

End Class
