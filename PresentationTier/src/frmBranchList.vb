' Windows Forms screen for keeping the branch list: a list view of branches, a detail panel (ID,
' name, sign) and a search box, all reading and writing through BranchBus. The form works as a
' three-state machine held in m_mode: browse (NEW_ITEM), add (ADD_ITEM) and edit (EDIT_ITEM).
' SetButtonState applies each state to the fields and buttons, while btnEdit doubles as the save
' button and btnExit as the cancel button outside browse mode. Selecting a row fills the detail
' panel only in browse mode, and m_key and m_indexSelected remember that row so a cancel can
' restore it and a save or delete can update the list in place.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule.SMmodule

Public Class frmBranchList

    ''' <summary>
    ''' Current form state; it starts in browse mode, only btnAdd and btnEdit leave it, and a save
    ''' or cancel always returns it to NEW_ITEM.
    ''' </summary>
    Private m_mode As String = g.NEW_ITEM
    ''' <summary>
    ''' ID of the branch last shown in browse mode or last saved; an empty key makes SetDetailInfo
    ''' do nothing.
    ''' </summary>
    Private m_key As String = String.Empty
    ''' <summary>
    ''' List view index of the row behind the detail panel, used by cancel, by the edit save and by
    ''' delete to find the row to touch.
    ''' </summary>
    Private m_indexSelected As Integer
    ' Mã hóa
    Private m_MaHoaAdd As String
    Private m_CaptionAdd As String = "Thêm (Alt+A)"
    Private m_MaHoaDel As String
    Private m_CaptionDel As String = "Xóa (Alt+D)"
    Private m_MaHoaExit As String
    Private m_CaptionExit As String = "Thoát (Alt+T)"
    Private m_MaHoaRef As String
    Private m_CaptionRef As String = "Làm mới (Alt+R)"
    ' Màu
    Private m_DEACTIVE_CONTROL_BACKCOLOR As Color = Color.WhiteSmoke
    Private m_ACTIVE_CONTROL_BACKCOLOR As Color = Color.White
    'Cbo
    Private m_arrSearch As New ArrayList
    ''' <summary>
    ''' Set to False while the search combo box is being filled and to True once loading has
    ''' finished.
    ''' </summary>
    Private m_isSearching As Boolean = False
    ''' <summary>
    ''' Item ID passed to mSetRightForm and mSetButtonContainerEnableChanged; the parameterless
    ''' constructor leaves it unset.
    ''' </summary>
    Private m_itemID As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _itemID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        m_itemID = _itemID
    End Sub

    ''' <summary>
    ''' Rights are applied before titles and colours. Then the browse-mode button state is set, the
    ''' list and search combo are filled, and the first row is selected, which raises
    ''' SelectedIndexChanged and fills the detail panel.
    ''' </summary>
    Private Sub frmBranchList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set Rights, điều này được thực hiện trước hết trong mọi đối tượng Form
        mSetRightForm(Me, m_itemID)

        'Điều này rất quan trọng vì nó sẽ set color cho form
        mFillTitleControl(Me, mStrLang)

        SetButtonState(m_mode)

        SetListViewItem()
        SetActionControl()

        If Me.lsvBranchList.Items.Count > 0 Then
            Me.lsvBranchList.Focus()
            Me.lsvBranchList.Items(0).Focused = True
            Me.lsvBranchList.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Browse mode locks all three text boxes. Add mode unlocks all of them. Edit mode keeps the ID
    ''' locked, because ActionBtn updates the record by that ID. The panel's button colours are
    ''' refreshed afterwards for every state.
    ''' </summary>
    Private Sub SetButtonState(ByVal _state As String)
        Select Case _state.ToUpper
            Case g.NEW_ITEM
                Me.txtID.ReadOnly = True
                Me.txtName.ReadOnly = True
                Me.txtSign.ReadOnly = True
                Me.txtID.BackColor = m_DEACTIVE_CONTROL_BACKCOLOR
                Me.txtName.BackColor = m_DEACTIVE_CONTROL_BACKCOLOR
                Me.txtSign.BackColor = m_DEACTIVE_CONTROL_BACKCOLOR
                Me.btnAdd.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = True

            Case g.ADD_ITEM
                Me.txtID.ReadOnly = False
                Me.txtName.ReadOnly = False
                Me.txtSign.ReadOnly = False
                Me.txtID.BackColor = m_ACTIVE_CONTROL_BACKCOLOR
                Me.txtName.BackColor = m_ACTIVE_CONTROL_BACKCOLOR
                Me.txtSign.BackColor = m_ACTIVE_CONTROL_BACKCOLOR
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                ' btnEdit stays enabled in add and edit modes because btnEdit_Click treats it as
                ' the save button there.
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False

            Case g.EDIT_ITEM
                Me.txtID.ReadOnly = True
                Me.txtName.ReadOnly = False
                Me.txtSign.ReadOnly = False
                Me.txtID.BackColor = m_DEACTIVE_CONTROL_BACKCOLOR
                Me.txtName.BackColor = m_ACTIVE_CONTROL_BACKCOLOR
                Me.txtSign.BackColor = m_ACTIVE_CONTROL_BACKCOLOR
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False

        End Select
        'Điều này rất quan trọng vì nó sẽ set color cho button
        mSetButtonContainerEnableChanged(Me.panRight, m_itemID)
    End Sub

    ''' <summary>
    ''' Reloads the full branch list. Rows alternate colours by position: rows 0, 2, 4 are white and
    ''' rows 1, 3, 5 are AliceBlue.
    ''' </summary>
    Private Sub SetListViewItem()
        Me.lsvBranchList.Items.Clear()
        Dim arr As ArrayList = BranchBus.GetListArr

        Dim i As Integer
        For Each branch As BranchEntity In arr
            Dim itemLsv() As String = {branch.ID, branch.Name}
            Dim lsvItem As New ListViewItem(itemLsv)
            Me.lsvBranchList.Items.Add(lsvItem)

            ' i starts at 0, so the first row is white.
            If (i Mod 2 = 0) Then
                lsvItem.BackColor = Color.White
            Else
                lsvItem.BackColor = Color.AliceBlue
            End If
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Shows a search result with the same alternating colours. A Nothing result just empties the
    ''' list. Unlike the full reload, this version selects the first row or clears the details
    ''' itself.
    ''' </summary>
    Private Sub SetListViewItem(ByVal arr As ArrayList)
        Me.lsvBranchList.Items.Clear()

        If arr Is Nothing Then
            Exit Sub
        End If

        Dim i As Integer
        For Each branch As BranchEntity In arr
            Dim itemLsv() As String = {branch.ID, branch.Name}
            Dim lsvItem As New ListViewItem(itemLsv)
            Me.lsvBranchList.Items.Add(lsvItem)

            If (i Mod 2 = 0) Then
                lsvItem.BackColor = Color.White
            Else
                lsvItem.BackColor = Color.AliceBlue
            End If
            i += 1
        Next

        ' Selecting row 0 raises SelectedIndexChanged, which updates m_key, m_indexSelected and
        ' the detail panel; with no rows, the stale details are cleared instead.
        If Me.lsvBranchList.Items.Count > 0 Then
            Me.lsvBranchList.Focus()
            Me.lsvBranchList.Items(0).Focused = True
            Me.lsvBranchList.Items(0).Selected = True
        Else
            ClearDetailInfo()
        End If
    End Sub

    ''' <summary>
    ''' Adds two search choices, ID and name, and binds them to cboSearch. Each call appends to
    ''' m_arrSearch, so it is run once, from Load.
    ''' </summary>
    Private Sub SetActionControl()
        'Khởi tạo giá trị đầu tiên
        Dim _acFirst As New ObjectForComboBox(g.COL_ID, "Mã chi nhánh", "Mã chi nhánh")
        m_arrSearch.Add(_acFirst)
        ' Lưu ý, đây là column gốc, giống như field được select để tìm kiếm
        Dim _acSecond As New ObjectForComboBox(g.COL_NAME, "Tên chi nhánh", g.COL_NAME)
        m_arrSearch.Add(_acSecond)

        m_isSearching = False
        Dim cbo As ComboBox = Me.cboSearch
        ' The three strings name the properties of ObjectForComboBox used for the value and for
        ' the two display languages.
        mLoadComboBox(cbo, m_arrSearch, "ValueMember", "TextVN", "TextEN")
        Me.cboSearch = cbo
        m_isSearching = True
    End Sub

    Private Sub ClearDetailInfo()
        Me.txtID.Text = String.Empty
        Me.txtName.Text = String.Empty
        Me.txtSign.Text = String.Empty
    End Sub

#Region "AddItem"
    ''' <summary>
    ''' Switches to add mode. The detail fields are cleared and focused so a new branch can be
    ''' typed, and btnEdit and btnExit get their save and cancel captions and icon 2.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click

        m_mode = g.ADD_ITEM

        SetButtonState(m_mode)

        ' MaHoa
        mSetCaptionForButton(Me.btnEdit, m_MaHoaDel, m_CaptionDel)
        mSetIconButton(Me.btnEdit, 2)
        Me.btnEdit.Enabled = True

        mSetCaptionForButton(Me.btnExit, m_MaHoaRef, m_CaptionRef)
        mSetIconButton(Me.btnExit, 2)

        ClearDetailInfo()
        Me.txtID.Focus()

        ' End MaHoa
    End Sub
#End Region

#Region "Edit"
    ''' <summary>
    ''' In browse mode this starts an edit; in add or edit mode it validates, saves and returns to
    ''' browse mode with the browse captions and icon 1.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        Select Case m_mode.ToUpper

            Case g.NEW_ITEM
                ' An empty ID means no branch is shown, so there is nothing to edit.
                If Me.txtID.Text.Trim = String.Empty Then
                    Exit Sub
                End If
                m_mode = g.EDIT_ITEM

                SetButtonState(m_mode)

                ' MaHoa
                mSetCaptionForButton(Me.btnEdit, m_MaHoaDel, m_CaptionDel)
                mSetIconButton(Me.btnEdit, 2)

                mSetCaptionForButton(Me.btnExit, m_MaHoaRef, m_CaptionRef)
                mSetIconButton(Me.btnExit, 2)
                ' End MaHoa
                Me.txtName.Focus()
            ' If validation fails, the mode is left unchanged so the user can correct the fields
            ' and press again.
            Case g.EDIT_ITEM, g.ADD_ITEM

                'Save
                If Not EnableAction() Then
                    Exit Sub
                End If
                ActionBtn()
                ' The mode is reset only after ActionBtn, so the selection changes ActionBtn makes
                ' are ignored by lsvBranchList_SelectedIndexChanged.
                m_mode = g.NEW_ITEM

                SetButtonState(m_mode)

                ' MaHoa
                mSetCaptionForButton(Me.btnEdit, m_MaHoaAdd, m_CaptionAdd)
                mSetIconButton(Me.btnEdit, 1)

                mSetCaptionForButton(Me.btnExit, m_MaHoaExit, m_CaptionExit)
                mSetIconButton(Me.btnExit, 1)

                'End MaHoa

        End Select
    End Sub
#End Region

    ''' <summary>
    ''' In browse mode this closes the form; in add or edit mode it discards the typed values and
    ''' returns to browse mode.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case m_mode.ToUpper
            Case g.NEW_ITEM
                Me.Close()
            Case g.EDIT_ITEM, g.ADD_ITEM
                m_mode = g.NEW_ITEM

                SetButtonState(m_mode)

                ' MaHoa
                mSetCaptionForButton(Me.btnEdit, m_MaHoaAdd, m_CaptionAdd)
                mSetCaptionForButton(Me.btnExit, m_MaHoaExit, m_CaptionExit)
                mSetIconButton(Me.btnEdit, 1)
                mSetIconButton(Me.btnExit, 1)
                ' End MaHoa

                ClearDetailInfo()

                ' A cancel restores the row that was showing before Add or Edit, from m_key and
                ' m_indexSelected, which change only in browse mode or on a save.
                SetDetailInfo(m_key)

                ' The count check keeps the index lookup from running on an empty list.
                If Me.lsvBranchList.Items.Count > 0 Then
                    Me.lsvBranchList.Focus()
                    Me.lsvBranchList.Items(m_indexSelected).Focused = True
                    Me.lsvBranchList.Items(m_indexSelected).Selected = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Loads one branch by its key into the three detail fields.
    ''' </summary>
    Private Sub SetDetailInfo(ByVal _key As String)
        If _key = String.Empty Then
            Exit Sub
        End If
        Dim _branch As BranchEntity = BranchBus.GetItemByKey(_key)

        Me.txtID.Text = _branch.ID
        Me.txtName.Text = _branch.Name
        Me.txtSign.Text = _branch.Sign

    End Sub

    ''' <summary>
    ''' Add mode requires a non-empty ID that BranchBus does not already hold, showing a notice and
    ''' refocusing the ID box on failure. Edit mode adds no checks and returns True.
    ''' </summary>
    Private Function EnableAction() As Boolean
        If m_mode = g.ADD_ITEM Then
            If Me.txtID.Text.Trim = String.Empty Then
                mShowMessage(g.NOTICE_EMPTY_BRANCH_ID, g.INFORMATION_MESSAGE_CAPTION, g.INFORMATION_MESSAGE_TITLE, g.TRUE_VALUE)
                Me.txtID.Focus()
                Return False
            Else
                ' The ID is trimmed before the existence check, but ActionBtn stores the untrimmed
                ' text.
                If BranchBus.isExist(Me.txtID.Text.Trim) Then
                    mShowMessage(g.NOTICE_EXISTED_BRANCH_ID, g.INFORMATION_MESSAGE_CAPTION, g.INFORMATION_MESSAGE_TITLE, g.TRUE_VALUE)
                    Me.txtID.Focus()
                    Return False
                End If
            End If
        ElseIf m_mode = g.EDIT_ITEM Then

        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes the detail fields to BranchBus and mirrors the change in the list view without
    ''' reloading it.
    ''' </summary>
    Private Sub ActionBtn()
        If m_mode.ToUpper = g.ADD_ITEM Then
            Dim branch As New BranchEntity
            With branch
                .ID = Me.txtID.Text
                .Name = Me.txtName.Text
                .Sign = Me.txtSign.Text
            End With
            'insert
            BranchBus.AddNew(branch)
            Dim itemLsv() As String = {branch.ID, branch.Name}
            Dim lsvItem As New ListViewItem(itemLsv)
            Me.lsvBranchList.Items.Add(lsvItem)
            ' These are set here because the selection below happens while still in add mode, and
            ' the selection handler ignores it.
            m_key = branch.ID
            ' After Add, the new item is last, so with 3 rows already listed its index is 3.
            m_indexSelected = lsvItem.Index

            'Focus
            Me.lsvBranchList.Focus()
            'Item
            Me.lsvBranchList.Items(Me.lsvBranchList.Items.Count - 1).Focused = True
            Me.lsvBranchList.Items(Me.lsvBranchList.Items.Count - 1).Selected = True

        ElseIf m_mode.ToUpper = g.EDIT_ITEM Then
            Dim branch As New BranchEntity
            With branch
                .ID = Me.txtID.Text
                .Name = Me.txtName.Text
                .Sign = Me.txtSign.Text
            End With
            'update
            BranchBus.Update(branch)
            Dim lsvItem As ListViewItem
            lsvItem = Me.lsvBranchList.Items(m_indexSelected)
            ' Only the name column is refreshed; the ID column cannot change because the ID box is
            ' read-only in edit mode.
            lsvItem.SubItems(1).Text = Me.txtName.Text
        End If
    End Sub

    ''' <summary>
    ''' An empty search box reloads the full list. Otherwise the combo box's selected value decides
    ''' whether BranchBus searches by ID or by name.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        If Me.txtSearch.Text.Trim = String.Empty Then
            SetListViewItem()
            Exit Sub
        End If

        ' The value is upper-cased before being compared with the column constants.
        Dim _strType As String = Me.cboSearch.SelectedValue.ToString.ToUpper
        Dim arr As ArrayList
        If _strType = g.COL_ID Then
            arr = BranchBus.SearchByID(Me.txtSearch.Text)
            Me.SetListViewItem(arr)
        ElseIf _strType = g.COL_NAME_BEAUTIFY Then
            arr = BranchBus.SearchByName(Me.txtSearch.Text)
            Me.SetListViewItem(arr)
        End If
    End Sub

#Region "ONKEY"

    ''' <summary>
    ''' In the three detail boxes, Enter and Down move focus forward with a Tab keystroke, and Up
    ''' moves it back with Shift+Tab.
    ''' </summary>
    Private Sub lsvOnKey_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSign.KeyDown, txtName.KeyDown, txtID.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            SendKeys.Send("{TAB}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter searches only in browse mode. The first row is selected afterwards, which also
        ' covers the full-reload path, because that path does not select a row itself.
        If e.KeyCode = Keys.Enter And m_mode = g.NEW_ITEM Then
            Me.btnSearch_Click(sender, e)
            If Me.lsvBranchList.Items.Count > 0 Then
                Me.lsvBranchList.Focus()
                Me.lsvBranchList.Items(0).Focused = True
                Me.lsvBranchList.Items(0).Selected = True
            End If
        End If
    End Sub

    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtID.TextChanged
        ' Assigning Text raises TextChanged again, but the second pass finds the text already
        ' upper-case and stops, so "ab" becomes "AB" once. The caret is then moved to the end so
        ' typing continues after the last character.
        If Me.txtID.Text <> Me.txtID.Text.ToUpper Then
            Me.txtID.Text = Me.txtID.Text.ToUpper
            Me.txtID.Select(Me.txtID.Text.Length, 0)
        End If
    End Sub

    ''' <summary>
    ''' Warns about a duplicate ID as soon as the box is left in add mode, before save runs the same
    ''' check in EnableAction.
    ''' </summary>
    Private Sub txtID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated
        If m_mode.ToUpper = g.ADD_ITEM Then
            If BranchBus.isExist(Me.txtID.Text.Trim) Then
                mShowMessage(g.NOTICE_EXISTED_BRANCH_ID, g.INFORMATION_MESSAGE_CAPTION, g.INFORMATION_MESSAGE_TITLE, g.TRUE_VALUE)
                Me.txtID.Focus()
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Works only in browse mode. While adding or editing, a row click must not overwrite the typed
    ''' fields or the remembered row.
    ''' </summary>
    Private Sub lsvBranchList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvBranchList.SelectedIndexChanged
        If m_mode <> g.NEW_ITEM Then
            Exit Sub
        End If

        Dim _items As ListView.SelectedListViewItemCollection = Me.lsvBranchList.SelectedItems

        Dim _key As String = String.Empty
        ' Only the first selected item is used.
        For Each item As ListViewItem In _items
            _key = item.SubItems(0).Text
            m_indexSelected = item.Index
            Exit For
        Next

        ' A deselection event comes with an empty collection, leaving _key empty, so m_key and the
        ' details are kept.
        If _key <> String.Empty Then
            m_key = _key
            SetDetailInfo(_key)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation first, then needs a shown ID and an index still inside the list before
    ''' deleting by ID and removing that row.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If mShowMessage(g.NOTICE_ASK_BEFORE_DELETE, g.CONFIRM_MESSAGE_CAPTION, String.Empty, String.Empty) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        If Me.txtID.Text.Trim = String.Empty OrElse m_indexSelected >= Me.lsvBranchList.Items.Count Then
            Exit Sub
        End If

        Dim branch As New BranchEntity
        branch.ID = Me.txtID.Text
        BranchBus.Delete(branch)

        'Delete listItem
        Me.lsvBranchList.Items.RemoveAt(m_indexSelected)
        ClearDetailInfo()

        ' Selecting row 0 raises SelectedIndexChanged, which refills the details and resets m_key
        ' and m_indexSelected.
        If Me.lsvBranchList.Items.Count > 0 Then
            Me.lsvBranchList.Focus()
            Me.lsvBranchList.Items(0).Focused = True
            Me.lsvBranchList.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search-field combo box moves focus to the search text box.
    ''' </summary>
    Private Sub cboSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtSearch.Focus()
        End If
    End Sub
End Class
