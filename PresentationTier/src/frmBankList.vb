' Windows Forms screen for browsing, searching, adding, editing and deleting bank records through
' BankBus. One status string runs the form in three modes: search/view, add and edit.
' EnableDisableGroupBoxsInSidePanel applies each mode to the detail text boxes and buttons, and
' btnEdit and btnExit change meaning with it (edit or save, exit or cancel). Search results fill
' lsvList with ID and name. Selecting a row loads the full record into the detail boxes through
' ShowDetail(String) and records the row's position in index and its key in statusDetail. Saving,
' cancelling and deleting all rely on index and statusDetail still describing the row that was
' selected before the mode changed.
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Public Class frmBankList

#Region "Khai báo các biến private"
    ''' <summary>
    ''' Current mode of the form. Every handler compares it against the search, add-new or edit
    ''' constants, and the form starts in search/view mode.
    ''' </summary>
    Private status As String = Language.mStrBtnSearchNoLang
    ''' <summary>
    ''' Key of the bank last shown or saved. Cancel reloads this record into the detail boxes, so it
    ''' must be set whenever a row is selected or a new bank is added.
    ''' </summary>
    Private statusDetail As String = String.Empty
    ''' <summary>
    ''' Position in lsvList of the row whose details are shown. Updating, deleting and cancelling
    ''' all address the list by this value rather than by the current selection.
    ''' </summary>
    Private index As Integer
    ''' <summary>
    ''' Caption and tag pairs handed to mSetCaptionForButton when btnEdit and btnExit switch between
    ''' their view-mode and add/edit-mode roles.
    ''' </summary>
    Private Role_Edit As String = Language.mStrBtnEdit
    Private Role_EditTag As String = Language.mStrBtnEditTag
    Private Role_Cancel As String = Language.mStrBtnCancelNoLang
    Private Role_App As String = Language.mStrBtnApplyNoLang
    Private Role_Exit As String = Language.mStrBtnExitNoLang
    Private Role_ExitTag As String = Language.mStrBtnExitTag
    Private Role_OK As String = Language.mStrBtnOKNoLang
    Private Role_OKTag As String = Language.mStrBtnOKTag
    ''' <summary>
    ''' Background for detail boxes that are read-only (rColor) versus editable (wColor), so the
    ''' current mode is visible at a glance.
    ''' </summary>
    Private rColor As Color = Color.WhiteSmoke
    Private wColor As Color = Color.White
    Private mItem As ArrayList = New ArrayList()
    Private FlagForceToAdd As Boolean = False
    ''' <summary>
    ''' Search options handed to mLoadComboBox. Each entry pairs the value that btnSearch_Click
    ''' compares against with its display and tooltip texts.
    ''' </summary>
    Private ARcboSearch As ArrayList = New ArrayList()
    ''' <summary>
    ''' Held False while cboSearch is being filled and set True once the combo box is ready.
    ''' </summary>
    Private FlagSearchInSideButton As Boolean = False
    ''' <summary>
    ''' Code passed to mSetRightForm and mSetButtonContainerEnableChanged. It is set only by the
    ''' overload that takes an item ID and stays Nothing otherwise.
    ''' </summary>
    Private MyCode As String
#End Region
#Region "Constructor "
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    ''' 
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Lets the Escape key close the form.
        SMmodule.mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Constructor gán mã theo dõi
    ''' </summary>
    ''' <param name="_itemID"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        ' Keeps the caller's code so the rights checks made at load time and on every mode change
        ' use it.
        MyCode = _itemID
    End Sub

#End Region

#Region "Su kien load form"
    Private Sub frmBanks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters here: rights and titles first, then the combo box, because btnSearch_Click
        ' reads cboSearch.SelectedValue and would fail before the combo box has a value. The
        ' initial search fills the list, and the panel is then put into view mode.
        mSetRightForm(Me, MyCode)
        SMmodule.mFillTitleControl(Me, mStrLang)
        LoadCboSearch()
        btnSearch_Click(sender, e)
        EnableDisableGroupBoxsInSidePanel(status)
        ' Selecting the first row raises SelectedIndexChanged, which loads that bank into the
        ' detail boxes because status is still search mode.
        If lsvList.Items.Count > 0 Then
            lsvList.Focus()
            lsvList.Items.Item(0).Focused = True
            lsvList.Items.Item(0).Selected = True
        End If
    End Sub
#End Region

#Region "Load Combo Search"
    Private Sub LoadCboSearch()
        Dim item As New ObjectForComboBox(Language.mStrValueID, Language.mStrTextString_MaNganHang, Language.mStrTextTooltip_MaNganHang)
        ARcboSearch.Add(item)
        item = New ObjectForComboBox(Language.mStrValue_TenNganHang, Language.mStrTextBankName, Language.mStrTextString_Ten)
        ARcboSearch.Add(item)
        item = New ObjectForComboBox(Language.mStrValue_DiaChi, Language.mStrTextString_DiaChi, Language.mStrTextTooltip_DiaChi)
        ARcboSearch.Add(item)
        item = New ObjectForComboBox(Language.mStrValue_Tel, Language.mStrTextString_Tel, Language.mStrTextTooltip_Tel)
        ARcboSearch.Add(item)
        item = New ObjectForComboBox(Language.mStrValue_FAX, Language.mStrTextString_FAX, Language.mStrTextTooltip_FAX)
        ARcboSearch.Add(item)
        FlagSearchInSideButton = False
        ' Fills cboSearch from ARcboSearch, selects the default value and passes the two text
        ' field names for display.
        mLoadComboBox(Me.cboSearch, ARcboSearch, Language.mStrValueDefault, "TextVN", "TextEN")
        FlagSearchInSideButton = True
    End Sub
#End Region
#Region "Su kien Click button Search"
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim mlist As ArrayList
        ' The selected value is upper-cased before the comparisons, so the constants are matched
        ' in upper case. A value that matches no branch leaves the list and details as they were.
        Dim item As String = Me.cboSearch.SelectedValue.ToString.ToUpper
        If item = Language.mStrValueID Then
            mlist = BankBus.SearchByID(Me.txtSearch.Text)
            ShowDetail(mlist)
        ElseIf item = Language.mStrValueSearch_TenNganHang Then
            mlist = BankBus.SearchByName(Me.txtSearch.Text)
            ShowDetail(mlist)
        ElseIf item = Language.mStrValueSearch_DiaChi Then
            mlist = BankBus.SearchByAddress(Me.txtSearch.Text)
            ShowDetail(mlist)
        ElseIf item = Language.mStrValueSearch_Tel Then
            mlist = BankBus.SearchByTel(Me.txtSearch.Text)
            ShowDetail(mlist)
        ElseIf item = Language.mStrValue_TaxCode Then
            mlist = BankBus.SearchByTaxCode(Me.txtSearch.Text)
            ShowDetail(mlist)
        End If

    End Sub
#End Region
#Region "Show Search"
    ''' <summary>
    ''' Replaces the list contents with one row per BankEntity, showing ID and Name. Rows alternate
    ''' white and AliceBlue starting from row 0, so three results are coloured White, AliceBlue,
    ''' White.
    ''' </summary>
    Private Sub ShowDetail(ByVal myList As ArrayList)
        Me.lsvList.Items.Clear()
        ' A Nothing result leaves the list empty but does not clear the detail boxes.
        If myList Is Nothing Then Exit Sub
        Dim i As Integer
        Dim id As BankEntity
        For Each id In myList
            Dim str(1) As String
            str(0) = id.ID
            str(1) = id.Name
            Dim item As New ListViewItem(str)
            Me.lsvList.Items.Add(item)
            If i Mod 2 = 0 Then
                item.BackColor = Color.White
            Else
                item.BackColor = Color.AliceBlue
            End If
            i = i + 1
        Next

        ' Selecting row 0 loads its details through SelectedIndexChanged. An empty result clears
        ' the boxes instead, so no stale record stays visible.
        If Me.lsvList.Items.Count > 0 Then
            Me.lsvList.Focus()
            Me.lsvList.Items.Item(0).Focused = True
            Me.lsvList.Items.Item(0).Selected = True
        Else
            ClearDetailData()
        End If
    End Sub
#End Region

#Region "Enable - Disable các Group Box, ContextMenu"
    ''' <summary>
    ''' Applies a mode to the detail panel. View mode makes every box read-only. Add mode unlocks
    ''' all boxes including ID. Edit mode unlocks everything except ID, because ID is the key used
    ''' to update the record and to match the list row.
    ''' </summary>
    Private Sub EnableDisableGroupBoxsInSidePanel(ByVal status As String)
        Select Case status.ToUpper()
            ' View mode enables every action button.
            Case Language.mStrBtnSearchNoLang
                Me.txtID.ReadOnly = True
                Me.txtName.ReadOnly = True
                Me.txtAddress.ReadOnly = True
                Me.txtNote.ReadOnly = True
                Me.txtEmail.ReadOnly = True
                Me.txtFax.ReadOnly = True
                Me.txtTaxCode.ReadOnly = True
                Me.txtTel.ReadOnly = True
                Me.txtID.BackColor = rColor
                Me.txtName.BackColor = rColor
                Me.txtAddress.BackColor = rColor
                Me.txtNote.BackColor = rColor
                Me.txtEmail.BackColor = rColor
                Me.txtFax.BackColor = rColor
                Me.txtTaxCode.BackColor = rColor
                Me.txtTel.BackColor = rColor
                Me.btnAdd.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = True
                Me.btnPrint.Enabled = True
                Me.btnImportExcel.Enabled = True
                Me.btnExportExcel.Enabled = True

            Case Language.mStrBtnAddNewNoLang
                Me.txtID.ReadOnly = False
                Me.txtName.ReadOnly = False
                Me.txtAddress.ReadOnly = False
                Me.txtNote.ReadOnly = False
                Me.txtEmail.ReadOnly = False
                Me.txtFax.ReadOnly = False
                Me.txtTaxCode.ReadOnly = False
                Me.txtTel.ReadOnly = False
                Me.txtID.BackColor = wColor
                Me.txtName.BackColor = wColor
                Me.txtAddress.BackColor = wColor
                Me.txtNote.BackColor = wColor
                Me.txtEmail.BackColor = wColor
                Me.txtFax.BackColor = wColor
                Me.txtTaxCode.BackColor = wColor
                Me.txtTel.BackColor = wColor
                ' During add and edit, only btnEdit (save) and btnExit (cancel) stay usable, which
                ' stops a search, delete or import from changing the list while index still points
                ' at the row being worked on.
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnImportExcel.Enabled = False
                Me.btnExportExcel.Enabled = False
            Case Language.mStrBtnEditNoLang
                Me.txtID.ReadOnly = True
                Me.txtName.ReadOnly = False
                Me.txtAddress.ReadOnly = False
                Me.txtNote.ReadOnly = False
                Me.txtEmail.ReadOnly = False
                Me.txtFax.ReadOnly = False
                Me.txtTaxCode.ReadOnly = False
                Me.txtTel.ReadOnly = False
                Me.txtID.BackColor = rColor
                Me.txtName.BackColor = wColor
                Me.txtAddress.BackColor = wColor
                Me.txtNote.BackColor = wColor
                Me.txtEmail.BackColor = wColor
                Me.txtFax.BackColor = wColor
                Me.txtTaxCode.BackColor = wColor
                Me.txtTel.BackColor = wColor
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnImportExcel.Enabled = False
                Me.btnExportExcel.Enabled = False
        End Select
        ' Runs after the mode settings on every call, including an unrecognised status. It adjusts
        ' the buttons in panRight according to MyCode, so it can disable buttons the Select just
        ' enabled.
        mSetButtonContainerEnableChanged(Me.panRight, MyCode)
    End Sub


#End Region

#Region "Su kien add new"
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'clear data in side panel
        status = Language.mStrBtnAddNewNoLang
        ' The mode must be switched before the captions change, so that btnEdit and btnExit behave
        ' as save and cancel on their next click. Icon set 2 marks that pair, and icon set 1 is
        ' restored on leaving the mode.
        EnableDisableGroupBoxsInSidePanel(status)
        mSetCaptionForButton(Me.btnEdit, Role_Cancel, Role_App)
        mSetIconButton(Me.btnEdit, 2)
        Me.btnEdit.Enabled = True
        mSetCaptionForButton(Me.btnExit, Role_OK, Role_OKTag)
        mSetIconButton(Me.btnExit, 2)
        ' Clearing the boxes empties txtID, so nothing remains that could be mistaken for an
        ' existing record when the ID is checked.
        ClearDetailData()
        Me.txtID.Focus()
    End Sub
#End Region

#Region "Su kien chinh sua Detail"

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' btnEdit is dual-purpose. In view mode it enters edit mode. In add or edit mode it saves.
        Select Case status.ToUpper
            Case Language.mStrBtnSearchNoLang
                ' Edit mode is entered only when a record is displayed, so clicking with an empty
                ' list does nothing.
                If Me.txtID.Text.Trim() <> String.Empty Then
                    status = Language.mStrBtnEditNoLang
                    EnableDisableGroupBoxsInSidePanel(status)
                    mSetCaptionForButton(Me.btnEdit, Role_Cancel, Role_App)
                    mSetIconButton(Me.btnEdit, 2)

                    mSetCaptionForButton(Me.btnExit, Role_OK, Role_OKTag)
                    mSetIconButton(Me.btnExit, 2)
                    Me.txtName.Focus()
                End If
            Case Language.mStrBtnEditNoLang, Language.mStrBtnAddNewNoLang
                ' If validation fails, the form stays in its current mode with focus on the
                ' offending box. UpdateDatabase must run before status is reset, because it
                ' branches on status to choose between insert and update.
                If CheckUpdate() = True Then
                    UpdateDatabase()
                    status = Language.mStrBtnSearchNoLang
                    EnableDisableGroupBoxsInSidePanel(status)
                    mSetCaptionForButton(Me.btnEdit, Role_Edit, Role_EditTag)
                    mSetIconButton(Me.btnEdit, 1)
                    mSetCaptionForButton(Me.btnExit, Role_Exit, Role_ExitTag)
                    mSetIconButton(Me.btnExit, 1)
                End If
        End Select
    End Sub
#End Region

#Region "Su kien thoat"
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' btnExit is dual-purpose. In view mode it closes the form. In add or edit mode it
        ' discards the input and returns to view mode.
        Select Case status.ToUpper
            Case Language.mStrBtnSearchNoLang
                Me.Close()
            Case Language.mStrBtnEditNoLang, Language.mStrBtnAddNewNoLang
                status = Language.mStrBtnSearchNoLang
                EnableDisableGroupBoxsInSidePanel(status)
                mSetCaptionForButton(Me.btnEdit, Role_Edit, Role_EditTag)
                mSetCaptionForButton(Me.btnExit, Role_Exit, Role_ExitTag)
                mSetIconButton(Me.btnEdit, 1)
                mSetIconButton(Me.btnExit, 1)
                ' Edits are undone by clearing the boxes and reloading the record stored in
                ' statusDetail from BankBus. An empty statusDetail leaves the boxes empty.
                ClearDetailData()
                ShowDetail(statusDetail)
                If Me.lsvList.Items.Count > 0 Then
                    Me.lsvList.Focus()
                    ' Re-selects the row recorded in index. Because status is view mode again,
                    ' this raises SelectedIndexChanged and reloads the same record.
                    Me.lsvList.Items.Item(index).Focused = True
                    Me.lsvList.Items.Item(index).Selected = True
                End If

        End Select
    End Sub
#End Region

#Region "Checking Control - Các sự kiện check lỗi"
    ''' <summary>
    ''' Shared by all eight detail boxes. Enter or Down moves to the next control in tab order and
    ''' Up to the previous one, wrapping at the ends. SuppressKeyPress stops the key from reaching
    ''' the box itself.
    ''' </summary>
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress.KeyDown, txtName.KeyDown, txtID.KeyDown, txtNote.KeyDown, txtEmail.KeyDown, txtTaxCode.KeyDown, txtFax.KeyDown, txtTel.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        ' Enter in the search field combo box moves on to the next control instead of being
        ' processed by the combo box.
        If (e.KeyCode = Keys.Enter) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        End If
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter runs a search only in view mode. Unlike the mode checks that use ToUpper, status
        ' is compared here exactly as stored.
        If (e.KeyCode = Keys.Enter) And status = Language.mStrBtnSearchNoLang Then
            btnSearch_Click(sender, e)
            If Me.lsvList.Items.Count > 0 Then
                Me.lsvList.Focus()
                Me.lsvList.Items.Item(0).Focused = True
                Me.lsvList.Items.Item(0).Selected = True
            End If
        End If

    End Sub
    Private Sub keyPress_BankName(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Discards double-quote and single-quote characters typed into the bank ID box.
        If CType(e.KeyChar, String) = """"c Or CType(e.KeyChar, String) = "'"c Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Cac ham nghiep vu"

    Private Sub txtBankID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        ' Forces the ID to upper case, so typing "vcb" shows "VCB". Assigning Text raises
        ' TextChanged again, but the text is then already upper case, so there is no loop. The
        ' caret is moved to the end because assigning Text resets it.
        If txtID.Text <> txtID.Text.ToUpper() Then
            txtID.Text = txtID.Text.ToUpper()
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub
    ''' <summary>
    ''' Runs after the ID box loses focus. It warns and returns focus but does not cancel the focus
    ''' change, so CheckUpdate repeats the existence test before saving.
    ''' </summary>
    Private Sub txtBankID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated
        'Khong cho User nhap mot Ma so da ton tai trong db roi
        If status.ToUpper = Language.mStrBtnAddNewNoLang Then
            If BankBus.isExist(Me.txtID.Text.Trim()) Then
                SMmodule.mShowMessage(Language.mStrMessageExistData, Language.mStrDaMaNganHang, Language.mStrFocusTextCheking_MaNganHangKhac, Language.mStrCaptionMessageCheck)
                Me.txtID.Focus()
            End If
        End If
        'So sanh chuoi Trong textBox voi chuoi Goc;
        If Me.txtID.Text.Trim <> SMmodule.mConvertNvarcharToVarchar(Me.txtID.Text.Trim) Then
            SMmodule.mShowMessage(Language.mStrMessageErrorCharacter, Language.mStrTextLabel_MaNganHang, Language.mStrFocusTextCheking_Error, Language.mStrCaptionMessageCheck)
            Me.txtID.Focus()
        End If
    End Sub
#End Region
#Region "Xuat Excel"
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ExportToExcell()
    End Sub

    Private Sub ExportToExcell()

        Dim ResultsFilename As String
        Dim mTitle As String = Language.mStrTextString_Title_Export_Excel
        ResultsFilename = Language.mStrTextString_Result_Export_Excel

    End Sub

#End Region
#Region "them phuong trinh"
    ''' <summary>
    ''' Each shortcut handler below runs its button handler only when the form is in the matching
    ''' mode and the button is enabled, so a shortcut cannot do what a disabled button would refuse.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If status = Language.mStrBtnSearchNoLang And btnAdd.Enabled = True Then
            btnAdd_Click(sender, e)
        End If
    End Sub

#End Region

#Region "chinh sua phuong trinh (edit)"
    Private Sub mnuShortKey_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If status = Language.mStrBtnSearchNoLang And btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

#End Region

#Region "xoa phuong trinh"
    Private Sub mnuShortKey_Del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If status = Language.mStrBtnSearchNoLang And btnDelete.Enabled = True Then
            btnDelete_Click(sender, e)
        End If
    End Sub

#End Region

#Region "tim kiem phuong trinh"
    Private Sub mnuShortKey_Search_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Search.Click
        If status = Language.mStrBtnSearchNoLang And btnSearch.Enabled = True Then
            btnSearch_Click(sender, e)
        End If
    End Sub

#End Region

#Region "In phuong trinh"
    Private Sub mnuShortKey_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If status = Language.mStrBtnSearchNoLang And btnPrint.Enabled = True Then
            btnPrint_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Checking Save"
    ''' <summary>
    ''' Runs before saving. In add mode the ID must be non-blank and not already known to BankBus.
    ''' Edit mode has no checks and always passes.
    ''' </summary>
    Private Function CheckUpdate() As Boolean
        If Me.status = Language.mStrBtnAddNewNoLang Then
            If Me.txtID.Text.Trim = String.Empty Then
                SMmodule.mShowMessage(Language.mStrMessageChuaNhapMaNganHang, String.Empty, Language.mStrFocusTextCheking_MaNganHang, Language.mStrCaptionMessage)
                Me.txtID.Focus()
                Return False
            End If
            If BankBus.isExist(Me.txtID.Text.Trim()) Then
                SMmodule.mShowMessage(Language.mStrMessageExistData, Language.mStrDaMaNganHang, Language.mStrFocusTextCheking_NhapLaiMaNganHang, Language.mStrCaptionMessage)
                Me.txtID.Focus()
                Return False
            End If
        ElseIf Me.status = Language.mStrBtnEditNoLang Then
        End If
        Return True
    End Function
#End Region

#Region "Update/Add"
    Private Sub UpdateDatabase()
        ' Insert path. ID is trimmed while the other fields are stored exactly as typed.
        If Me.status.ToUpper() = Language.mStrBtnAddNewNoLang Then
            'Thêm mới

            Dim item As New BankEntity()
            With item
                .ID = Me.txtID.Text.Trim()
                .Name = txtName.Text
                .Address = Me.txtAddress.Text
                .Email = Me.txtEmail.Text
                .Fax = Me.txtFax.Text
                .Note = Me.txtNote.Text
                .TaxCode = Me.txtTaxCode.Text
                .Tel = Me.txtTel.Text
            End With
            BankBus.AddNew(item)

            ' The new row is appended at the end of the list without re-searching. Selecting it
            ' raises SelectedIndexChanged, which is ignored because status is still add mode.
            Dim str(1) As String
            str(0) = item.ID
            str(1) = item.Name
            Dim t As New ListViewItem(str)
            Me.lsvList.Items.Add(t)
            Me.lsvList.Focus()
            Me.lsvList.Items.Item(Me.lsvList.Items.Count - 1).Focused = True
            Me.lsvList.Items.Item(Me.lsvList.Items.Count - 1).Selected = True
            ' index and statusDetail now point at the new record, so a later edit, cancel or
            ' delete addresses it.
            index = Me.lsvList.Items.Count - 1
            statusDetail = item.ID


        ElseIf Me.status.ToUpper() = Language.mStrBtnEditNoLang Then
            'Cập nhật
            Dim itemUpdate As New BankEntity
            With itemUpdate
                .ID = Me.txtID.Text.Trim()
                .Name = txtName.Text
                .Address = Me.txtAddress.Text
                .Email = Me.txtEmail.Text
                .Fax = Me.txtFax.Text
                .Note = Me.txtNote.Text
                .TaxCode = Me.txtTaxCode.Text
                .Tel = Me.txtTel.Text
            End With
            ' Update path. Only the Name column of the row at index is refreshed. index is still
            ' that row because the selection handler ignores changes during edit mode and the
            ' search and delete buttons are disabled.
            BankBus.Update(itemUpdate)

            Dim itemListView1 As ListViewItem

            itemListView1 = Me.lsvList.Items(index)
            itemListView1.SubItems(1).Text = Me.txtName.Text

        End If

    End Sub

#End Region

#Region "Load Danh Sach Bank vao treeView"
    Private Sub lsvList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvList.SelectedIndexChanged
        ' Ignored outside view mode so the selection cannot overwrite boxes being typed into or
        ' move index.
        If status <> Language.mStrBtnSearchNoLang Then
            Return
        End If
        Dim itemList As ListView.SelectedListViewItemCollection = lsvList.SelectedItems
        Dim value As String = String.Empty
        Dim item As ListViewItem
        ' Uses only the first selected item. While the selection is being cleared no item exists
        ' and value stays empty, so the displayed record is kept.
        For Each item In itemList
            value = item.SubItems(0).Text
            index = item.Index
            Exit For
        Next


        If value <> String.Empty Then
            statusDetail = value
            ShowDetail(value)
        End If
    End Sub
#End Region

#Region "ShowDetail"
    ''' <summary>
    ''' Loads one bank by key into the eight detail boxes. An empty key does nothing. Setting txtID
    ''' triggers the upper-case handler.
    ''' </summary>
    Private Sub ShowDetail(ByVal str As String)
        If str = String.Empty Then Exit Sub
        Dim objItem As BankEntity = BankBus.GetItemByKey(str)
        Me.txtID.Text = objItem.ID
        Me.txtAddress.Text = objItem.Address
        Me.txtEmail.Text = objItem.Email
        Me.txtFax.Text = objItem.Fax
        Me.txtName.Text = objItem.Name
        Me.txtTaxCode.Text = objItem.TaxCode
        Me.txtTel.Text = objItem.Tel
        Me.txtNote.Text = objItem.Note
    End Sub

#End Region

#Region "ClearDetailTextBox"
    ''' <summary>
    ''' Empties all eight detail boxes. Used when nothing is selected, before adding, before
    ''' reloading on cancel and after a delete.
    ''' </summary>
    Private Sub ClearDetailData()
        Me.txtID.Text = String.Empty
        Me.txtName.Text = String.Empty
        Me.txtAddress.Text = String.Empty
        Me.txtNote.Text = String.Empty
        Me.txtEmail.Text = String.Empty
        Me.txtFax.Text = String.Empty
        Me.txtTaxCode.Text = String.Empty
        Me.txtTel.Text = String.Empty
    End Sub
#End Region

#Region "Delete Bank"
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Nothing is deleted unless a record is displayed. The user must confirm, and when
        ' IsExistData reports data for this ID a second confirmation is asked and No aborts.
        If Me.txtID.Text.Trim() = String.Empty Then Exit Sub
        If SMmodule.mShowMessage(Language.mStrMessageChacChanXoaNganHang, Language.mStrTextNote, Language.mStrFocusTextCaption_Delete_NganHang, SMmodule.mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            '----------------------------------------Checking Delete-------------------------------------------------------
            If BankBus.IsExistData(txtID.Text) = True Then
                If SMmodule.mShowMessage(String.Empty, Language.mStrTextNote, Language.mStrFocusTextCaption_DeleteExist_NganHang, SMmodule.mStrCaptionMessage) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            '--------------------------------------------------------------------------------------------------------------
            Dim obj As New EntityTier.BankEntity
            obj.ID = Me.txtID.Text
            ' The record is deleted by ID, then the row at index is removed. index matches the
            ' displayed record because both are set together when a row is selected.
            BankBus.Delete(obj)
            Me.lsvList.Items.RemoveAt(index)
            ClearDetailData()
            ' Selecting the first remaining row reloads the detail boxes with that record. If the
            ' list is now empty, the boxes stay cleared.
            If Me.lsvList.Items.Count > 0 Then
                Me.lsvList.Focus()
                Me.lsvList.Items.Item(0).Focused = True
                Me.lsvList.Items.Item(0).Selected = True
            End If

        End If
    End Sub
#End Region

#Region "BaseButtonsClick"
    Private Sub mnuShortKey_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Save and cancel shortcuts act only in add or edit mode, where btnEdit and btnExit play
        ' those roles.
        If Not (status = Language.mStrBtnSearchNoLang) And btnEdit.Enabled = True Then
            Call btnEdit_Click(sender, e)
        End If
    End Sub
    '========================================================================
    Private Sub mnuShortKey_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not (status = Language.mStrBtnSearchNoLang) And btnExit.Enabled = True Then
            Call btnExit_Click(sender, e)
        End If
    End Sub
    '========================================================================
    Private Sub mnuShortKey_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        ' The exit shortcut acts only in view mode, where btnExit closes the form.
        If status = Language.mStrBtnSearchNoLang And btnExit.Enabled = True Then
            Call btnExit_Click(sender, e)
        End If
    End Sub
    '========================================================================
#End Region
    Private Sub btnExportExcell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        btnExportExcel_Click_1()
    End Sub


    Private Sub btnExportExcel_Click_1()

    End Sub

    Private Sub btnImportExcel_Click_1()

    End Sub

    Private Sub btnImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click
        btnImportExcel_Click_1()
        ' After the import handler runs, the search is repeated so the list is rebuilt with the
        ' current search settings.
        btnSearch_Click(sender, e)
    End Sub

End Class
