' Lists item categories, shows the selected one's details, and lets the user add, edit, delete and
' search them through CategoriesBus. A mode string, strAction ("VIEW", "ADD" or "EDIT"), drives
' LoadFromAction, which decides which inputs are editable; outside VIEW, btnEdit and btnExit act
' as Save and Cancel. Selecting a row in VIEW stores its list index and ID in nIndex and
' strCategoryIDOld and fills the detail controls through LoadListDetail. Cancel, Delete and the
' edit-save path rely on those two fields. Saving runs CheckInput before UpdateRecord, and
' CheckInput sets nAct so that UpdateRecord knows whether a unit change must also be applied to
' products. The unit inputs share one list built from UnitBus, which F4 and F5 can refresh.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Public Class frmCategoriesList

    ''' <summary>
    ''' Current mode. Only the upper-case values "VIEW", "ADD" and "EDIT" are ever assigned. Several
    ''' checks compare it without ToUpper (CheckInput, the radio and check-box handlers, the
    ''' shortcut handlers), so it must stay upper-case.
    ''' </summary>
    Private strAction As String = "VIEW"
    ''' <summary>
    ''' ID of the row last shown in VIEW or last added. Cancel reloads the detail controls from the
    ''' store using this ID. While it is empty, LoadListDetail does nothing, so Cancel leaves the
    ''' details cleared.
    ''' </summary>
    Private strCategoryIDOld As String = String.Empty
    ''' <summary>
    ''' List index paired with strCategoryIDOld. Cancel uses it to reselect the row, Delete to
    ''' remove the row, and an EDIT save to rewrite that row's name column.
    ''' </summary>
    Private nIndex As Integer
    ''' <summary>
    ''' Caption and tooltip pairs passed to mSetCaptionForButton when btnEdit and btnExit switch
    ''' between their edit/save and exit/cancel roles.
    ''' </summary>
    Private strEdit As String = "Sửa"
    Private strEditNote As String = "Sửa thông tin hàng hóa"
    Private strSave As String = "Lưu"
    Private strSaveNote As String = "Lưu thông tin hàng hóa"
    Private strExit As String = "Thoát"
    Private strExitNote As String = "Đóng màn hình"
    Private strCancel As String = "Hủy"
    Private strCancelNote As String = "Hủy thao tác"

    ''' <summary>
    ''' Joins a unit's ID and name in the unit lists' display text; for example, ID "KG" and name
    ''' "Kilogram" show as "KG - Kilogram".
    ''' </summary>
    Dim strSeparator As String = " - "
    ''' <summary>
    ''' LoadFromAction and the check handlers give WhiteSmoke (BGColorEdit) to read-only inputs and
    ''' White (BGColorNotEdit) to editable ones.
    ''' </summary>
    Dim BGColorEdit As Color = Color.WhiteSmoke
    Dim BGColorNotEdit As Color = Color.White
    ''' <summary>
    ''' Search options bound to cboSearch. LoadcboSearch appends to this field, so each call adds
    ''' another pair of entries.
    ''' </summary>
    Private arrFormInputCboItems As New ArrayList

    ''' <summary>
    ''' Cleared while mLoadComboBox fills cboSearch and set again right after, so it is True only
    ''' once the combo box holds its items.
    ''' </summary>
    Dim blnIsObjectForComboBoxLoadCompleted As Boolean = False
    ''' <summary>
    ''' Menu item ID handed to the rights helpers mSetRightForm and
    ''' mSetButtonContainerEnableChanged. The parameterless constructor leaves it Nothing.
    ''' </summary>
    Dim strItemIDMenu As String

    Public Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub

    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        mCloseOnEscape(Me)
        strItemIDMenu = _itemID
    End Sub

    ''' <summary>
    ''' The order matters here: rights and titles are set first, then VIEW mode, then the category
    ''' list, the unit sources and the search options. Selecting row 0 while strAction is VIEW fires
    ''' SelectedIndexChanged, which loads that row's details.
    ''' </summary>
    Private Sub frmCategoriesList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, strItemIDMenu)
        mFillTitleControl(Me, mStrLang)
        LoadFromAction(strAction)
        LoadListCategories()
        LoadUnitList()
        LoadcboSearch()
        If lsvCategoriesList.Items.Count > 0 Then
            lsvCategoriesList.Focus()
            lsvCategoriesList.Items(0).Focused = True
            lsvCategoriesList.Items(0).Selected = True
        End If
        ' The shortcut context menu is attached to the form but kept invisible and transparent.
        ' Its mnuShortKey_* handlers at the end of the class route to the matching buttons.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' The parameter shadows the field of the same name. A value other than the three modes changes
    ''' no control but still applies rights at the end. The ID box is editable only in ADD, because
    ''' in EDIT the ID is the key for GetItemByKey and Update.
    ''' </summary>
    Private Sub LoadFromAction(ByVal strAction As String)
        Select Case strAction.ToUpper
            Case "VIEW"
                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtOrigin.ReadOnly = True
                txtNote.ReadOnly = True
                txtUnit1.ReadOnly = True
                txtUnit2.ReadOnly = True
                chkUnit1In.Enabled = False
                chkUnit1Out.Enabled = False
                chkUnit2In.Enabled = False
                chkUnit2Out.Enabled = False
                rad1Unit.Enabled = False
                rad2Unit.Enabled = False
                txtID.BackColor = BGColorEdit
                txtName.BackColor = BGColorEdit
                txtOrigin.BackColor = BGColorEdit
                txtNote.BackColor = BGColorEdit
                txtUnit1.BackColor = BGColorEdit
                txtUnit2.BackColor = BGColorEdit
                chkExportBySpec.Enabled = False
                txtUnitIDSpec.ReadOnly = True
                txtUnitIDSpec.BackColor = BGColorEdit
                chkService.Enabled = False
                chkIsMaterial.Enabled = False
                chkIsCode.Enabled = False
                txtUnitIDlength.ReadOnly = True
                txtUnitIDlength.BackColor = BGColorEdit
                txtUnitIDwidth.ReadOnly = True
                txtUnitIDwidth.BackColor = BGColorEdit
                ' In VIEW every button is enabled here; the rights call at the end of this method
                ' may still change that.
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True
            Case "ADD"
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtOrigin.ReadOnly = False
                txtNote.ReadOnly = False
                txtUnit1.ReadOnly = False
                chkUnit1In.Enabled = True
                chkUnit1Out.Enabled = True
                rad1Unit.Enabled = True
                rad2Unit.Enabled = True
                txtID.BackColor = BGColorNotEdit
                txtName.BackColor = BGColorNotEdit
                txtOrigin.BackColor = BGColorNotEdit
                txtNote.BackColor = BGColorNotEdit
                txtUnit1.BackColor = BGColorNotEdit
                chkService.Enabled = True
                chkIsMaterial.Enabled = True
                chkExportBySpec.Enabled = True
                txtUnitIDSpec.ReadOnly = False
                txtUnitIDSpec.BackColor = BGColorNotEdit
                chkIsCode.Enabled = True
                txtUnitIDlength.ReadOnly = False
                txtUnitIDlength.BackColor = BGColorNotEdit
                txtUnitIDwidth.ReadOnly = False
                txtUnitIDwidth.BackColor = BGColorNotEdit
                ' Second-unit inputs follow the unit-count radios. If neither radio is checked
                ' (LoadListDetail can clear both), they keep whatever state they had before.
                If rad2Unit.Checked = True Then
                    txtUnit2.ReadOnly = False
                    txtUnit2.BackColor = BGColorNotEdit
                    chkUnit2In.Enabled = True
                    chkUnit2Out.Enabled = True
                ElseIf rad1Unit.Checked = True Then
                    txtUnit2.ReadOnly = True
                    txtUnit2.BackColor = BGColorEdit
                    chkUnit2In.Enabled = False
                    chkUnit2Out.Enabled = False
                End If
                ' btnEdit stays enabled because in this mode it acts as Save. Add, Delete and
                ' Search are locked until Save or Cancel returns the form to VIEW.
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
            Case "EDIT"
                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtOrigin.ReadOnly = False
                txtNote.ReadOnly = False
                txtUnit1.ReadOnly = False
                chkUnit1In.Enabled = True
                chkUnit1Out.Enabled = True
                rad1Unit.Enabled = True
                rad2Unit.Enabled = True
                txtID.BackColor = BGColorEdit
                txtName.BackColor = BGColorNotEdit
                txtOrigin.BackColor = BGColorNotEdit
                txtNote.BackColor = BGColorNotEdit
                txtUnit1.BackColor = BGColorNotEdit
                chkService.Enabled = True
                chkIsMaterial.Enabled = True
                chkExportBySpec.Enabled = True
                txtUnitIDSpec.ReadOnly = False
                txtUnitIDSpec.BackColor = BGColorNotEdit
                chkIsCode.Enabled = True
                txtUnitIDlength.ReadOnly = False
                txtUnitIDlength.BackColor = BGColorNotEdit
                txtUnitIDwidth.ReadOnly = False
                txtUnitIDwidth.BackColor = BGColorNotEdit
                If rad2Unit.Checked = True Then
                    txtUnit2.ReadOnly = False
                    txtUnit2.BackColor = BGColorNotEdit
                    chkUnit2In.Enabled = True
                    chkUnit2Out.Enabled = True
                ElseIf rad1Unit.Checked = True Then
                    txtUnit2.ReadOnly = True
                    txtUnit2.BackColor = BGColorEdit
                    chkUnit2In.Enabled = False
                    chkUnit2Out.Enabled = False
                End If
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
        End Select
        ' Runs after the per-mode settings so that the rights-based result for the buttons in
        ' panRight is not overwritten by them.
        mSetButtonContainerEnableChanged(panRight, strItemIDMenu)
    End Sub

    ''' <summary>
    ''' Rebuilds the list from every stored category with alternating row colours: row 0 White, row
    ''' 1 AliceBlue, row 2 White. Unlike the overload below, it neither selects a row nor clears the
    ''' details.
    ''' </summary>
    Private Sub LoadListCategories()
        lsvCategoriesList.Items.Clear()
        Dim arrCategoriesContainer As ArrayList
        arrCategoriesContainer = CategoriesBus.GetListArr()
        Dim nRow As Integer
        Dim objCategories As CategoriesEntity
        For Each objCategories In arrCategoriesContainer
            Dim objListItem As String() = {objCategories.ID, objCategories.Name}
            Dim objViewItem As New ListViewItem(objListItem)
            lsvCategoriesList.Items.Add(objViewItem)
            ' nRow starts at 0 by default and counts rows added, so even positions get White.
            If nRow Mod 2 = 0 Then
                objViewItem.BackColor = Color.White
            Else
                objViewItem.BackColor = Color.AliceBlue
            End If
            nRow += 1
        Next
    End Sub

    ''' <summary>
    ''' Used by search. A Nothing argument empties the list and returns without touching the
    ''' details. An empty list clears the details. Otherwise row 0 is selected, which loads its
    ''' details when in VIEW.
    ''' </summary>
    Private Sub LoadListCategories(ByVal arrCategoriesContainer As ArrayList)
        lsvCategoriesList.Items.Clear()
        If arrCategoriesContainer Is Nothing Then Exit Sub
        Dim nRow As Integer
        Dim objCategories As CategoriesEntity
        For Each objCategories In arrCategoriesContainer
            Dim objListItem As String() = {objCategories.ID, objCategories.Name}
            Dim objViewItem As New ListViewItem(objListItem)
            lsvCategoriesList.Items.Add(objViewItem)
            If nRow Mod 2 = 0 Then
                objViewItem.BackColor = Color.White
            Else
                objViewItem.BackColor = Color.AliceBlue
            End If
            nRow += 1
        Next

        If lsvCategoriesList.Items.Count > 0 Then
            lsvCategoriesList.Focus()
            lsvCategoriesList.Items(0).Focused = True
            lsvCategoriesList.Items(0).Selected = True
        Else
            ClearDetailInfo()
        End If
    End Sub

    Private Sub LoadcboSearch()
        ' Value members "ID" and "Name" are compared upper-cased in btnSearch_Click, so they must
        ' match "ID" and "NAME" there.
        Dim objSearchID As New ObjectForComboBox("ID", "Mã", "Mã hàng hóa")
        arrFormInputCboItems.Add(objSearchID)
        Dim objSearchName As New ObjectForComboBox("Name", "Tên", "Tên hàng hóa")
        arrFormInputCboItems.Add(objSearchName)

        'Add to combo box
        blnIsObjectForComboBoxLoadCompleted = False
        mLoadComboBox(cboSearch, arrFormInputCboItems, "ValueMember", "TextVN", "TextEN")
        blnIsObjectForComboBoxLoadCompleted = True
    End Sub

    ''' <summary>
    ''' Resets every detail input to its default, with one-unit mode selected. During ADD or EDIT,
    ''' checking rad1Unit fires the radio handler, which locks and empties txtUnit2.
    ''' </summary>
    Private Sub ClearDetailInfo()
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtOrigin.Text = String.Empty
        txtNote.Text = String.Empty
        txtUnit1.Text = String.Empty
        txtUnit2.Text = String.Empty
        rad1Unit.Checked = True
        chkUnit1In.Checked = False
        chkUnit1Out.Checked = False
        chkUnit2In.Checked = False
        chkUnit2Out.Checked = False
        chkExportBySpec.Checked = False
        txtUnitIDSpec.Text = String.Empty
        chkService.Checked = False
        chkIsMaterial.Checked = False
        chkIsCode.Checked = False
        txtUnitIDlength.Text = String.Empty
        txtUnitIDwidth.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Switches to ADD before clearing, so the radio handler sees a non-VIEW mode and locks the
    ''' second-unit inputs; then the ID box gets focus.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strAction = "ADD"
        LoadFromAction(strAction)
        ' Icon index 2 is used with the Save and Cancel captions, and index 1 with Edit and Exit,
        ' as btnEdit_Click and btnExit_Click restore.
        mSetCaptionForButton(btnEdit, strSave, strSaveNote)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, strCancel, strCancelNote)
        mSetIconButton(btnExit, 2)
        ClearDetailInfo()
        txtID.Focus()
    End Sub

    ''' <summary>
    ''' btnEdit has two roles. In VIEW it enters EDIT for the record being shown; in ADD or EDIT it
    ''' validates and saves, then returns to VIEW.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Select Case strAction.ToUpper
            Case "VIEW"
                ' With no record shown there is nothing to edit, so the mode stays VIEW.
                If txtID.Text.Trim = String.Empty Then
                    Exit Sub
                Else
                    strAction = "EDIT"
                    LoadFromAction(strAction)
                    mSetCaptionForButton(btnEdit, strSave, strSaveNote)
                    mSetIconButton(btnEdit, 2)
                    mSetCaptionForButton(btnExit, strCancel, strCancelNote)
                    mSetIconButton(btnExit, 2)
                    txtName.Focus()
                End If
            Case "EDIT", "ADD"
                ' A failed check keeps the current mode and the typed input so the user can
                ' correct it. CheckInput must run first because it sets nAct for UpdateRecord.
                If Not CheckInput() Then Exit Sub
                UpdateRecord()
                strAction = "VIEW"
                LoadFromAction(strAction)
                mSetCaptionForButton(btnEdit, strEdit, strEditNote)
                mSetIconButton(btnEdit, 1)
                mSetCaptionForButton(btnExit, strExit, strExitNote)
                mSetIconButton(btnExit, 1)
        End Select
    End Sub

    ''' <summary>
    ''' In VIEW this closes the form. In ADD or EDIT it discards the input, restores VIEW and
    ''' reloads the last selected or added record from the store.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Select Case strAction.ToUpper
            Case "VIEW"
                Me.Close()
            Case "EDIT", "ADD"
                strAction = "VIEW"
                LoadFromAction(strAction)
                mSetCaptionForButton(btnEdit, strEdit, strEditNote)
                mSetCaptionForButton(btnExit, strExit, strExitNote)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                ClearDetailInfo()
                ' Reloads from strCategoryIDOld rather than from the text boxes, so edits not yet
                ' saved are dropped.
                LoadListDetail(strCategoryIDOld)
                If lsvCategoriesList.Items.Count > 0 Then
                    lsvCategoriesList.Focus()
                    ' Reselecting at nIndex happens after strAction is already VIEW, so if the
                    ' selection changes, SelectedIndexChanged also refreshes the details.
                    lsvCategoriesList.Items(nIndex).Focused = True
                    lsvCategoriesList.Items(nIndex).Selected = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fills the detail controls from the stored record with this ID; an empty ID does nothing.
    ''' </summary>
    Private Sub LoadListDetail(ByVal strIDCategories As String)
        If strIDCategories = String.Empty Then
            Exit Sub
        End If
        Dim objCategories As CategoriesEntity = CategoriesBus.GetItemByKey(strIDCategories)
        txtID.Text = objCategories.ID
        txtName.Text = objCategories.Name
        txtOrigin.Text = objCategories.Origin
        txtNote.Text = objCategories.Note
        txtUnit1.Text = objCategories.UnitID
        txtUnit2.Text = objCategories.UnitID2
        ' Number "BALO" selects two-unit mode and "THUNG" selects one-unit mode; any other value
        ' leaves both radios unchecked.
        If objCategories.Number = "BALO" Then
            rad2Unit.Checked = True
        ElseIf objCategories.Number = "THUNG" Then
            rad1Unit.Checked = True
        Else
            rad2Unit.Checked = False
            rad1Unit.Checked = False
        End If

        ' All four in/out boxes are cleared first so checks from the previously shown record do
        ' not remain. At most one of each pair is then set below.
        chkUnit1In.Checked = False
        chkUnit1Out.Checked = False
        chkUnit2In.Checked = False
        chkUnit2Out.Checked = False

        chkService.Checked = objCategories.IsService
        chkIsMaterial.Checked = objCategories.IsMaterial

        ' The unit-1 comparison wins ties. For example, with UnitID "KG", UnitID2 "BAO" and UnitIn
        ' "BAO", only chkUnit2In is checked. The non-empty test stops an empty UnitIn from
        ' matching an empty UnitID2.
        If objCategories.UnitIn = objCategories.UnitID And objCategories.UnitIn <> String.Empty Then
            chkUnit1In.Checked = True
        ElseIf objCategories.UnitIn = objCategories.UnitID2 And objCategories.UnitIn <> String.Empty Then
            chkUnit2In.Checked = True
        End If

        If objCategories.UnitOut = objCategories.UnitID And objCategories.UnitOut <> String.Empty Then
            chkUnit1Out.Checked = True
        ElseIf objCategories.UnitOut = objCategories.UnitID2 And objCategories.UnitOut <> String.Empty Then
            chkUnit2Out.Checked = True
        End If
        chkExportBySpec.Checked = objCategories.IsExportBySpec
        txtUnitIDSpec.Text = objCategories.UnitIDSpec
        chkIsCode.Checked = objCategories.IsCode
        txtUnitIDlength.Text = objCategories.UnitIDlength
        txtUnitIDwidth.Text = objCategories.UnitIDwidth
    End Sub

    ''' <summary>
    ''' Set by CheckInput and read by UpdateRecord in the same save: 0 means the units are
    ''' unchanged, 1 means the two units were swapped, and 2 means they were changed in some other
    ''' way.
    ''' </summary>
    Private nAct As Integer = 0

    ''' <summary>
    ''' Checks run in a fixed order; the first failure shows its message, focuses the offending
    ''' input and returns False. In EDIT mode it also sets nAct and can ask the user to confirm a
    ''' unit change.
    ''' </summary>
    Private Function CheckInput() As Boolean
        nAct = 0
        ' New IDs must be non-empty and not already stored. txtID_TextChanged has already
        ' upper-cased the text.
        If strAction = "ADD" Then
            If txtID.Text.Trim = String.Empty Then
                mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, ERROR_CATEGORIES_ID_NULL, mStrCaptionMessage)
                txtID.Focus()
                Return False
            Else
                If CategoriesBus.isExist(txtID.Text.Trim) Then
                    mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, ERROR_DUPLICATEKEY_CATEGORIES, mStrCaptionMessage)
                    txtID.Focus()
                    Return False
                End If
            End If
        ElseIf strAction = "EDIT" Then
            ' Compares the stored units with the trimmed inputs. For example, stored "A"/"B"
            ' against inputs "B"/"A" is a swap and needs CheckForUpdate to pass (nAct = 1); inputs
            ' "C"/"B" give nAct = 2; inputs "A"/"B" leave nAct at 0.
            Dim objCategories As CategoriesEntity = CategoriesBus.GetItemByKey(txtID.Text)
            If objCategories.UnitID = txtUnit2.Text.Trim And objCategories.UnitID2 = txtUnit1.Text.Trim Then
                If CategoriesBus.CheckForUpdate(txtID.Text) = False Then
                    mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, WARNING_CANT_Update_QTDown, mStrCaptionMessage)
                    Return False
                Else
                    nAct = 1
                End If

            ElseIf objCategories.UnitID <> txtUnit1.Text.Trim Or objCategories.UnitID2 <> txtUnit2.Text.Trim Then
                nAct = 2
            End If
        End If


        If txtName.Text.Trim = String.Empty Then
            mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, ERROR_CATEGORIES_NAME_NULL, mStrCaptionMessage)
            txtName.Focus()
            Return False
        End If

        ' In one-unit mode an empty first unit is rejected only when products already exist under
        ' this category ID.
        If rad1Unit.Checked = True And txtUnit1.Text = String.Empty Then
            If Not ProductBus.ListByCategoryID(txtID.Text).Count <= 0 Then
                mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, WARNING_MUST_Update, mStrCaptionMessage)
                txtUnit1.Focus()
                Return False
            End If
        End If

        ' Two-unit mode requires both unit inputs to be filled.
        If rad2Unit.Checked = True AndAlso (txtUnit1.Text = String.Empty Or txtUnit2.Text = String.Empty) Then
            mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, ERROR_CATEGORIES_UNIT2_NULL, mStrCaptionMessage)
            txtUnit2.Focus()
            Return False
        End If
        ' The confirmation comes only after the unit checks have passed. Answering No aborts the
        ' save and leaves the input as typed.
        If nAct <> 0 Then
            If mShowMessage(WARNING_CAPTION, CONFIRMYESNO, QUESTION_CHANGE, mStrCaptionMessage) = DialogResult.No Then Return False
        End If
        ' Export by spec requires the spec unit and the length unit; the width unit may stay
        ' empty.
        If chkExportBySpec.Checked Then
            If txtUnitIDSpec.Text = String.Empty Then
                mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, ERROR_INPUT_SPEC, mStrCaptionMessage)
                txtUnitIDSpec.Focus()
                Return False
            End If
            If txtUnitIDlength.Text = String.Empty Then
                mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, WARNING_MUST_IDLENGTH, mStrCaptionMessage)
                txtUnitIDlength.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds the entity from the controls and stores it. When neither "in" box or neither "out"
    ''' box is checked, the unit-1 text is used; Number stays unset if neither radio is checked.
    ''' </summary>
    Private Sub UpdateRecord()
        If strAction.ToUpper = "ADD" Then
            Dim objCategories As New CategoriesEntity()
            With objCategories
                .ID = txtID.Text
                .Name = txtName.Text
                .Origin = txtOrigin.Text
                .Note = txtNote.Text
                .UnitID = txtUnit1.Text
                .UnitID2 = txtUnit2.Text
                If rad2Unit.Checked = True Then
                    .Number = "BALO"
                ElseIf rad1Unit.Checked = True Then
                    .Number = "THUNG"
                End If

                If chkUnit1In.Checked Then
                    .UnitIn = txtUnit1.Text
                ElseIf chkUnit2In.Checked Then
                    .UnitIn = txtUnit2.Text
                Else
                    .UnitIn = txtUnit1.Text
                End If

                If chkUnit1Out.Checked Then
                    .UnitOut = txtUnit1.Text
                ElseIf chkUnit2Out.Checked Then
                    .UnitOut = txtUnit2.Text
                Else
                    .UnitOut = txtUnit1.Text
                End If
                .IsService = chkService.Checked
                .IsMaterial = chkIsMaterial.Checked
                .IsExportBySpec = chkExportBySpec.Checked
                .IsCode = chkIsCode.Checked
                .UnitIDSpec = txtUnitIDSpec.Text
                .UnitIDlength = txtUnitIDlength.Text
                .UnitIDwidth = txtUnitIDwidth.Text
            End With
            ' The new row is appended without the alternating colour. It is selected while
            ' strAction is still ADD, so SelectedIndexChanged exits early; that is why nIndex and
            ' strCategoryIDOld are set by hand below.
            CategoriesBus.AddNew(objCategories)
            Dim arrListItem As String() = {objCategories.ID, objCategories.Name}
            Dim objViewItem As New ListViewItem(arrListItem)
            lsvCategoriesList.Items.Add(objViewItem)

            lsvCategoriesList.Focus()
            lsvCategoriesList.Items(lsvCategoriesList.Items.Count - 1).Focused = True
            lsvCategoriesList.Items(lsvCategoriesList.Items.Count - 1).Selected = True
            nIndex = lsvCategoriesList.Items.Count - 1
            strCategoryIDOld = objCategories.ID

        End If

        If strAction.ToUpper = "EDIT" Then

            Dim objCategories As New CategoriesEntity

            With objCategories
                .ID = txtID.Text
                .Name = txtName.Text
                .Origin = txtOrigin.Text
                .Note = txtNote.Text
                .UnitID = txtUnit1.Text
                .UnitID2 = txtUnit2.Text
                If rad2Unit.Checked = True Then
                    .Number = "BALO"
                ElseIf rad1Unit.Checked = True Then
                    .Number = "THUNG"
                End If

                If chkUnit1In.Checked Then
                    .UnitIn = txtUnit1.Text
                ElseIf chkUnit2In.Checked Then
                    .UnitIn = txtUnit2.Text
                Else
                    .UnitIn = txtUnit1.Text
                End If

                If chkUnit1Out.Checked Then
                    .UnitOut = txtUnit1.Text
                ElseIf chkUnit2Out.Checked Then
                    .UnitOut = txtUnit2.Text
                Else
                    .UnitOut = txtUnit1.Text
                End If

                .IsService = chkService.Checked
                .IsExportBySpec = chkExportBySpec.Checked
                .IsCode = chkIsCode.Checked
                .IsMaterial = chkIsMaterial.Checked
                .UnitIDSpec = txtUnitIDSpec.Text
                .UnitIDlength = txtUnitIDlength.Text
                .UnitIDwidth = txtUnitIDwidth.Text
            End With

            ' The old record is read before Update so that UpdateProductForChangeUnit receives the
            ' previous unit IDs.
            Dim objOldCategories As CategoriesEntity = CategoriesBus.GetItemByKey(txtID.Text)
            CategoriesBus.Update(objCategories)
            If nAct = 1 Then
                CategoriesBus.UpdateProductForSwapUnit(txtID.Text, objCategories.UnitID, objCategories.UnitID2, objCategories.UnitIn, objCategories.UnitOut)
            ElseIf nAct = 2 Then
                CategoriesBus.UpdateProductForChangeUnit(txtID.Text, objCategories.UnitID, objCategories.UnitID2, objCategories.UnitIn, objCategories.UnitOut, objOldCategories.UnitID, objOldCategories.UnitID2)
            End If
            ' Runs on every EDIT save, after any product update chosen by nAct.
            CategoriesBus.UpdateUnitIn_UnitOut(txtID.Text, objCategories.UnitIn, objCategories.UnitOut)
            ' Only the name column is refreshed, because the ID cannot change in EDIT.
            Dim objViewItem As ListViewItem = lsvCategoriesList.Items(nIndex)
            objViewItem.SubItems(1).Text = txtName.Text
        End If

    End Sub

    ''' <summary>
    ''' An empty search box reloads all categories. Otherwise the selected option's value,
    ''' upper-cased, chooses search by ID or by name; any other value leaves the list as it is.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If txtSearch.Text.Trim = String.Empty Then
            LoadListCategories(CategoriesBus.GetListArr())
            Exit Sub
        End If
        Dim arrCatagoriesEntityList As ArrayList
        Dim strSearchKey As String = cboSearch.SelectedValue.ToString.ToUpper
        If strSearchKey = "ID" Then
            arrCatagoriesEntityList = CategoriesBus.SearchByID(txtSearch.Text)
            LoadListCategories(arrCatagoriesEntityList)
        ElseIf strSearchKey = "NAME" Then
            arrCatagoriesEntityList = CategoriesBus.SearchByName(txtSearch.Text)
            LoadListCategories(arrCatagoriesEntityList)
        End If
    End Sub

    ''' <summary>
    ''' Shared by the plain detail inputs. Enter and Down move to the next control, Up moves to the
    ''' previous one, wrapping around and counting only tab stops, including nested ones. The key
    ''' press is suppressed so the control itself does not also act on it.
    ''' </summary>
    Private Sub frmCategoriesList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote.KeyDown, txtOrigin.KeyDown, txtName.KeyDown, txtID.KeyDown, rad1Unit.KeyDown, rad2Unit.KeyDown, chkUnit2Out.KeyDown, chkUnit1Out.KeyDown, chkUnit2In.KeyDown, chkUnit1In.KeyDown, txtUnitIDSpec.KeyDown, chkExportBySpec.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Up) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter searches only in VIEW, matching btnSearch being disabled in the other modes.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter AndAlso strAction = "VIEW" Then
            btnSearch_Click(sender, e)
            If lsvCategoriesList.Items.Count > 0 Then
                lsvCategoriesList.Focus()
                lsvCategoriesList.Items(0).Focused = True
                lsvCategoriesList.Items(0).Selected = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces the ID to upper case. Assigning the text fires this handler again, but the second
    ''' time the text already matches, so it stops. The caret is then moved to the end.
    ''' </summary>
    Private Sub txtID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        If txtID.Text <> txtID.Text.ToUpper Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the ID box. The duplicate check applies only in ADD; the second check
    ''' warns whenever mConvertNvarcharToVarchar changes the trimmed text. The two checks are
    ''' independent, so both messages can appear.
    ''' </summary>
    Private Sub txtCategoryID_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtID.Validated
        If strAction.ToUpper = "ADD" Then
            If CategoriesBus.isExist(txtID.Text.Trim) Then
                mShowMessage(WARNING_CAPTION, CATCH_ERROR_CAPTION, ERROR_DUPLICATEKEY_CATEGORIES, mStrCaptionMessage)
                txtID.Focus()
            End If
        End If

        If txtID.Text.Trim <> mConvertNvarcharToVarchar(txtID.Text.Trim) Then
            mShowMessage(WARNING_CAPTION, ERROR_CAPTION, ERROR_DUPLICATEKEY_CATEGORIES2, ERROR_DUPLICATEKEY_CATEGORIES2_CONTENT)
            txtID.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Ignored outside VIEW so that selection changes made while adding or editing do not overwrite
    ''' the input. Only the first selected item is used; when nothing is selected, the key stays
    ''' empty and the state is left alone.
    ''' </summary>
    Private Sub lsvCategoriesList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvCategoriesList.SelectedIndexChanged
        If strAction <> "VIEW" Then Exit Sub
        Dim key As String = String.Empty
        Dim objItemSelected As ListViewItem
        Dim arrItemSelected As ListView.SelectedListViewItemCollection = lsvCategoriesList.SelectedItems
        For Each objItemSelected In arrItemSelected
            key = objItemSelected.SubItems(0).Text
            nIndex = objItemSelected.Index
            Exit For
        Next
        If key <> String.Empty Then
            strCategoryIDOld = key
            LoadListDetail(key)
        End If
    End Sub

    ''' <summary>
    ''' Requires a shown record and a Yes answer. The record is deleted by ID, the row at nIndex is
    ''' removed, and then row 0 is selected, which reloads its details.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If txtID.Text.Trim = String.Empty Then Exit Sub
        If mShowMessage(WARNING_CAPTION, CONFIRMYESNO, QUESTION_DELETE_CATEGORIES, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            Dim objCategories As New CategoriesEntity()
            objCategories.ID = txtID.Text
            CategoriesBus.Delete(objCategories)
            lsvCategoriesList.Items.RemoveAt(nIndex)
            ClearDetailInfo()
            If lsvCategoriesList.Items.Count > 0 Then
                lsvCategoriesList.Focus()
                lsvCategoriesList.Items(0).Focused = True
                lsvCategoriesList.Items(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search-field selector moves focus to the search text.
    ''' </summary>
    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared by both radios. Switching to one-unit mode also empties txtUnit2, so a save in that
    ''' mode stores an empty second unit.
    ''' </summary>
    Private Sub rad2Unit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad1Unit.CheckedChanged, rad2Unit.CheckedChanged
        If strAction = "VIEW" Then Exit Sub
        If rad2Unit.Checked = True Then
            txtUnit2.ReadOnly = False
            txtUnit2.BackColor = BGColorNotEdit
            chkUnit2In.Enabled = True
            chkUnit2Out.Enabled = True
        ElseIf rad1Unit.Checked = True Then
            txtUnit2.ReadOnly = True
            txtUnit2.BackColor = BGColorEdit
            chkUnit2In.Enabled = False
            chkUnit2Out.Enabled = False
            txtUnit2.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Builds one list of "ID - Name" entries and gives it to all five unit inputs. Any exception
    ''' is reported through mShowException, and the inputs keep their previous source.
    ''' </summary>
    Private Sub LoadUnitList()
        Try
            Dim arrUnit As ArrayList = UnitBus.GetListArr()
            Dim objUnitEntity As UnitEntity
            Dim objObjectForListBox As UserCtr.ObjectForListBox
            Dim arrFormListBox As New ArrayList
            Dim arrFormCheck As New ArrayList
            For Each objUnitEntity In arrUnit
                objObjectForListBox = New UserCtr.ObjectForListBox(objUnitEntity.ID, objUnitEntity.ID & strSeparator & objUnitEntity.Name)
                arrFormListBox.Add(objObjectForListBox)
            Next

            txtUnit1.ValueMember = "ID"
            txtUnit1.DisplayMember = CONST_TITLE
            txtUnit1.SetArrSoucre = arrFormListBox

            txtUnit2.ValueMember = "ID"
            txtUnit2.DisplayMember = CONST_TITLE
            txtUnit2.SetArrSoucre = arrFormListBox

            txtUnitIDSpec.ValueMember = "ID"
            txtUnitIDSpec.DisplayMember = CONST_TITLE
            txtUnitIDSpec.SetArrSoucre = arrFormListBox

            txtUnitIDlength.ValueMember = "ID"
            txtUnitIDlength.DisplayMember = CONST_TITLE
            txtUnitIDlength.SetArrSoucre = arrFormListBox

            txtUnitIDwidth.ValueMember = "ID"
            txtUnitIDwidth.DisplayMember = CONST_TITLE
            txtUnitIDwidth.SetArrSoucre = arrFormListBox
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Up and Down move between controls only while the unit dropdown is closed, so they can move
    ''' within an open list. F4 opens the unit screen as a dialog and then reloads the units, and F5
    ''' only reloads them; both are ignored in VIEW.
    ''' </summary>
    Private Sub txtUnit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit1.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Down And txtUnit1.blnShowList = False) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Up And txtUnit1.blnShowList = False) Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strAction = "VIEW" Then Exit Sub
            ' The unit screen is opened with the menu item ID stored under the command "UNITLIST".
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand("UNITLIST")
            Dim frmUnitList As New frmUnitList(objMenu.itemID)
            mShowFromDialog(frmUnitList)
            LoadUnitList()
        ElseIf e.KeyCode = Keys.F5 Then
            If strAction = "VIEW" Then Exit Sub
            LoadUnitList()
        End If
    End Sub

    ''' <summary>
    ''' Same key handling as txtUnit1_KeyDown, applied to the second unit input.
    ''' </summary>
    Private Sub txtUnit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnit2.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Down And txtUnit2.blnShowList = False) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Up And txtUnit2.blnShowList = False) Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strAction = "VIEW" Then Exit Sub
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand("UNITLIST")
            Dim frmUnitList As New frmUnitList(objMenu.itemID)
            mShowFromDialog(frmUnitList)
            LoadUnitList()
        ElseIf e.KeyCode = Keys.F5 Then
            If strAction = "VIEW" Then Exit Sub
            LoadUnitList()
        End If
    End Sub
    ''' <summary>
    ''' Same key handling as txtUnit1_KeyDown, applied to the length unit input.
    ''' </summary>
    Private Sub txtUnitIDlength_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnitIDlength.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Down And txtUnitIDlength.blnShowList = False) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Up And txtUnitIDlength.blnShowList = False) Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strAction = "VIEW" Then Exit Sub
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand("UNITLIST")
            Dim frmUnitList As New frmUnitList(objMenu.itemID)
            mShowFromDialog(frmUnitList)
            LoadUnitList()
        ElseIf e.KeyCode = Keys.F5 Then
            If strAction = "VIEW" Then Exit Sub
            LoadUnitList()
        End If
    End Sub
    ''' <summary>
    ''' Same key handling as txtUnit1_KeyDown, applied to the width unit input.
    ''' </summary>
    Private Sub txtUnitIDwidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnitIDwidth.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Down And txtUnitIDwidth.blnShowList = False) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf (e.KeyCode = Keys.Up And txtUnitIDwidth.blnShowList = False) Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strAction = "VIEW" Then Exit Sub
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand("UNITLIST")
            Dim frmUnitList As New frmUnitList(objMenu.itemID)
            mShowFromDialog(frmUnitList)
            LoadUnitList()
        ElseIf e.KeyCode = Keys.F5 Then
            If strAction = "VIEW" Then Exit Sub
            LoadUnitList()
        End If
    End Sub

    ''' <summary>
    ''' Each in/out pair behaves like a radio pair: checking one box unchecks its partner. The
    ''' ElseIf branch only sets a box that is already unchecked, so it causes no further change.
    ''' </summary>
    Private Sub chkUnit1In_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit1In.CheckedChanged
        If chkUnit1In.Checked = True Then
            chkUnit2In.Checked = False
        ElseIf chkUnit2In.Checked = True Then
            chkUnit1In.Checked = False
        End If
    End Sub

    Private Sub chkUnit2Out_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit2Out.CheckedChanged
        If chkUnit2Out.Checked = True Then
            chkUnit1Out.Checked = False
        ElseIf chkUnit1Out.Checked = True Then
            chkUnit2Out.Checked = False
        End If
    End Sub

    Private Sub chkUnit2In_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit2In.CheckedChanged
        If chkUnit2In.Checked = True Then
            chkUnit1In.Checked = False
        ElseIf chkUnit1In.Checked = True Then
            chkUnit2In.Checked = False
        End If
    End Sub

    Private Sub chkUnit1Out_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnit1Out.CheckedChanged
        If chkUnit1Out.Checked = True Then
            chkUnit2Out.Checked = False
        ElseIf chkUnit2Out.Checked = True Then
            chkUnit1Out.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Outside VIEW, the three spec unit inputs become editable only while export by spec is
    ''' checked. LoadFromAction itself unlocks them in ADD and EDIT regardless of this box.
    ''' </summary>
    Private Sub chkExportBySpec_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkExportBySpec.CheckedChanged
        If strAction = "VIEW" Then Exit Sub
        If chkExportBySpec.Checked Then
            txtUnitIDSpec.ReadOnly = False
            txtUnitIDSpec.BackColor = BGColorNotEdit

            txtUnitIDlength.ReadOnly = False
            txtUnitIDlength.BackColor = BGColorNotEdit

            txtUnitIDwidth.ReadOnly = False
            txtUnitIDwidth.BackColor = BGColorNotEdit
        Else
            txtUnitIDSpec.ReadOnly = True
            txtUnitIDSpec.BackColor = BGColorEdit

            txtUnitIDlength.ReadOnly = True
            txtUnitIDlength.BackColor = BGColorEdit

            txtUnitIDwidth.ReadOnly = True
            txtUnitIDwidth.BackColor = BGColorEdit
        End If
    End Sub
    ''' <summary>
    ''' Each shortcut acts only in the mode where its button has that role, and only when the button
    ''' is enabled, so it obeys the same rights as the button.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If strAction = "VIEW" And btnAdd.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If strAction = "VIEW" And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If strAction = "VIEW" And btnDelete.Enabled = True Then
            btnDel_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Save and Cancel reuse btnEdit and btnExit outside VIEW, while Exit below closes the form
    ''' only in VIEW.
    ''' </summary>
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If strAction <> "VIEW" And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If strAction <> "VIEW" And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If strAction = "VIEW" And btnExit.Enabled = True Then
            btnExit_Click(sender, e)
        End If
    End Sub
End Class
