' Shows the list of areas, the selected area's details in three text boxes, and lets the user add,
' edit, delete and search them through AreaBus. One mode string, strTag ("LIST", "ADD" or "EDIT"),
' drives everything: Init(strTag) sets which boxes are editable and which buttons are enabled. In
' the ADD and EDIT modes btnEdit acts as Save and btnExit acts as Cancel. rowIndex and isFillData
' remember the row and ID last shown. Selection changes and UpdateItem set them, and cancel, save
' and delete read them. The Load handler must set up the mode before it fills the list and the
' search combo.
Imports EntityTier, BussinessTier, SMmodule


Public Class frmAreaList

#Region "--Các biến thường dùng trong form--"

    ''' <summary>
    ''' Current mode. Some code compares it case-sensitively (CheckValidData, the selection handler,
    ''' the shortcut handlers) and some after ToUpper, so it must always be stored in uppercase.
    ''' </summary>
    Private strTag As String = "LIST"
    ''' <summary>
    ''' ID of the area last shown in the detail boxes. Cancel shows it again, and an empty value
    ''' means there is nothing to show again.
    ''' </summary>
    Private isFillData As String = String.Empty
    ''' <summary>
    ''' Index of the row last selected in LIST mode, or of the row just added. Cancel, edit-save and
    ''' delete all use it to find their row.
    ''' </summary>
    Private rowIndex As Integer
    Private AddCaption As String = "Thêm"
    Private AddHint As String = "Thêm 1 khu vực"
    Private EditCaption As String = "Sửa"
    Private EditHint As String = "Sửa thông tin khu vực"
    Private DeleteCaption As String = "Xóa"
    Private DeleteHint As String = "Xóa khu vực"
    Private CancelCaption As String = "B.Qua"
    Private CancelHint As String = "Bỏ qua"
    ''' <summary>
    ''' Stays empty until Load copies btnExit's designer text into it, so that leaving ADD/EDIT can
    ''' put the original Exit caption back.
    ''' </summary>
    Private ExitCaption As String = String.Empty

    Private ReadOnlyBackColor As Color = Color.WhiteSmoke
    Private EditableBackColor As Color = Color.White
#End Region
#Region "Constructors"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Stores the item ID that mSetRightForm and mSetButtonContainerEnableChanged receive. The
    ''' parameterless constructor leaves strItemID as Nothing.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        strItemID = _itemID
    End Sub
#End Region

#Region "--Khai báo biến của toàn form--"
    Private arrObjects As New ArrayList()
    Private bFirstCboSearch As Boolean = False

    'Dùng cho các form dang hệ thống tra cứu
    Private strItemID As String
#End Region
#Region "--Các sự kiện form--"
    Private Sub frmList_Load(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles Me.Load
        mSetRightForm(Me, strItemID)
        mFillTitleControl(Me, mStrLang)
        ' Must run before any mode switch, because btnAdd and btnEdit replace btnExit's text with
        ' the Cancel caption.
        ExitCaption = btnExit.Text
        Init(strTag)
        Init()        'FillData
        InitArrayObjectForComboBox()      'Fill dữ liệu cho cbo chọn loại tìm kiếm
        ' Selecting the first row raises SelectedIndexChanged, and because strTag is "LIST" that
        ' handler fills the detail boxes.
        If lsvList.Items.Count > 0 Then      'focus đến đối tượng đầu tiên của ListView
            lsvList.Focus()
            lsvList.Items(0).Focused = True
            lsvList.Items(0).Selected = True
        End If
    End Sub
#End Region
#Region "--Form's method--"

#Region "--Các method điều khiển trạng thái form--"
    ''' <summary>
    ''' Điều khiển các đối tượng trên form theo tag(LIST, ADD, EDIT)
    ''' </summary>
    ''' <param name="strTag">Tag mà 1 đối tượng sở hữu</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub Init(ByVal strTag As String)
        ' ToUpper lets a lower-case tag still match. An unknown tag changes no control and only
        ' reaches the final call.
        Select Case strTag.ToUpper()
            Case "LIST"
                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtNote.ReadOnly = True

                txtID.BackColor = ReadOnlyBackColor
                txtName.BackColor = ReadOnlyBackColor
                txtNote.BackColor = ReadOnlyBackColor

                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True
            Case "ADD"
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtNote.ReadOnly = False

                txtID.BackColor = EditableBackColor
                txtName.BackColor = EditableBackColor
                txtNote.BackColor = EditableBackColor

                btnAdd.Enabled = False
                btnDelete.Enabled = False
                ' Edit stays enabled in ADD and EDIT because in those modes it works as the Save
                ' button.
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
            Case "EDIT"
                ' The ID stays read-only while editing because it is the key that AreaBus.Update
                ' and the list row are matched on.
                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtNote.ReadOnly = False

                txtID.BackColor = ReadOnlyBackColor
                txtName.BackColor = EditableBackColor
                txtNote.BackColor = EditableBackColor

                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
        End Select
        ' Called in every mode, after the per-mode Enabled values above are assigned.
        mSetButtonContainerEnableChanged(panRight, strItemID)
    End Sub

    ''' <summary>
    ''' Fill dữ liệu cho danh sách (Lúc load form) - Load toàn bộ dữ liệu
    ''' </summary>
    ''' <remarks>
    ''' Các đối tác(Vendor),Loại vật tư, khách hàng, module, khu vực, nguồn doanh số,
    ''' </remarks>
    Private Sub Init()
        ' Clearing first means a reload replaces the rows instead of adding them a second time.
        lsvList.Items.Clear()
        '-- Lưu vào arraylist --
        Dim offices As ArrayList = BussinessTier.AreaBus.GetListArr()
        ' One array is reused for every row: each new ListViewItem builds its subitems from the
        ' array's current strings, so overwriting tmp later does not change rows already added.
        Dim tmp As String() = {String.Empty, String.Empty}
        Dim place As Integer = 0
        Dim lstItem As ListViewItem
        For Each office As AreaEntity In offices
            tmp(0) = office.ID
            tmp(1) = office.Name
            lstItem = New ListViewItem(tmp)
            lsvList.Items.Add(lstItem)          'Đưa vào list view
            ' Rows alternate in color by position: place 0 is White, 1 is AliceBlue, 2 is White,
            ' and so on.
            If place Mod 2 = 0 Then
                lstItem.BackColor = Color.White
            Else
                lstItem.BackColor = Color.AliceBlue
            End If
            place += 1
        Next
    End Sub

    ''' <summary>
    ''' FillData cho các đối tác(Vendor),Loại vật tư, khách hàng, module, khu vực, nguồn doanh số,
    ''' </summary>
    ''' <param name="arrRs"></param>
    ''' <remarks>
    ''' Các đối tác(Vendor),Loại vật tư, khách hàng, module, khu vực, nguồn doanh số,
    ''' </remarks>
    Private Sub Init(ByVal arrRs As ArrayList)
        lsvList.Items.Clear()
        ' A Nothing result leaves an empty list and returns before the detail boxes are blanked.
        If arrRs Is Nothing Then : Exit Sub : End If
        Dim tmp As String() = {String.Empty, String.Empty}
        Dim place As Integer = 0
        Dim lstItem As ListViewItem

        For Each office As AreaEntity In arrRs
            tmp(0) = office.ID
            tmp(1) = office.Name
            lstItem = New ListViewItem(tmp)
            lsvList.Items.Add(lstItem)          'Đưa vào list view
            If place Mod 2 = 0 Then
                lstItem.BackColor = Color.White
            Else
                lstItem.BackColor = Color.AliceBlue
            End If
            place += 1
        Next

        ' A non-empty result selects its first row, which loads that area's details. An empty
        ' result blanks the boxes so they do not show an area that is no longer listed.
        If lsvList.Items.Count > 0 Then
            lsvList.Focus()
            lsvList.Items(0).Focused = True
            lsvList.Items(0).Selected = True
        Else
            InitDetailBlank()
        End If
    End Sub

    ''' <summary>
    ''' Fill dữ liệu vào cbo tìm kiếm
    ''' </summary>
    ''' <remarks>
    ''' 09/12/2008
    ''' Dùng object arrObject để fill dữ liệu vào cbo tìm kiếm
    ''' </remarks>
    Private Sub InitArrayObjectForComboBox()
        ' The value members "ID" and "Name" are what btnSearch_Click matches after ToUpper, so
        ' they must stay in step with its Case labels. Each call adds two more entries to
        ' arrObjects.
        Dim objMaKV As New ObjectForComboBox("Mã khu vực", "ID", "Tìm kiếm theo mã kv")
        arrObjects.Add(objMaKV)
        Dim objTen As New ObjectForComboBox("Tên", "Name", "Tìm kiếm theo tên kv")
        arrObjects.Add(objTen)

        bFirstCboSearch = False
        mLoadComboBox(cboSearch, arrObjects, "TextVN", "ValueMember", "TextEN")
        bFirstCboSearch = True
    End Sub

    Private Sub InitDetailBlank()
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtNote.Text = String.Empty
    End Sub

#End Region
#Region "--Add--"

    Private Sub btnAdd_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Enters ADD mode with empty, editable boxes. btnEdit keeps the Edit caption but switches
        ' to icon 2, and btnExit becomes Cancel with icon 2, as in EDIT mode.
        strTag = "ADD"
        Init(strTag)

        mSetCaptionForButton(btnEdit, EditCaption, EditHint)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True

        mSetCaptionForButton(btnExit, CancelCaption, CancelHint)
        mSetIconButton(btnExit, 2)

        InitDetailBlank()
        txtID.Focus()
    End Sub

#End Region
#Region "--Edit--"
    Private Sub btnEdit_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnEdit.Click
        ' In LIST mode this starts editing. In ADD or EDIT mode it validates and saves, then
        ' returns to LIST.
        Select Case strTag.ToUpper()
            Case "LIST"
                ' An empty ID means no area is shown, so there is nothing to edit.
                If txtID.Text.Trim() = String.Empty Then
                    Exit Sub
                End If

                strTag = "EDIT"
                Init(strTag)

                mSetCaptionForButton(btnEdit, EditCaption, EditHint)
                mSetIconButton(btnEdit, 2)

                mSetCaptionForButton(btnExit, CancelCaption, CancelHint)
                mSetIconButton(btnExit, 2)
                txtName.Focus()
            Case "EDIT", "ADD"
                ' A failed check leaves the form in its current mode so the user can correct the
                ' input.
                If CheckValidData() = False Then : Exit Sub : End If
                UpdateItem()

                ' strTag is reset only after UpdateItem, because UpdateItem chooses between insert
                ' and update by the current mode.
                strTag = "LIST"
                Init(strTag)

                mSetCaptionForButton(btnEdit, EditCaption, EditHint)
                mSetIconButton(btnEdit, 1)

                mSetCaptionForButton(btnExit, ExitCaption, ExitCaption)
                mSetIconButton(btnExit, 1)

        End Select
    End Sub

#End Region
#Region "--Huy--"
    Private Sub btnExit_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnExit.Click
        ' In LIST mode this closes the form. In ADD or EDIT mode it discards the input and returns
        ' to LIST.
        Select Case strTag.ToUpper()
            Case "LIST"
                Me.Close()
            Case "EDIT", "ADD"
                strTag = "LIST"
                Init(strTag)
                mSetCaptionForButton(btnEdit, EditCaption, EditHint)
                mSetCaptionForButton(btnExit, ExitCaption, ExitCaption)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                ' The boxes are blanked first, then refilled from isFillData. When no area was
                ' shown before, they stay blank.
                InitDetailBlank()
                DisplayDetailInfo(isFillData)
                If lsvList.Items.Count > 0 Then
                    lsvList.Focus()
                    ' strTag is already "LIST" at this point, so selecting the remembered row also
                    ' reloads its details through SelectedIndexChanged.
                    lsvList.Items(rowIndex).Focused = True
                    lsvList.Items(rowIndex).Selected = True
                End If
        End Select

    End Sub
    ''' <summary>
    ''' The parameter hides the form field of the same name. An empty ID returns and leaves the
    ''' boxes as they are. Otherwise the area is read by key and its ID, name and note are shown.
    ''' </summary>
    Private Sub DisplayDetailInfo(ByVal strItemID As String)

        If strItemID = String.Empty Then
            Exit Sub
        Else

            Dim entity As EntityTier.AreaEntity
            entity = BussinessTier.AreaBus.GetItemByKey(strItemID)
            txtID.Text = entity.ID
            txtName.Text = entity.Name
            txtNote.Text = entity.Note
        End If


    End Sub
#End Region

#End Region
#Region "Methods of Form (actions)"
    ''' <summary>
    ''' Kiểm tra tính hợp lệ của form nhập 
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CheckValidData() As Boolean
        ' Only ADD is checked: the ID must be non-empty and must not already exist. The empty
        ' check comes first so isExist is never asked about an empty ID. EDIT always passes, and
        ' the name and note are never checked.
        If strTag = "ADD" Then
            If txtID.Text.Trim() = String.Empty Then      'Mã khu vực = rỗng?
                mShowMessage("Phải nhập mã khu vực.", MessageTitle.Invalid, MessageCaption.Inputing, MessageBoxIcon.Exclamation)
                txtID.Focus()
                Return False
            End If
            If BussinessTier.AreaBus.isExist(txtID.Text.Trim()) Then
                mShowMessage("Mã khu vực này đã có,phải nhập mã khác.", MessageTitle.Invalid, MessageCaption.Inputing, MessageBoxIcon.Exclamation)
                txtID.Focus()
                Return False
            End If
        ElseIf strTag = "EDIT" Then
            'Do nothing
        End If
        Return True
    End Function

    Private Sub UpdateItem()
        ' ADD inserts the entity and appends its row to the list. EDIT saves the entity and
        ' updates the name column of the row at rowIndex. The note is not a list column, so it is
        ' saved but not shown.
        If strTag.ToUpper() = "ADD" Then
            Dim entity As New EntityTier.AreaEntity()
            With entity
                .ID = txtID.Text
                .Name = txtName.Text
                .Note = txtNote.Text
            End With
            BussinessTier.AreaBus.AddNew(entity)
            Dim tmp As String() = {entity.ID, entity.Name}
            Dim itm As New ListViewItem(tmp)

            lsvList.Items.Add(itm)
            lsvList.Focus()
            lsvList.Items(lsvList.Items.Count - 1).Focused = True
            lsvList.Items(lsvList.Items.Count - 1).Selected = True
            ' The selection handler ignores changes while strTag is still "ADD", so the new row's
            ' index and ID are recorded here. Without this, a later cancel or edit would refer to
            ' the previous row.
            rowIndex = lsvList.Items.Count - 1
            isFillData = entity.ID
        ElseIf strTag.ToUpper() = "EDIT" Then
            Dim entity As EntityTier.AreaEntity = New EntityTier.AreaEntity
            With entity
                .ID = txtID.Text
                .Name = txtName.Text
                .Note = txtNote.Text
            End With
            BussinessTier.AreaBus.Update(entity)
            Dim lstItem As ListViewItem = lsvList.Items(rowIndex)
            ' Only the name column changes, because the ID was read-only in EDIT mode.
            lstItem.SubItems(1).Text = txtName.Text
        End If
    End Sub
#End Region
#Region "--Searching--"
    Private Sub btnSearch_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Empty search text reloads every area and, like a search, selects the first row.
        If txtSearch.Text.Trim() = String.Empty Then
            Init(BussinessTier.AreaBus.GetListArr())
            Exit Sub
        End If

        Dim arrTmp As ArrayList
        ' The combo's selected value picks the search field: "ID" or "NAME" after ToUpper. Any
        ' other value leaves the list unchanged. The emptiness test trims the text, but the search
        ' itself receives it untrimmed.
        Select Case cboSearch.SelectedValue.ToString().ToUpper()
            Case "ID"
                arrTmp = BussinessTier.AreaBus.SearchByID(txtSearch.Text)
                Init(arrTmp)
            Case "NAME"
                arrTmp = BussinessTier.AreaBus.SearchByName(txtSearch.Text)
                Init(arrTmp)
        End Select

    End Sub

    Private Sub txtInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote.KeyDown, txtName.KeyDown, txtID.KeyDown
        ' Enter and Down move focus to the next tab stop, and Up moves to the previous one,
        ' wrapping at the ends. SuppressKeyPress stops the text box from also handling the key.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    '13/12/2008 Dùng search khi nhấn enter ở cái textbox search
    Private Sub txtSearch_KeyDown_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Search runs only in LIST mode, the only mode in which btnSearch is enabled.
        If e.KeyCode = Keys.Enter And strTag = "LIST" Then
            btnSearch_Click(sender, e)
            If lsvList.Items.Count > 0 Then
                lsvList.Focus()
                lsvList.Items(0).Focused = True
                lsvList.Items(0).Selected = True
            End If
        End If
    End Sub
#End Region
#Region "--Check Event--"

    Private Sub txtID_TextChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles txtID.TextChanged
        ' Typed IDs are forced to uppercase, for example "ab1" becomes "AB1". The assignment
        ' raises TextChanged again, but the text is then already uppercase, so it does not loop.
        ' The caret is moved to the end because setting Text puts it back at the start.
        If txtID.Text <> txtID.Text.ToUpper() Then
            txtID.Text = txtID.Text.ToUpper()
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub

    Private Sub txtID_Validated(ByVal sender As System.Object, _
                   ByVal e As System.EventArgs) Handles txtID.Validated
        ' Warns about a duplicate ID as soon as the ID box loses focus. CheckValidData repeats the
        ' check on save, so only that check blocks the insert.
        If strTag.ToUpper() = "ADD" Then 'Add mới
            If BussinessTier.AreaBus.isExist(txtID.Text.Trim()) Then      'Check existed
                mShowMessage("Mã khu vực này đã có,phải nhập mã khác.", MessageTitle.Invalid, MessageCaption.Validate, MessageBoxIcon.Information)
                txtID.Focus()
            End If
        End If

        ' The ID is compared with what mConvertNvarcharToVarchar returns, and any difference shows
        ' the warning and returns focus to the ID box.
        If txtID.Text.Trim <> mConvertNvarcharToVarchar(txtID.Text.Trim) Then
            mShowMessage("Bạn không được nhập tiếng việt có dấu", MessageTitle.Invalid, MessageCaption.Inputing, MessageBoxIcon.Information)
            Me.txtID.Focus()
        End If

    End Sub
    Private Sub lsvList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvList.SelectedIndexChanged
        ' Outside LIST mode, selection changes must not overwrite what the user is typing.
        If strTag <> "LIST" Then : Exit Sub : End If
        Dim itmContent As String = String.Empty
        Dim lstItmCollection As ListView.SelectedListViewItemCollection = lsvList.SelectedItems, lstItm As ListViewItem
        ' Only the first selected item is used. When the selection is cleared, itmContent stays
        ' empty and the boxes keep their contents.
        For Each lstItm In lstItmCollection
            itmContent = lstItm.SubItems(0).Text
            rowIndex = lstItm.Index
            Exit For
        Next

        If itmContent = String.Empty Then
            Exit Sub
        Else
            isFillData = itmContent
            DisplayDetailInfo(itmContent)
        End If
    End Sub
#End Region

    Private Sub btnDelete_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Nothing is deleted unless an area is shown and the list has rows, and only after the
        ' user answers Yes.
        If txtID.Text.Trim() = String.Empty OrElse lsvList.Items.Count = 0 Then
            Exit Sub
        End If
        If mShowMessage("Bạn có muốn xóa khu vực này không?", MessageTitle.Order, "Hỏi xóa", mStrCaptionMessage) _
            <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        Dim entity As EntityTier.AreaEntity = New EntityTier.AreaEntity
        entity.ID = txtID.Text
        BussinessTier.AreaBus.Delete(entity)
        ' The row removed is the one at rowIndex, the index recorded when the deleted area was
        ' shown.
        lsvList.Items.RemoveAt(rowIndex)

        InitDetailBlank()
        ' Selecting the first remaining row reloads the detail boxes that were just blanked.
        If lsvList.Items.Count > 0 Then
            lsvList.Focus()
            lsvList.Items(0).Focused = True
            lsvList.Items(0).Selected = True
        End If
    End Sub

    Private Sub cboSearch_KeyDown(ByVal sender As System.Object, _
             ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        ' Enter in the search-field combo moves on to the search text box.
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub
    '--Menu short Key--
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) _
                 Handles mnuShortKey_Add.Click
        ' The Add shortcut works only in LIST mode and only while btnAdd is enabled.
        If strTag = "LIST" And btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If strTag = "LIST" And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If strTag = "LIST" And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Not applies to the comparison before And, so Save fires only in ADD or EDIT mode while
        ' btnEdit is enabled.
        If Not strTag = "LIST" And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        ' Cancel fires only in ADD or EDIT mode, where btnExit acts as Cancel.
        If Not strTag = "LIST" And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        ' Exit fires only in LIST mode, where btnExit closes the form.
        If strTag = "LIST" And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

End Class
