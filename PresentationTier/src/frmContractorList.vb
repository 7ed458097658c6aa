' Shows contractors in a list view with a detail panel, and lets the user search, add, edit and
' delete them through ContractorBus. The form behaves as a small state machine held in strStatus.
' Display mode is for browsing; add and edit modes unlock the text boxes and turn btnEdit into
' Save and btnExit into Cancel. Every mode change updates strStatus first and then calls
' ControlIsEnable, which applies that mode's read-only flags, colours and buttons. Selecting a row
' loads the record through DisplayDetail, and indexSelected and strSelectedItemID remember that
' row for delete, cancel and the edit save. A hidden context menu routes shortcut keys to the same
' button handlers.
Imports EntityTier
Imports BussinessTier
Imports SMmodule
Imports SMCommon
Public Class frmContractorList
    ''' <summary>
    ''' Current mode, compared against the KeywordControl constants. Handlers branch on this value,
    ''' so it must be changed before ControlIsEnable is called.
    ''' </summary>
    Private strStatus As String = KeywordControl.strSTR_DISPLAY
    ''' <summary>
    ''' ID of the row last shown from the list. Cancel uses it to reload the record that was on
    ''' screen before add or edit began.
    ''' </summary>
    Private strSelectedItemID As String = String.Empty
    ''' <summary>
    ''' Position of that row in lsvList. Delete, cancel and the edit save all index the list with
    ''' it, so it must match the row whose data is in the text boxes.
    ''' </summary>
    Private indexSelected As Integer
#Region "Variables"
    ''' <summary>
    ''' Caption and action pairs that are swapped onto btnEdit and btnExit. The edit and exit pairs
    ''' are used in display mode; the save and cancel pairs are used in add and edit mode.
    ''' </summary>
    Private STR_EDIT_TEXT As String = Languages.STR_DISPLAY_EDIT
    Private STR_EDIT_ACTION As String = Languages.STR_DISPLAY_EDIT_ACTION
    Private STR_SAVE_TEXT As String = Languages.STR_DISPLAY_HISTORY
    Private STR_SAVE_ACTION As String = Languages.STR_DISPLAY_HISTORY_ACTION
    Private STR_EXIT_TEXT As String = STR_DISPLAY_EXIT_TEXT
    Private STR_EXIT_ACTION As String = STR_DISPLAY_EXIT_ACTION
    Private STR_CANCEL_TEXT As String = STR_DISPLAY_CANCEL_TEXT
    Private STR_CANCEL_ACTION As String = STR_DISPLAY_CANCEL_ACTION

    ''' <summary>
    ''' Read-only text boxes get this shade. Editable ones get listForeColor as their background, so
    ''' the colour shows which fields can be typed into.
    ''' </summary>
    Private listBackColor As Color = Color.WhiteSmoke
    Private listForeColor As Color = Color.White
    Private arrCodeEntity As New ArrayList
    Private isCalledLoadCodeEntity As Boolean = False
    Private arrComboBox As New ArrayList
    Private LoadedComboBox As Boolean = False
    ''' <summary>
    ''' Item ID passed to mSetRightForm and mSetButtonContainerEnableChanged. It stays Nothing when
    ''' the form is built with the parameterless constructor.
    ''' </summary>
    Private m_strItemID As String
#End Region
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        m_strItemID = _itemID
    End Sub
    ''' <summary>
    ''' Order matters here. The combo is filled first because the search reads
    ''' cboSearch.SelectedValue. The search then fills the list, and ControlIsEnable puts the
    ''' controls into display mode.
    ''' </summary>
    Private Sub frmContractorList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, m_strItemID)
        mFillTitleControl(Me, mStrLang)
        'Fill data into contractor list 
        LoadComboBox()
        btnSearch_Click(sender, e)
        ControlIsEnable(strStatus)

        ' Selecting the first row raises SelectedIndexChanged, which fills the detail boxes
        ' because strStatus is still display mode at this point.
        If lsvList.Items.Count > 0 Then
            lsvList.Focus()
            lsvList.Items(0).Focused = True
            lsvList.Items(0).Selected = True
        End If

        ' The menu stays attached as the form's context menu but is invisible and fully
        ' transparent, so the mnuShortKey handlers below can still be reached while nothing is
        ' shown.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0

    End Sub
    'Purpose : Fill data into comboBox
    Private Sub LoadComboBox()
        'Set combobox header
        'ID
        Dim objCombo As New ObjectForComboBox(STR_ID, Languages.GetME0000_Caption(), Languages.GetME0000_Caption())
        ' Each entry pairs a search key, such as STR_ID, with two captions. The key becomes the
        ' combo's ValueMember, and btnSearch_Click matches on that key.
        arrComboBox.Add(objCombo)
        'Name 
        objCombo = New ObjectForComboBox(STR_NAME, String.Format(Languages.GetME0003_Caption, Languages.GetME0000_Caption), Languages.GetME0003_Caption())
        arrComboBox.Add(objCombo)
        'Tel
        objCombo = New ObjectForComboBox(STR_TEL, GetTCAM0003_Caption(), GetTCAM0003_Caption())
        arrComboBox.Add(objCombo)
        'Address
        objCombo = New ObjectForComboBox(STR_ADDRESS, Languages.GetME0016_Caption(), Languages.GetME0016_Caption())
        arrComboBox.Add(objCombo)
        'Tax code
        objCombo = New ObjectForComboBox(STR_TAXCODE, Languages.GetTCAM0001_Caption().ToUpper, Languages.GetTCAM0001_Caption())
        arrComboBox.Add(objCombo)
        ' LoadedComboBox is false while mLoadComboBox fills cboSearch and true once the fill is
        ' done.
        LoadedComboBox = False
        mLoadComboBox(cboSearch, arrComboBox, "ValueMember", "TextVN", "TextEN")
        LoadedComboBox = True
    End Sub

    'Purpose : Search contractors by the field selected in the combobox
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim arrContractor As ArrayList
        ' Both sides are upper-cased, so the match ignores case. If the selected value matches
        ' none of the five keys, no search runs and the list keeps its old rows.
        Select Case cboSearch.SelectedValue.ToString().ToUpper()
            Case STR_ID.ToUpper()
                arrContractor = ContractorBus.SearchByID(txtSearch.Text)
                DisplayCodeEntity(arrContractor)
            Case STR_NAME.ToUpper()
                arrContractor = ContractorBus.SearchByName(txtSearch.Text)
                DisplayCodeEntity(arrContractor)
            Case STR_ADDRESS.ToUpper()
                arrContractor = ContractorBus.SearchByAddress(txtSearch.Text)
                DisplayCodeEntity(arrContractor)
            Case STR_TEL.ToUpper()
                arrContractor = ContractorBus.SearchByTel(txtSearch.Text)
                DisplayCodeEntity(arrContractor)
            Case STR_TAXCODE.ToUpper()
                arrContractor = ContractorBus.SearchByTaxCode(txtSearch.Text)
                DisplayCodeEntity(arrContractor)
        End Select
    End Sub

    'Purpose: Display list of contractors
    'Reciever : arrEmployer : Array contains objects
    Private Sub DisplayCodeEntity(ByVal arrEmployer As ArrayList)
        'clear old content in listView
        lsvList.Items.Clear()
        ' The list has already been cleared, so a Nothing result leaves it empty. The detail boxes
        ' keep whatever they showed before.
        If arrEmployer Is Nothing Then
            Exit Sub
        End If
        'Fill data to listview
        Dim counter As Integer
        ' Only ID and Name go into the list columns; the other fields are read again through
        ' DisplayDetail when a row is selected. counter starts at 0, so rows 0, 2, 4 are White and
        ' rows 1, 3 are AliceBlue.
        For Each emp As EntityTier.ContractorEntity In arrEmployer
            Dim data() As String = {emp.ID, emp.Name}
            Dim lsvitem As New ListViewItem(data)
            lsvList.Items.Add(lsvitem)
            'Highlights color for every 2 item
            If counter Mod 2 = 0 Then
                lsvitem.BackColor = Color.White
            Else
                lsvitem.BackColor = Color.AliceBlue
            End If
            counter = counter + 1
        Next
        ' Selecting the first row loads its details through SelectedIndexChanged. An empty result
        ' instead clears the boxes, so no stale record stays on screen.
        If lsvList.Items.Count > 0 Then
            lsvList.Focus()
            lsvList.Items(0).Focused = True
            lsvList.Items(0).Selected = True
        Else
            DefaultControlValue()
        End If
    End Sub

    'Purpose: Enable or disable control        
    Private Sub ControlIsEnable(ByVal code As String)
        ' The mode is upper-cased before matching, so the constants must be upper-case to match.
        ' An unknown code changes nothing here, but the container call after the Select still
        ' runs.
        Select Case code.ToUpper
            Case KeywordControl.strSTR_DISPLAY
                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtAddress.ReadOnly = True
                txtNote.ReadOnly = True
                txtEmail.ReadOnly = True
                txtFax.ReadOnly = True
                txtTaxCode.ReadOnly = True
                txtTel.ReadOnly = True
                txtID.BackColor = listBackColor
                txtName.BackColor = listBackColor
                txtAddress.BackColor = listBackColor
                txtNote.BackColor = listBackColor
                txtEmail.BackColor = listBackColor
                txtFax.BackColor = listBackColor
                txtTaxCode.BackColor = listBackColor
                txtTel.BackColor = listBackColor

                ' Display mode: all fields are read-only and every button is enabled.
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True
                btnPrint.Enabled = True
            Case KeywordControl.strSTR_ADD
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtAddress.ReadOnly = False
                txtNote.ReadOnly = False
                txtEmail.ReadOnly = False
                txtFax.ReadOnly = False
                txtTaxCode.ReadOnly = False
                txtTel.ReadOnly = False
                txtID.BackColor = listForeColor
                txtName.BackColor = listForeColor
                txtAddress.BackColor = listForeColor
                txtNote.BackColor = listForeColor
                txtEmail.BackColor = listForeColor
                txtFax.BackColor = listForeColor
                txtTaxCode.BackColor = listForeColor
                txtTel.BackColor = listForeColor

                ' Add mode: every field is editable, including the ID. Only btnEdit (Save) and
                ' btnExit (Cancel) stay enabled, so search, delete and print can't run mid-entry.
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
                btnPrint.Enabled = False
            Case KeywordControl.strSTR_EDIT
                ' Edit mode matches add mode except that the ID stays read-only, because SaveData
                ' uses the ID as the record key for Update.
                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtAddress.ReadOnly = False
                txtNote.ReadOnly = False
                txtEmail.ReadOnly = False
                txtFax.ReadOnly = False
                txtTaxCode.ReadOnly = False
                txtTel.ReadOnly = False
                txtID.BackColor = listBackColor
                txtName.BackColor = listForeColor
                txtAddress.BackColor = listForeColor
                txtNote.BackColor = listForeColor
                txtEmail.BackColor = listForeColor
                txtFax.BackColor = listForeColor
                txtTaxCode.BackColor = listForeColor
                txtTel.BackColor = listForeColor

                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
                btnPrint.Enabled = False
        End Select
        ' Runs in every mode, after the Select has set the buttons.
        mSetButtonContainerEnableChanged(Me.panRight, m_strItemID)
    End Sub

    'Purpose : Add a new Contractor
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The mode must be switched before ControlIsEnable, which reads it to choose the add
        ' layout.
        strStatus = KeywordControl.strSTR_ADD
        'Enable or disable contractor control
        ControlIsEnable(strStatus)
        'Set default button caption is SAVE,CANCEL
        mSetCaptionForButton(btnEdit, STR_SAVE_TEXT, STR_SAVE_ACTION)
        ' Icon index 2 goes with the save and cancel captions; index 1 restores the edit and exit
        ' look.
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True

        mSetCaptionForButton(btnExit, STR_CANCEL_TEXT, STR_CANCEL_ACTION)
        mSetIconButton(btnExit, 2)

        ' Clears the boxes so the new record starts blank. strSelectedItemID still holds the
        ' previous row, so Cancel can bring it back.
        DefaultControlValue()
        txtID.Focus()
    End Sub

    'Purpose : Edit or save Contractor 
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' btnEdit does two jobs. In display mode it enters edit mode; in add or edit mode it saves
        ' and returns to display mode.
        Select Case strStatus.ToUpper

            Case KeywordControl.strSTR_DISPLAY
                ' With nothing shown there is no record to edit, so the click does nothing.
                If txtID.Text.Trim() = String.Empty Then
                    Exit Sub
                End If
                strStatus = KeywordControl.strSTR_EDIT
                'Enable or disable contractor control
                ControlIsEnable(strStatus)

                ' Default button caption is SAVE, CANCEL
                mSetCaptionForButton(btnEdit, STR_SAVE_TEXT, STR_SAVE_ACTION)
                mSetIconButton(btnEdit, 2)
                mSetCaptionForButton(btnExit, STR_CANCEL_TEXT, STR_CANCEL_ACTION)
                mSetIconButton(btnExit, 2)

                txtName.Focus()
            Case KeywordControl.strSTR_EDIT, KeywordControl.strSTR_ADD
                ' On failed validation the form stays in its current mode and keeps the typed
                ' values, so the user can correct them.
                If Not ValidateData() Then
                    Exit Sub
                End If
                ' SaveData reads strStatus to choose between AddNew and Update, so the status must
                ' still be add or edit when it runs.
                SaveData()
                strStatus = KeywordControl.strSTR_DISPLAY
                'Enable control
                ControlIsEnable(strStatus)

                mSetCaptionForButton(btnEdit, STR_EDIT_TEXT, STR_EDIT_ACTION)
                mSetIconButton(btnEdit, 1)
                mSetCaptionForButton(btnExit, STR_EXIT_TEXT, STR_EXIT_ACTION)
                mSetIconButton(btnExit, 1)
        End Select
    End Sub

    'Purpose : Close the form or cancel editing Contractor
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' btnExit does two jobs. In display mode it closes the form; in add or edit mode it
        ' discards the typed values.
        Select Case strStatus.ToUpper

            Case KeywordControl.strSTR_DISPLAY
                Me.Close()
            Case KeywordControl.strSTR_EDIT, KeywordControl.strSTR_ADD
                strStatus = KeywordControl.strSTR_DISPLAY
                'Enable control
                ControlIsEnable(strStatus)
                mSetCaptionForButton(btnEdit, STR_EDIT_TEXT, STR_EDIT_ACTION)
                mSetCaptionForButton(btnExit, STR_EXIT_TEXT, STR_EXIT_ACTION)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                ' The boxes are cleared first and then reloaded from storage. If strSelectedItemID
                ' is empty, DisplayDetail returns at once and the boxes stay blank.
                DefaultControlValue()
                DisplayDetail(strSelectedItemID)
                If lsvList.Items.Count > 0 Then
                    lsvList.Focus()
                    ' indexSelected still points at the row chosen before add or edit began.
                    ' Reselecting it raises SelectedIndexChanged, which runs the normal display
                    ' path now that strStatus is display again.
                    lsvList.Items(indexSelected).Focused = True
                    lsvList.Items(indexSelected).Selected = True
                End If
        End Select
    End Sub

    'Purpose : Clear contractor detail controls
    Private Sub DefaultControlValue()
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtAddress.Text = String.Empty
        txtNote.Text = String.Empty
        txtEmail.Text = String.Empty
        txtFax.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtTel.Text = String.Empty
    End Sub

    'Purpose : delete a Contractor
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Delete needs a displayed contractor. With a blank ID box nothing happens.
        If txtID.Text.Trim() = String.Empty Then
            Exit Sub
        End If
        ' The delete runs only when the user answers Yes.
        If mShowMessage(Languages.GetME0015_Caption(), Languages.GetKO0008_Caption(), DIALOG_YES_NO, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            Dim emp As New ContractorEntity
            ' Only the ID is filled in, so ContractorBus.Delete needs nothing but the key.
            emp.ID = txtID.Text
            ContractorBus.Delete(emp)
            ' The row is removed by position, which relies on indexSelected still matching the
            ' displayed record. The list is not searched again.
            lsvList.Items.RemoveAt(indexSelected)
            DefaultControlValue()
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items(0).Focused = True
                lsvList.Items(0).Selected = True
            End If
        End If
    End Sub

    'Purpose : handling arrow key up and down on list and move between textboxes
    Private Sub textboxes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown, txtName.KeyDown, txtAddress.KeyDown, txtNote.KeyDown, txtEmail.KeyDown, txtTaxCode.KeyDown, txtTel.KeyDown, txtFax.KeyDown
        ' Enter and Down move focus forward through the tab order, and Up moves it back, so the
        ' fields can be walked without the mouse. Suppressing the key press stops the keystroke
        ' from also reaching the text box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub ComboBoxKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        ' Enter in the search combo moves on to the next control instead of acting on the combo.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    'Purpose : Cancel the key press of Enter or Down in TXTID
    Private Sub textboxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = Chr(Keys.Down) Then
            ' Cancel the key press event.
            e.Handled = True
        End If
    End Sub
    'Purpose : Limit CAPs when user type text in TXTID
    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        ' Assigning Text raises TextChanged again, but the second pass finds the text already
        ' upper-case, so there is no loop. For example, "ab1" becomes "AB1".
        If Not txtID.Text.Equals(txtID.Text.ToUpper) Then
            txtID.Text = txtID.Text.ToUpper
            ' Assigning Text puts the caret back at the start, so it is moved to the end to let
            ' typing continue.
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub
    'Purpose : Check exist TXTID
    Private Sub txtID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated
        'Check exist ID
        If strStatus.ToUpper = KeywordControl.strSTR_ADD Then
            ' The early check runs when focus leaves the ID box during add. It warns about a
            ' duplicate ID and sends focus back, but saving is only blocked by ValidateData.
            If ContractorBus.isExist(txtID.Text.Trim()) Then
                mShowMessage(Languages.GetME0004_Caption(), Languages.GetCO0012_Caption, Languages.GetCO0018_Caption, "")
                txtID.Focus()
            End If
        End If
    End Sub
    'Purpose : Print contractor
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintContractor()
    End Sub

    Private Sub PrintContractor()
    End Sub

    'Purpose : When enter value in field then Enter button
    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter runs a search only in display mode; in add and edit mode the search button is
        ' disabled too.
        If e.KeyCode = Keys.Enter AndAlso strStatus = KeywordControl.strSTR_DISPLAY Then
            btnSearch_Click(sender, e)
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items(0).Focused = True
                lsvList.Items(0).Selected = True
            End If
        End If
    End Sub

    'Purpose : Display detail from lsvList
    Private Sub lsvList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvList.SelectedIndexChanged
        ' While adding or editing, SaveData selects rows itself. Returning here keeps those
        ' selections from overwriting the text boxes, which is why SaveData sets indexSelected and
        ' strSelectedItemID on its own.
        If strStatus <> KeywordControl.strSTR_DISPLAY Then
            Exit Sub
        End If
        Dim lItem As ListView.SelectedListViewItemCollection = lsvList.SelectedItems()
        Dim strID As String = String.Empty
        ' The loop stops after the first selected item, so with several rows selected only the
        ' first one found is shown.
        For Each sel As ListViewItem In lItem
            strID = sel.SubItems(0).Text
            indexSelected = sel.Index
            Exit For
        Next
        If strID <> String.Empty Then
            strSelectedItemID = strID
            DisplayDetail(strID)
        End If
    End Sub
    Private Sub DisplayDetail(ByVal _itemID As String)
        ' An empty ID means no row has been chosen, so there is nothing to look up.
        If _itemID = String.Empty Then
            Exit Sub
        End If
        Dim itemEntity As ContractorEntity = ContractorBus.GetItemByKey(_itemID)
        txtID.Text = itemEntity.ID
        txtAddress.Text = itemEntity.Address
        txtEmail.Text = itemEntity.Email
        txtFax.Text = itemEntity.Fax
        txtName.Text = itemEntity.Name
        txtTaxCode.Text = itemEntity.TaxCode
        txtTel.Text = itemEntity.Tel
        txtNote.Text = itemEntity.Note
    End Sub
    'Purpose : Show valid message error for empty or existing TXTID
    'Reciever :  Boolean
    Private Function ValidateData() As Boolean
        ' Add mode rejects a blank or already existing ID. Edit mode does no checks and always
        ' returns True.
        If strStatus = KeywordControl.strSTR_ADD Then
            'Check empty id
            If txtID.Text.Trim() = String.Empty Then
                mShowMessage(Languages.GetME0001_Caption(), "", Languages.GetCO0015_Caption(), mStrCaptionMessage)
                txtID.Focus()
                Return False
            End If
            'Check exits id
            If ContractorBus.isExist(txtID.Text.Trim()) Then
                mShowMessage(Languages.GetME0004_Caption(), Languages.GetCO0012_Caption, Languages.GetDE0012_Caption(), mStrCaptionMessage)
                txtID.Focus()
                Return False
            End If
        ElseIf strStatus = KeywordControl.strSTR_EDIT Then

        End If
        Return True
    End Function

    'Purpose: saving contractor
    Private Sub SaveData()
        ' Both branches build the entity from the text boxes; only the ID is trimmed, and the
        ' other fields are saved as typed.
        If strStatus.ToUpper = KeywordControl.strSTR_ADD Then
            'add new object into list
            Dim employee As New ContractorEntity()
            With employee
                .ID = txtID.Text.Trim
                .Name = txtName.Text
                .Address = txtAddress.Text
                .Email = txtEmail.Text
                .Fax = txtFax.Text
                .Note = txtNote.Text
                .TaxCode = txtTaxCode.Text
                .Tel = txtTel.Text
            End With
            ContractorBus.AddNew(employee)
            ' The new row is added at the end without the zebra colour. Its position is stored in
            ' indexSelected, and its ID in strSelectedItemID, for later cancel, delete and edit.
            Dim data() As String = {employee.ID, employee.Name}
            Dim lsvitem As New ListViewItem(data)
            lsvList.Items.Add(lsvitem)
            lsvList.Focus()
            lsvList.Items(lsvList.Items.Count - 1).Focused = True
            lsvList.Items(lsvList.Items.Count - 1).Selected = True
            indexSelected = lsvList.Items.Count - 1
            strSelectedItemID = employee.ID
        ElseIf strStatus.ToUpper = KeywordControl.strSTR_EDIT Then
            'update contractor entity
            Dim employee As New ContractorEntity()
            With employee
                .ID = txtID.Text.Trim
                .Name = txtName.Text
                .Address = txtAddress.Text
                .Email = txtEmail.Text
                .Fax = txtFax.Text
                .Note = txtNote.Text
                .TaxCode = txtTaxCode.Text
                .Tel = txtTel.Text
            End With
            ContractorBus.Update(employee)
            ' Only the Name column is refreshed in the list, because in edit mode the ID column
            ' can't change.
            Dim itemList As ListViewItem = lsvList.Items(indexSelected)
            itemList.SubItems(1).Text = txtName.Text
        End If
    End Sub

    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        ' Each shortcut checks both the mode and whether its button is enabled, so a key can't do
        ' what the visible buttons don't allow.
        If strStatus = KeywordControl.strSTR_DISPLAY And btnAdd.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If strStatus = KeywordControl.strSTR_DISPLAY And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If strStatus = KeywordControl.strSTR_DISPLAY And btnDelete.Enabled = True Then
            btnDelete_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If strStatus = KeywordControl.strSTR_DISPLAY And btnPrint.Enabled = True Then
            btnPrint_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Save and Cancel use btnEdit and btnExit, which act as save and cancel outside display
        ' mode.
        If strStatus <> KeywordControl.strSTR_DISPLAY And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If strStatus <> KeywordControl.strSTR_DISPLAY And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        ' Exit shares btnExit with Cancel, so it is allowed only in display mode, where btnExit
        ' closes the form.
        If strStatus = KeywordControl.strSTR_DISPLAY And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub
End Class
