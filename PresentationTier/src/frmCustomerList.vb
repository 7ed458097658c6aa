' Provides a single customer maintenance screen: users browse, search, add, edit and delete
' customers, link each customer to stores, and move customer lists to and from Excel. The
' mActiveFunction field holds the mode (browse, add or edit). LoadTextBox turns that mode into
' read-only and enabled states, and the same mode decides whether btnEdit means Edit or Save and
' whether btnExit means Exit or Cancel. Search results go from CustomerBus into LoadListView,
' which filters them by cboAreaFilter. Selecting a row stores mIDSelect and mRow, and LoadControls
' then fills the detail fields and the store grid. The load handler must fill the combos before
' the first search, because btnSearch_Click reads cboSearch.SelectedValue and LoadListView reads
' cboAreaFilter.
Imports SMmodule
Imports BussinessTier
Imports EntityTier

Partial Public Class frmCustomerList
#Region "Declare Constant"
    ''' <summary>
    ''' Each caption is paired with a key name, and both are passed to mSetCaptionForButton when
    ''' btnEdit and btnExit switch between Edit/Save and Exit/Cancel.
    ''' </summary>
    Private ConBtnEdit As String = "Sửa" 'Nút sửa
    Private conBtnEditVar As String = "conBtnEdit"
    Private ConBtnSave As String = "Lưu" 'Nút lưu khi thực hiện thêm, sửa phiếu
    Private conBtnSaveVar As String = "conBtnSave"
    Private ConBtnExit As String = "Đóng" 'Nút thoát
    Private conBtnExitVar As String = "conBtnExit"
    Private ConBtnCancel As String = "Bỏ qua" ' Nút hủy
    Private conBtnCancelVar As String = "conBtnCancel"
#End Region
#Region "Variables Area - Các biến trong màn hình"
    ''' <summary>
    ''' Current screen mode; it starts in browse. Some handlers compare it after ToUpper and others
    ''' compare it directly, so it should only ever be given one of the FUNC_FILL_CUSTOMER_*
    ''' constants.
    ''' </summary>
    Private mActiveFunction As String = FUNC_FILL_CUSTOMER_BROWSE
    ''' <summary>
    ''' ID of the customer last chosen in browse mode, or of the customer just added; Cancel reloads
    ''' this customer into the detail fields.
    ''' </summary>
    Private mIDSelect As String = String.Empty
    ''' <summary>
    ''' ListView index of the current customer: Cancel reselects it, an edit save rewrites its name
    ''' cell, delete removes it, and add sets it to the index of the row it appended.
    ''' </summary>
    Private mRow As Integer
    ''' <summary>
    ''' mColorBack1 is the background for read-only fields and mColorBack2 the background for
    ''' editable ones, as LoadTextBox applies them.
    ''' </summary>
    Private mColorBack1 As Color = Color.WhiteSmoke
    Private mColorBack2 As Color = Color.White
    Private mArrListComboTextBox As New ArrayList
    Private bolCboCustomerClick As Boolean = False
    Private mListArrData As New ArrayList
    Private bIsLoadCbo As Boolean = False
    ''' <summary>
    ''' Stays False until the area filter combo has been bound, so SelectedIndexChanged events
    ''' raised during binding do not start a search too early.
    ''' </summary>
    Private bIsLoadCboAreaFilter As Boolean = False
    ''' <summary>
    ''' Rights key given to the second constructor; it is passed to mSetRightForm and
    ''' mSetButtonContainerEnableChanged, and the parameterless constructor leaves it Nothing.
    ''' </summary>
    Private ItemID As String
#End Region
    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _itemID As String)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        ItemID = _itemID
    End Sub
#Region "Load form"
    Private Sub frmCustomerList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Đặt quyền cho người dùng
        mSetRightForm(Me, ItemID)

        'Thiết lập tiêu đề
        mFillTitleControl(Me, mStrLang)

        'Kieu tim
        Call loadComboBox()
        ' The area, area-filter and contractor combos are filled before the first search, because
        ' LoadListView reads cboAreaFilter.SelectedValue.
        Call LoadCboArea()
        Call LoadCboAreaFilter()
        Call LoadCboContractor()

        ' Fills the list on open using the first search mode and the current search text;
        ' loadComboBox must already have run, or SelectedValue.ToString would fail on Nothing.
        Call btnSearch_Click(eventSender, eventArgs)
        Call LoadTextBox(mActiveFunction)

        ' Selecting the first item raises SelectedIndexChanged, and in browse mode that loads the
        ' customer's details into the fields.
        If lsvCustomerList.Items.Count > 0 Then
            Me.lsvCustomerList.Focus()
            Me.lsvCustomerList.Items(0).Focused = True
            Me.lsvCustomerList.Items(0).Selected = True
        End If

        ' The shortcut menu is hidden and fully transparent but still attached to the form, so the
        ' form can route key shortcuts to its items without the menu ever appearing.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0

    End Sub
    ''' <summary>
    ''' Builds the five search modes, each with a value and Vietnamese and English captions.
    ''' btnSearch_Click compares the values after upper-casing them, so "TaxCode" is matched as
    ''' "TAXCODE".
    ''' </summary>
    Private Sub loadComboBox()
        Dim mObjectForCombo As ObjectForComboBox = New ObjectForComboBox(FieldID, "Tìm theo mã", "Search by ID")
        mListArrData.Add(mObjectForCombo)

        mObjectForCombo = New ObjectForComboBox(FieldName, "Tìm theo tên", "Search by name")
        mListArrData.Add(mObjectForCombo)

        mObjectForCombo = New ObjectForComboBox("Address", "Tìm theo địa chỉ", "Search by address")
        mListArrData.Add(mObjectForCombo)

        mObjectForCombo = New ObjectForComboBox("Tel", "Tìm theo điện thoại", "Search by phone")
        mListArrData.Add(mObjectForCombo)

        mObjectForCombo = New ObjectForComboBox("TaxCode", "Tìm theo mã số thuế", "Search by tax code")
        mListArrData.Add(mObjectForCombo)

        bIsLoadCbo = False

        Call mLoadComboBox(cboSearch, mListArrData, "ValueMember", "TextVN", "TextEN")

        bIsLoadCbo = True

    End Sub
    ''' <summary>
    ''' Runs the search chosen in cboSearch with txtSearch as the term. The FieldID branch compares
    ''' against FieldID exactly as it is, while the other branches use fixed upper-case literals. A
    ''' value that matches no branch leaves the list as it was.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSearch.Click
        Dim mLookIDSelect As String = cboSearch.SelectedValue.ToString.ToUpper
        Dim mListArr As ArrayList
        If mLookIDSelect = FieldID Then
            mListArr = CustomerBus.SearchByID(txtSearch.Text)
            Call LoadListView(mListArr)
        ElseIf mLookIDSelect = "NAME" Then
            mListArr = CustomerBus.SearchByName(txtSearch.Text)
            Call LoadListView(mListArr)
        ElseIf mLookIDSelect = "ADDRESS" Then
            mListArr = CustomerBus.SearchByAddress(txtSearch.Text)
            Call LoadListView(mListArr)
        ElseIf mLookIDSelect = "TEL" Then
            mListArr = CustomerBus.SearchByTel(txtSearch.Text)
            Call LoadListView(mListArr)
        ElseIf mLookIDSelect = "TAXCODE" Then
            mListArr = CustomerBus.SearchByTaxCode(txtSearch.Text)
            Call LoadListView(mListArr)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list from the search result. The list is always cleared first, so a Nothing
    ''' result leaves it empty without clearing the detail fields. A non-empty area filter skips
    ''' entities from other areas. Row colours alternate by the count of rows shown, so skipped
    ''' entities do not break the banding: if only the 1st and 3rd entities match, they get i=0
    ''' (White) and i=1 (AliceBlue).
    ''' </summary>
    Private Sub LoadListView(ByVal _List As ArrayList)
        Dim mListView As ListViewItem
        Dim i As Integer = 0
        lsvCustomerList.Items.Clear()
        If (_List Is Nothing) Then Exit Sub
        ' Appending String.Empty turns a Nothing SelectedValue into "", and the "All" entry also
        ' has an empty ID, so either case means no area filtering.
        Dim mAreaID As String = cboAreaFilter.SelectedValue & String.Empty
        For Each mObject As CustomerEntity In _List
            Dim mListRows(1) As String
            mListRows(0) = mObject.ID
            mListRows(1) = mObject.Name
            If mAreaID <> String.Empty Then
                If mObject.AreaID <> mAreaID Then
                    Continue For
                End If
            End If
            mListView = New ListViewItem(mListRows)
            Call lsvCustomerList.Items.Add(mListView)
            If i Mod 2 = 0 Then mListView.BackColor = Color.White Else mListView.BackColor = Color.AliceBlue

            i = i + 1
        Next
        ' When no rows are shown, the detail fields are cleared so they do not keep showing a
        ' customer that is no longer listed.
        If lsvCustomerList.Items.Count > 0 Then
            Me.lsvCustomerList.Focus()
            Me.lsvCustomerList.Items(0).Focused = True
            Me.lsvCustomerList.Items(0).Selected = True
        Else
            Call ClearControls()
        End If
    End Sub
    ''' <summary>
    ''' Applies the control states for a mode. Browse locks every field and enables the list-level
    ''' buttons. Add and edit unlock the fields and disable search, add, delete, print and the Excel
    ''' buttons; edit differs from add only in keeping txtID read-only with the read-only colour.
    ''' Any other mode value skips straight to the final call.
    ''' </summary>
    Private Sub LoadTextBox(ByVal _strAction As String)
        Dim strAct As String = _strAction.ToUpper
        If strAct = FUNC_FILL_CUSTOMER_BROWSE Then
            txtID.ReadOnly = True
            txtName.ReadOnly = True
            txtAddress.ReadOnly = True
            txtNote.ReadOnly = True
            txtEmail.ReadOnly = True
            txtFax.ReadOnly = True
            txtTaxCode.ReadOnly = True
            txtTel.ReadOnly = True
            cboArea.Enabled = False
            cboAreaFilter.Enabled = True
            chkNoPrintDebt.Enabled = False

            txtID.BackColor = mColorBack1
            txtName.BackColor = mColorBack1
            txtAddress.BackColor = mColorBack1
            txtNote.BackColor = mColorBack1
            txtEmail.BackColor = mColorBack1
            txtFax.BackColor = mColorBack1
            txtTaxCode.BackColor = mColorBack1
            txtTel.BackColor = mColorBack1

            txtContact.ReadOnly = True
            txtContact.BackColor = mColorBack1
            txtContactPhone.ReadOnly = True
            txtContactPhone.BackColor = mColorBack1
            txtContactEmail.ReadOnly = True
            txtContactEmail.BackColor = mColorBack1

            ' colBranchName is made read-only here, and neither add nor edit mode unlocks it.
            colSelect.ReadOnly = True
            colBranchName.ReadOnly = True

            cboContractor.Enabled = False
            '----
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True
            btnExit.Enabled = True
            btnSearch.Enabled = True
            btnPrint.Enabled = True
            btnImportExcel.Enabled = True
            btnExportExcel.Enabled = True
        ElseIf strAct = FUNC_FILL_CUSTOMER_ADD Then
            txtID.ReadOnly = False
            txtName.ReadOnly = False
            txtAddress.ReadOnly = False
            txtNote.ReadOnly = False
            txtEmail.ReadOnly = False
            txtFax.ReadOnly = False
            txtTaxCode.ReadOnly = False
            txtTel.ReadOnly = False
            cboArea.Enabled = True
            ' The area filter is locked while editing, so changing it cannot trigger a search that
            ' reloads the list during add or edit.
            cboAreaFilter.Enabled = False
            chkNoPrintDebt.Enabled = True

            txtID.BackColor = mColorBack2
            txtName.BackColor = mColorBack2
            txtAddress.BackColor = mColorBack2
            txtNote.BackColor = mColorBack2
            txtEmail.BackColor = mColorBack2
            txtFax.BackColor = mColorBack2
            txtTaxCode.BackColor = mColorBack2
            txtTel.BackColor = mColorBack2

            txtContact.ReadOnly = False
            txtContact.BackColor = mColorBack2
            txtContactPhone.ReadOnly = False
            txtContactPhone.BackColor = mColorBack2
            txtContactEmail.ReadOnly = False
            txtContactEmail.BackColor = mColorBack2

            colSelect.ReadOnly = False

            cboContractor.Enabled = True
            '---------------------------------------------------------------------
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = True
            btnExit.Enabled = True
            btnSearch.Enabled = False
            btnPrint.Enabled = False
            btnImportExcel.Enabled = False
            btnExportExcel.Enabled = False

        ElseIf strAct = FUNC_FILL_CUSTOMER_EDIT Then
            txtID.ReadOnly = True
            txtName.ReadOnly = False
            txtAddress.ReadOnly = False
            txtNote.ReadOnly = False
            txtEmail.ReadOnly = False
            txtFax.ReadOnly = False
            txtTaxCode.ReadOnly = False
            txtTel.ReadOnly = False
            cboArea.Enabled = True
            cboAreaFilter.Enabled = False
            chkNoPrintDebt.Enabled = True

            txtID.BackColor = mColorBack1
            txtName.BackColor = mColorBack2
            txtAddress.BackColor = mColorBack2
            txtNote.BackColor = mColorBack2
            txtEmail.BackColor = mColorBack2
            txtFax.BackColor = mColorBack2
            txtTaxCode.BackColor = mColorBack2
            txtTel.BackColor = mColorBack2

            txtContact.ReadOnly = False
            txtContact.BackColor = mColorBack2
            txtContactPhone.ReadOnly = False
            txtContactPhone.BackColor = mColorBack2
            txtContactEmail.ReadOnly = False
            txtContactEmail.BackColor = mColorBack2

            colSelect.ReadOnly = False

            cboContractor.Enabled = True
            '----------------------------------------------------------------------
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = True
            btnExit.Enabled = True
            btnSearch.Enabled = False
            btnPrint.Enabled = False
            btnImportExcel.Enabled = False
            btnExportExcel.Enabled = False
        End If
        ' This runs after the per-mode settings, so any enabled state it sets on panRight's
        ' buttons overrides the values assigned above.
        Call mSetButtonContainerEnableChanged(panRight, ItemID)
    End Sub
    ''' <summary>
    ''' Switches to add mode, turns btnEdit into Save and btnExit into Cancel, and then clears the
    ''' form. ClearControls ticks every store row, so a new customer is linked to all stores unless
    ''' the user unticks some.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAdd.Click
        mActiveFunction = FUNC_FILL_CUSTOMER_ADD
        Call LoadTextBox(mActiveFunction)
        Call mSetCaptionForButton(btnEdit, ConBtnSave, conBtnSaveVar)
        Call mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        Call mSetCaptionForButton(btnExit, ConBtnCancel, conBtnCancelVar)
        Call mSetIconButton(btnExit, 2)

        Call ClearControls()
        txtID.Focus()

    End Sub
    ''' <summary>
    ''' btnEdit does two jobs. In browse mode it enters edit mode, but only when a customer is
    ''' loaded. In add or edit mode it validates, saves and returns to browse. A failed validation
    ''' keeps the current mode so the user can correct the input.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEdit.Click
        Dim strAction As String = mActiveFunction.ToUpper
        If strAction = FUNC_FILL_CUSTOMER_BROWSE Then

            If txtID.Text.Trim = String.Empty Then
                Exit Sub
            End If
            mActiveFunction = FUNC_FILL_CUSTOMER_EDIT
            Call LoadTextBox(mActiveFunction)
            Call mSetCaptionForButton(btnEdit, ConBtnSave, conBtnSaveVar)
            Call mSetIconButton(btnEdit, 2)
            Call mSetCaptionForButton(btnExit, ConBtnCancel, conBtnCancelVar)
            Call mSetIconButton(btnExit, 2)
            txtName.Focus()

        ElseIf strAction = FUNC_FILL_CUSTOMER_EDIT OrElse strAction = FUNC_FILL_CUSTOMER_ADD Then
            If Not CheckConditionBeforeSave() Then
                Exit Sub
            End If

            ' AddOrUpdate chooses between insert and update by reading mActiveFunction, so the
            ' mode must not change back to browse until after this call.
            Call AddOrUpdate()
            mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE
            'Load dữ liệu khi thực hiện hành vi duyệt
            Call LoadTextBox(mActiveFunction)
            Call mSetCaptionForButton(btnEdit, ConBtnEdit, conBtnEditVar)
            Call mSetIconButton(btnEdit, 1)
            Call mSetCaptionForButton(btnExit, ConBtnExit, conBtnExitVar)
            Call mSetIconButton(btnExit, 1)
        End If
    End Sub
    ''' <summary>
    ''' btnExit does two jobs: in browse mode it closes the form; in add or edit mode it throws away
    ''' the unsaved input and reloads the last selected customer from the store.
    ''' </summary>
    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        Dim strAction As String = mActiveFunction.ToUpper
        If strAction = FUNC_FILL_CUSTOMER_BROWSE Then
            Me.Close()
        ElseIf strAction = FUNC_FILL_CUSTOMER_EDIT OrElse strAction = FUNC_FILL_CUSTOMER_ADD Then
            mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE
            'Load dữ liệu khi thực hiện hành vi duyệt
            Call LoadTextBox(mActiveFunction)
            Call mSetCaptionForButton(btnEdit, ConBtnEdit, conBtnEditVar)
            Call mSetCaptionForButton(btnExit, ConBtnExit, conBtnExitVar)
            Call mSetIconButton(btnEdit, 1)
            Call mSetIconButton(btnExit, 1)
            ' ClearControls runs first because LoadControls returns at once when mIDSelect is
            ' empty; in that case the form is left blank instead of showing abandoned input.
            Call ClearControls()
            Call LoadControls(mIDSelect)
            If lsvCustomerList.Items.Count > 0 Then
                Me.lsvCustomerList.Focus()
                ' mRow comes from the last browse selection or the last add; selecting it while
                ' back in browse mode reloads that customer through SelectedIndexChanged.
                Me.lsvCustomerList.Items(mRow).Focused = True
                Me.lsvCustomerList.Items(mRow).Selected = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blanks every detail field. The store grid is bound from StoreBus only when it has no rows,
    ''' and then every row's select cell is set to True, so the default is that all stores are
    ''' linked.
    ''' </summary>
    Private Sub ClearControls()
        txtID.Text = String.Empty
        txtName.Text = String.Empty
        txtAddress.Text = String.Empty
        txtNote.Text = String.Empty
        txtEmail.Text = String.Empty
        txtFax.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtTel.Text = String.Empty

        txtContact.Text = String.Empty
        txtContactEmail.Text = String.Empty
        txtContactPhone.Text = String.Empty
        ' The empty value selects the "Không sử dụng" entry that LoadCboContractor puts first with
        ' an empty ID.
        cboContractor.SelectedValue = String.Empty
        If dgStore.RowCount <= 0 Then
            Dim tbl As DataTable = BussinessTier.StoreBus.GetListTable
            dgStore.AutoGenerateColumns = False

            dgStore.DataSource = tbl
        End If
        For Each dg As DataGridViewRow In dgStore.Rows
            dg.Cells(colSelect.Name).Value = True
        Next
    End Sub
    ''' <summary>
    ''' Shows the customer with the given key; an empty key does nothing. The store grid is rebound
    ''' from a fresh table on every call, so ticks left from the previous customer are dropped. Each
    ''' store linked to this customer is then ticked in its matching row.
    ''' </summary>
    Private Sub LoadControls(ByVal _ItemID As String)
        If _ItemID = String.Empty Then
            Exit Sub
        End If

        Dim mObjectList As CustomerEntity = CustomerBus.GetItemByKey(_ItemID)
        txtID.Text = mObjectList.ID
        txtAddress.Text = mObjectList.Address
        txtEmail.Text = mObjectList.Email
        txtFax.Text = mObjectList.Fax
        txtName.Text = mObjectList.Name
        txtNote.Text = mObjectList.Note
        txtTaxCode.Text = mObjectList.TaxCode
        txtTel.Text = mObjectList.Tel
        chkNoPrintDebt.Checked = mObjectList.NoPrintDebt

        txtContact.Text = mObjectList.Contact
        txtContactEmail.Text = mObjectList.ContactEmail
        txtContactPhone.Text = mObjectList.ContactPhone
        cboContractor.SelectedValue = mObjectList.ContractorID & String.Empty

        ' An empty or Nothing AreaID clears the area selection, so the previous customer's area is
        ' not left showing.
        If mObjectList.AreaID & String.Empty = String.Empty Then
            cboArea.SelectedIndex = -1
        Else
            cboArea.SelectedValue = mObjectList.AreaID
        End If

        Dim tbl As DataTable = BussinessTier.StoreBus.GetListTable
        dgStore.AutoGenerateColumns = False

        dgStore.DataSource = tbl

        Dim mArrLists As ArrayList = Customer_StoreBus.ListByCustomerID(_ItemID)
        For Each mList As Customer_StoreEntity In mArrLists
            For Each r As DataGridViewRow In dgStore.Rows
                If r.Cells(colStoreID.Name).Value & String.Empty = mList.StoreID Then
                    r.Cells(colSelect.Name).Value = True
                    ' Commits the tick right away so the grid's current edit holds the new value;
                    ' the inner Exit For stops at the first row with a matching StoreID.
                    dgStore.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    Exit For
                End If
            Next
        Next
    End Sub
    'đổ dữ liệu lên đối tượng
    Private Sub lsvCustomerList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvCustomerList.SelectedIndexChanged
        ' Ignored outside browse mode, so selecting rows while adding or editing cannot overwrite
        ' the input.
        If mActiveFunction <> FUNC_FILL_CUSTOMER_BROWSE Then
            Exit Sub
        End If
        Dim mObjectID As String, mSelectedListItem As System.Windows.Forms.ListView.SelectedListViewItemCollection = lsvCustomerList.SelectedItems
        mObjectID = String.Empty
        ' Only the first selected item is used. When a different row is clicked, the event also
        ' fires for the deselection with no items; mObjectID stays empty then, and nothing
        ' changes.
        For Each mSelectedItem As ListViewItem In mSelectedListItem
            mObjectID = mSelectedItem.SubItems(0).Text
            mRow = mSelectedItem.Index 'Nhân số Row đang duyệt
            Exit For
        Next mSelectedItem

        If mObjectID <> String.Empty Then
            mIDSelect = mObjectID
            Call LoadControls(mObjectID)
        End If
    End Sub
    ''' <summary>
    ''' Only add mode is checked: the trimmed ID must be non-empty and must not already exist. Edit
    ''' mode always passes because its ID is read-only.
    ''' </summary>
    Private Function CheckConditionBeforeSave() As Boolean
        'Kiểm tra điều kiện'
        If mActiveFunction = FUNC_FILL_CUSTOMER_ADD Then
            If txtID.Text.Trim = String.Empty Then
                mShowMessage(mStrMessage1, String.Empty, mConEmptyID, mStrWarning)
                txtID.Focus()
                Return False
            End If
            If CustomerBus.isExist(txtID.Text.Trim) Then
                mShowMessage(mConDuplicateID, mConIsExistedID, "Mã khách hàng đã tồn tại", mStrWarning)
                txtID.Focus()
                Return False
            End If
        ElseIf mActiveFunction = FUNC_FILL_CUSTOMER_EDIT Then
            'Nothing
        End If
        Return True
    End Function
    ''' <summary>
    ''' Builds the entity from the form in both modes. Add inserts it, appends and selects a list
    ''' row (whether or not it matches the area filter), records mRow and mIDSelect, and inserts a
    ''' store link for each ticked row. Edit updates the record, rewrites the name cell at mRow,
    ''' deletes all existing store links and saves one for each ticked row, so unticked stores lose
    ''' their link.
    ''' </summary>
    Private Sub AddOrUpdate()

        Dim mEntity As CustomerEntity

        If mActiveFunction.ToUpper = FUNC_FILL_CUSTOMER_ADD Then
            mEntity = New CustomerEntity
            With mEntity
                .ID = txtID.Text.Trim
                .Name = txtName.Text
                .Address = txtAddress.Text
                .Email = txtEmail.Text
                .Fax = txtFax.Text
                .Note = txtNote.Text
                .TaxCode = txtTaxCode.Text
                .Tel = txtTel.Text
                ' Appending String.Empty stores "" instead of Nothing when no area is selected;
                ' ContractorID below works the same way.
                .AreaID = cboArea.SelectedValue & String.Empty
                .NoPrintDebt = chkNoPrintDebt.Checked

                .Contact = txtContact.Text
                .ContactEmail = txtContactEmail.Text
                .ContactPhone = txtContactPhone.Text
                .ContractorID = cboContractor.SelectedValue & String.Empty

            End With
            CustomerBus.AddNew(mEntity)

            Dim strListRows(1) As String
            strListRows(0) = mEntity.ID
            strListRows(1) = mEntity.Name
            Dim mRows() As String = strListRows
            Dim mListView As New ListViewItem(mRows)
            Call lsvCustomerList.Items.Add(mListView)
            Call lsvCustomerList.Focus()
            ' Selecting the new row raises SelectedIndexChanged while still in add mode, so the
            ' handler returns early; that is why mRow and mIDSelect are set by hand just below.
            lsvCustomerList.Items(lsvCustomerList.Items.Count - 1).Focused = True
            lsvCustomerList.Items(lsvCustomerList.Items.Count - 1).Selected = True
            mRow = lsvCustomerList.Items.Count - 1
            mIDSelect = mEntity.ID
            For Each dr As DataGridViewRow In dgStore.Rows
                Dim mList As New Customer_StoreEntity
                mList.CustomerID = txtID.Text
                mList.StoreID = dr.Cells(colStoreID.Name).Value & String.Empty
                If dr.Cells(colSelect.Name).Value = True Then
                    Customer_StoreBus.AddNew(mList)
                End If
            Next
        ElseIf mActiveFunction.ToUpper = FUNC_FILL_CUSTOMER_EDIT Then
            mEntity = New CustomerEntity
            With mEntity
                .ID = txtID.Text.Trim
                .Name = txtName.Text
                .Address = txtAddress.Text
                .Email = txtEmail.Text
                .Fax = txtFax.Text
                .Note = txtNote.Text
                .TaxCode = txtTaxCode.Text
                .Tel = txtTel.Text
                .AreaID = cboArea.SelectedValue & String.Empty
                .NoPrintDebt = chkNoPrintDebt.Checked

                .Contact = txtContact.Text
                .ContactEmail = txtContactEmail.Text
                .ContactPhone = txtContactPhone.Text
                .ContractorID = cboContractor.SelectedValue & String.Empty

            End With
            CustomerBus.Update(mEntity)

            'Cập nhật ListView
            Dim mOneItemListView As ListViewItem = lsvCustomerList.Items(mRow)
            mOneItemListView.SubItems(1).Text = txtName.Text
            ' The links are rebuilt by deleting them all and then saving only the ticked stores.
            Customer_StoreBus.DeleteByCustomerID(txtID.Text)
            For Each dr As DataGridViewRow In dgStore.Rows

                Dim mList As New Customer_StoreEntity
                mList.CustomerID = txtID.Text
                mList.StoreID = dr.Cells(colStoreID.Name).Value & String.Empty
                If dr.Cells(colSelect.Name).Value = True Then
                    Customer_StoreBus.Save(mList)
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Deletes the loaded customer after a Yes confirmation, removes its list row at mRow, clears
    ''' the fields and selects the first remaining row, which loads it.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
        ' Nothing to delete until a customer is loaded.
        If txtID.Text.Trim = String.Empty Then
            Exit Sub
        End If
        If mShowMessage(mConConfirmDeleteID, mStrQuestion, "Bạn có chắc chắn muốn xóa khách hàng này?", mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            Dim mObjectForDelete As New CustomerEntity
            mObjectForDelete.ID = txtID.Text
            CustomerBus.Delete(mObjectForDelete)
            lsvCustomerList.Items.RemoveAt(mRow)
            Call ClearControls()

            If lsvCustomerList.Items.Count > 0 Then
                Me.lsvCustomerList.Focus()
                Me.lsvCustomerList.Items(0).Focused = True
                Me.lsvCustomerList.Items(0).Selected = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back, wrapping around at the ends.
    ''' SuppressKeyPress stops the key from reaching the text box.
    ''' </summary>
    Private Sub TextState_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown, txtName.KeyDown, txtAddress.KeyDown, txtNote.KeyDown, txtEmail.KeyDown, txtTaxCode.KeyDown, txtFax.KeyDown, txtTel.KeyDown, txtContactEmail.KeyDown, txtContactPhone.KeyDown, txtContact.KeyDown
        If eventArgs.KeyCode = Keys.Enter Or eventArgs.KeyCode = Keys.Down Then
            eventArgs.SuppressKeyPress = True '//use this code if you does not want to produce char 13
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf eventArgs.KeyCode = Keys.Up Then
            eventArgs.SuppressKeyPress = True '//use this code if you does not want to produce char 13
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Combos handle only Enter, because the arrow keys must still change the selected item.
    ''' </summary>
    Private Sub Combo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboArea.KeyDown, cboSearch.KeyDown
        If eventArgs.KeyCode = Keys.Enter Then
            eventArgs.SuppressKeyPress = True '//use this code if you does not want to produce char 13
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub txtSearch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter runs a search only in browse mode, because searching is disabled while adding or
        ' editing.
        If eventArgs.KeyCode = Keys.Enter AndAlso mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE Then
            Call btnSearch_Click(eventSender, eventArgs)
            If lsvCustomerList.Items.Count > 0 Then
                Me.lsvCustomerList.Focus()
                Me.lsvCustomerList.Items(0).Focused = True
                Me.lsvCustomerList.Items(0).Selected = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks typed apostrophes and semicolons in the ID; KeyPress does not see text that is pasted
    ''' in.
    ''' </summary>
    Private Sub txtIDNoNumber(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Xu ly khi nhap du lieu cac ky tu: ' ;
        If eventArgs.KeyChar = "'" Or eventArgs.KeyChar = ";" Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtID_TextboxChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtID.TextChanged
        ' Upper-cases the ID as it is typed. Setting Text raises TextChanged again, but the second
        ' pass finds the text already upper-case and stops. The caret is moved to the end because
        ' replacing the text moves it.
        If txtID.Text <> txtID.Text.ToUpper Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub
    ''' <summary>
    ''' Checks the ID as soon as the user leaves txtID. In add mode a duplicate shows a warning and
    ''' returns focus. In every mode, an ID that mConvertNvarcharToVarchar would change brings a
    ''' message that the ID may only contain unaccented characters. Only the duplicate check is
    ''' repeated at save time.
    ''' </summary>
    Private Sub txtID_txtEmployeeSMasterMachineCode_Validated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtID.Validated
        'Kiểm tra ID đã tồn tại hay chưa
        If mActiveFunction.ToUpper = FUNC_FILL_CUSTOMER_ADD Then
            If CustomerBus.isExist(txtID.Text.Trim) Then
                mShowMessage(mConDuplicateID, mConIsExistedID, "Mã khách hàng này đã tồn tại trong hệ thống", "Thông báo")
                txtID.Focus()
            End If
        End If
        If txtID.Text.Trim <> mConvertNvarcharToVarchar(txtID.Text.Trim) Then
            mShowMessage(mConExistedDatatype, mConPutAgain, "Mã khách hàng chỉ được nhập ký tự không dấu", "Thông báo")
            txtID.Focus()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Binds the area list with no area preselected; if AreaBus returns no rows, the combo is left
    ''' unbound.
    ''' </summary>
    Private Sub LoadCboArea()
        Dim mListArr As ArrayList = AreaBus.GetListArr
        If mListArr.Count > 0 Then
            cboArea.DataSource = mListArr
            cboArea.DisplayMember = FieldName
            cboArea.ValueMember = FieldID
            cboArea.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Puts an "All" entry with an empty ID in front of the areas and selects it. LoadListView
    ''' treats the empty ID as no filter, and the Excel export treats index 0 as no area.
    ''' </summary>
    Private Sub LoadCboAreaFilter()
        Dim mListArr As ArrayList = AreaBus.GetListArr
        Dim mArea As New EntityTier.AreaEntity
        mArea.ID = String.Empty
        mArea.Name = "Tất cả"
        mArea.Name2 = "All"
        mListArr.Insert(0, mArea)
        If mListArr.Count > 0 Then
            mLoadComboBox(cboAreaFilter, mListArr, FieldID, FieldName, "Khong su dung")
            cboAreaFilter.SelectedIndex = 0
        End If
        ' The flag is set only after SelectedIndex = 0, so binding and the initial selection do
        ' not start a search.
        bIsLoadCboAreaFilter = True
    End Sub
    Private Sub cboAreaFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAreaFilter.SelectedIndexChanged
        If bIsLoadCboAreaFilter Then
            Call btnSearch_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' In add or edit mode, the area list is fetched again each time the combo gets focus.
    ''' Rebinding resets the selection, so the previous area is restored by value when there was
    ''' one.
    ''' </summary>
    Private Sub cboArea_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboArea.GotFocus
        If mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE Then
            Exit Sub
        End If
        If mActiveFunction = FUNC_FILL_CUSTOMER_ADD Or mActiveFunction = FUNC_FILL_CUSTOMER_EDIT Then
            Dim mAreaID As String = cboArea.SelectedValue & String.Empty
            Call LoadCboArea()
            If mAreaID <> String.Empty Then
                cboArea.SelectedValue = mAreaID
            End If
        End If
    End Sub
#Region "Phím tắt"
    ''' <summary>
    ''' Each shortcut calls its button handler only when the button is enabled. Add, Edit, Delete,
    ''' Print and Exit work only in browse mode, while Save and Cancel work only in add or edit
    ''' mode, even though Edit and Save both go through btnEdit_Click.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE And btnAdd.Enabled Then
            Call btnAdd_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE And btnEdit.Enabled Then
            Call btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE And btnDelete.Enabled Then
            Call btnDelete_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE And btnPrint.Enabled Then
            Call btnPrint_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Not (mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE) And btnEdit.Enabled Then
            Call btnEdit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not (mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE) And btnExit.Enabled Then
            Call btnExit_Click(sender, e)
        End If
    End Sub
    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If mActiveFunction = FUNC_FILL_CUSTOMER_BROWSE And btnExit.Enabled Then
            Call btnExit_Click(sender, e)
        End If
    End Sub
#End Region
#Region "In phiếu"
    Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
        Call PrintDoc()
    End Sub
    Private Sub PrintDoc()
        Dim mRDPPath As String = FORM_EXPRESS_ADD
        Dim ReportName As String = "rptFormExpressAddPur.rpt"
    End Sub

    Private Sub btnExportExcel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExportExcel.Click
        Call txtExportExcel()
    End Sub
    ''' <summary>
    ''' Exports the customers to Excel. It fetches a table filtered by the chosen area and copies
    ''' the ds-kh.xls template into the temp folder under a time-stamped name. It fills the copy
    ''' through Excel automation starting at A2, so the template's first row stays as it is. It then
    ''' saves, closes, releases the COM objects and opens the file with its associated program.
    ''' mSetSystemInfo_E and mSetSystemInfo_V surround the Excel work, and bSysInfoSet makes sure
    ''' the error path calls _V only when _E has run.
    ''' </summary>
    Private Sub txtExportExcel()
        Dim wb As Excel.Workbook
        Dim mExcel As New Excel.ApplicationClass
        Dim bSysInfoSet As Boolean = False
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            Dim ws As Excel.Worksheet
            Dim areaId As String
            ' Index 0 is the "All" entry, so Nothing is passed and the export is not limited to
            ' one area.
            If cboAreaFilter.SelectedIndex = 0 Then areaId = Nothing Else areaId = cboAreaFilter.SelectedValue & String.Empty
            Dim dt As DataTable
            dt = CustomerBus.ListForExportExcel(areaId)
            Dim cFile As String = mStrReportFolder & "\ds-kh.xls"
            'Tạo file mới, thay tên bằng ngày hiện tại
            Dim destFile As String = mTempFolder & "\ds-kh" & Now.Year.ToString & Now.Month.ToString & Now.Day.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Millisecond.ToString & ".xls"
            ' If the template is missing, a message is shown and the method returns; the Finally
            ' block still hides the waiting form.
            If System.IO.File.Exists(cFile) Then System.IO.File.Copy(cFile, destFile) Else Call mShowMessage(String.Empty, String.Empty, "File thiết lập báo cáo mẫu chưa được tải về " & vbNewLine & "Liên hệ với công ty phần để tải về", mStrCaptionMessage) : Exit Sub
            'Khai báo mở bảng tình và sheet
            Call mSetSystemInfo_E()
            bSysInfoSet = True
            wb = mExcel.Workbooks.Open(destFile)
            ws = wb.ActiveSheet
            Dim StrBlank As String = String.Empty

            'Tạo ma trận có kích thước phù hợp
            Dim MTran(dt.Rows.Count, dt.Columns.Count - 1) As Object
            'gán dữ liệu phù hợp
            For i As Integer = 0 To dt.Columns.Count - 1
                For k As Integer = 0 To dt.Rows.Count - 1
                    MTran(k, i) = dt.Rows(k).ItemArray(i)
                Next
            Next
            'Chuyển ma trận vào vùng đã chọn
            Dim CurrencyX As String = String.Empty

            CurrencyX = mExcelColName(dt.Columns.Count)
            ' The range starts at row 2, so with 10 data rows it ends at row 11; the column part
            ' comes from mExcelColName for the column count.
            Dim ExcelRange As String = String.Format("A2:{0}{1}", CurrencyX, dt.Rows.Count + 1)
            ' Writes the whole array in one call, so Excel is not called once for every cell.
            CType(ws, Excel._Worksheet).Range(ExcelRange).Value2 = MTran

            ws = Nothing
            'Lưu bảng tính

            wb.Save()
            'Đóng bảng tính lại

            wb.Close(False)
            'Giải phóng đối tượng
            mReleaseComObject(wb)
            'Đóng ứng dụng chạy ngầm

            mExcel.Quit()
            'Giải phóng tài nguyên
            mReleaseComObject(mExcel)

            'Giải phóng bộ nhớ đệm
            System.GC.WaitForPendingFinalizers()
            ' Finalizers are waited on before the collection so released COM wrappers can let
            ' Excel exit.
            System.GC.Collect()
            Application.DoEvents()
            'Kích hoạt tập tin sau khi được tạo
            Process.Start(destFile)
            Call mSetSystemInfo_V()
        Catch ex As Exception
            ' Excel is closed on failure too, so an error does not leave the automation instance
            ' running.
            mExcel.Quit()
            If bSysInfoSet Then Call mSetSystemInfo_V()
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
#End Region
    Private Sub btnImportExcel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnImportExcel.Click
        Call ImportExcel()
        ' The list is refreshed after the import, including when the user cancels or the import
        ' fails, because ImportExcel handles its own errors.
        Call btnSearch_Click(eventSender, eventArgs)
    End Sub
    ''' <summary>
    ''' Lets the user pick an .xls file and empties the CustomerTemp staging table. It bulk-copies
    ''' Sheet1 into that table, and CustomerTempToCustomer then moves the rows on and returns the
    ''' IDs that already existed. If any IDs come back they are listed in a message; otherwise a
    ''' success message is shown. Cancelling the dialog returns before the waiting form appears.
    ''' </summary>
    Private Sub ImportExcel()
        Try
            Dim fileDlg As New System.Windows.Forms.OpenFileDialog
            'Thiết lập các tham số
            fileDlg.Title = "Chọn dữ liệu nhập vào"
            fileDlg.Filter = "Excel Documents (*.xls)|*.xls"
            fileDlg.DefaultExt = ".xls"
            fileDlg.FilterIndex = 1
            fileDlg.FileName = String.Empty
            'Kiểm tra giá trị trả về nếu dialog box bị cancel thì thoát ra
            If fileDlg.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            Dim fileName As String = fileDlg.FileName
            If fileName = String.Empty Then Exit Sub
            If Not System.IO.File.Exists(fileName) Then
                Exit Sub
            End If
            CustomerBus.DeleteCustomerTemp()

            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            fileName = fileDlg.FileName
            If fileName = String.Empty Then Exit Sub
            If Not System.IO.File.Exists(fileName) Then
                Exit Sub
            End If

            ' Copies the first 9 sheet columns, by position, into CustomerTemp.
            Call CopyTable(fileName, "CustomerTemp", 9)

            Dim dtTemp As DataTable = CustomerBus.CustomerTempToCustomer
            If dtTemp.Rows.Count > 0 Then
                Dim strMessage As String = "Danh sách những ID đã tồn tại trong database như sau:" & vbNewLine
                For Each dr As DataRow In dtTemp.Rows
                    ' Each existing ID goes on its own line, separated by a carriage return.
                    strMessage = strMessage & dr(FieldID) & ControlChars.Cr
                Next
                mShowMessage(String.Empty, String.Empty, strMessage, mStrCaptionMessage)
            Else
                mShowMessage(String.Empty, String.Empty, "Nhập excel thành công", mStrCaptionMessage)
            End If

        Catch ex As Exception
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads every row of Sheet1 through OLE DB: the Jet provider for .xls files and ACE for any
    ''' other extension. The rows stream into the SQL Server table through SqlBulkCopy, using the
    ''' shared connection string. The first fieldCount columns are mapped by position, so the
    ''' sheet's column order must match the table's. A path with no "." makes LastIndexOf return -1,
    ''' and Substring then throws.
    ''' </summary>
    Public Sub CopyTable(ByVal filePath As String, ByVal tableName As String, ByVal fieldCount As Integer)
        Dim strSQL As String
        strSQL = "select * From [Sheet1$]"

        Dim strConXls As String
        If filePath.Substring(filePath.LastIndexOf(".")).ToLower = ".xls" Then
            strConXls = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filePath & ";Extended Properties=Excel 8.0;Persist Security Info=False"
        Else
            strConXls = "Provider=Microsoft.ACE.OLEDB.12.0;Data source=" & filePath & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"""
        End If

        Dim ConXls As New OleDb.OleDbConnection(strConXls)
        Try
            Dim CMD As New OleDb.OleDbCommand(strSQL, ConXls)
            ConXls.Open()
            Using rdr As Common.DbDataReader = CMD.ExecuteReader
                Dim strConnString As String = DataAccessTier.BaseData.strConnect

                Using bc As New Data.SqlClient.SqlBulkCopy(strConnString)
                    For count As Integer = 0 To fieldCount - 1
                        bc.ColumnMappings.Add(count, count)
                    Next
                    bc.DestinationTableName = tableName
                    ' The reader is passed straight to the bulk copy, so rows stream from the
                    ' sheet to the server without being held in memory as a table.
                    bc.WriteToServer(rdr)
                End Using

            End Using
        Finally
            ' Disposing in Finally closes the Excel connection even when reading or the bulk copy
            ' fails.
            ConXls.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the contractors with an empty-ID "Không sử dụng" entry first and selected, so a
    ''' customer can have no contractor; ClearControls and LoadControls select this entry by passing
    ''' an empty value.
    ''' </summary>
    Private Sub LoadCboContractor()
        Dim mListArr As ArrayList = ContractorBus.GetListArr
        Dim mCon As New EntityTier.ContractorEntity
        mCon.ID = String.Empty
        mCon.Name = "Không sử dụng"
        mCon.Name2 = "Không sử dụng"
        mListArr.Insert(0, mCon)
        If mListArr.Count > 0 Then
            mLoadComboBox(cboContractor, mListArr, FieldID, FieldName, "Khong su dung")
            cboContractor.SelectedIndex = 0
        End If
    End Sub
End Class
