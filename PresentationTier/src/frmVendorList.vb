' A Windows form for browsing, searching, adding, editing and deleting vendors, linking each
' vendor to stores through a checkbox grid, exporting vendors to an Excel template and
' bulk-importing them from an Excel or Access file. The form behaves as a small state machine
' driven by mStrCurrenMode. In default mode the detail fields are read-only. btnAdd and btnEdit
' switch to add or edit mode, where btnEdit saves through ValidateData and SaveData and btnExit
' cancels back to default. Selecting a list row sets posSelected and preItemID and loads the
' vendor and its store links through SelectStoreByVendorID, and cancel, save and delete use those
' two fields to find the row again. Hidden context-menu items re-enter the button handlers only
' when the mode and the button state allow it.
Imports EntityTier
Imports BussinessTier
Imports SMmodule
Imports DataAccessTier

Public Class frmVendorList
#Region "Declare Const Variables"
    ''' <summary>
    ''' Current mode, always assigned from Gl.ItemID of DefaultKey, AddKey or EditKey, so the
    ''' comparisons in the handlers below match one of those three values. It starts in default
    ''' mode.
    ''' </summary>
    Dim mStrCurrenMode As String = Gl.ItemID(Gl.DefaultKey)
    ''' <summary>
    ''' ID of the vendor last loaded from a list selection, or of the vendor just added. On cancel,
    ''' btnExit reloads the detail fields from it. While it is empty, SelectStoreByVendorID returns
    ''' without loading anything.
    ''' </summary>
    Private preItemID As String = String.Empty
    ''' <summary>
    ''' Index in lsvVendorList of the row the detail fields belong to. Delete removes this row, an
    ''' edit save rewrites its name, and cancel reselects it, so it must stay a valid index while
    ''' that row exists.
    ''' </summary>
    Private posSelected As Integer
#End Region

#Region "Property/ Ini Dialog Filed"
    ''' <summary>
    ''' Caption pairs for btnEdit and btnExit, one per language variant, handed to
    ''' mSetCaptionForButton. The Upd/Exit pairs are restored when the form returns to default mode.
    ''' The Order/Can pairs are shown while adding or editing.
    ''' </summary>
    Private mstrUpdDES_VI As String = "Xem"
    Private mstrUpdDES_E As String = String.Empty
    Private mstrOrderDES_VI As String = String.Empty
    Private mstrOrderDES_E As String = String.Empty
    Private mstrExitDES_VI As String = "Đóng"
    Private mstrExitDES_E As String = String.Empty
    Private mstrCanDES_VI As String = String.Empty
    Private mstrCanDES_E As String = String.Empty
    ''' <summary>
    ''' Background colours that UpdateFormStatus applies to the eight detail text boxes to mark them
    ''' read-only or editable.
    ''' </summary>
    Private mstrNoneEditableBackColor As Color = Color.WhiteSmoke
    Private mstrEditableBackColor As Color = Color.White

    Private mListStore As New ArrayList
    Private mBlnIsRowChanging As Boolean = False
    ''' <summary>
    ''' Search options built by LoadComboBox and bound to cboSearch. The value of each option is the
    ''' Gl.ItemID key that LoadData compares against.
    ''' </summary>
    Private mListComboBoxValue As New ArrayList
    Private mboolLoadingComboBox As Boolean = False
    ''' <summary>
    ''' Item ID passed to the constructor. It is handed to mSetRightForm on load and to
    ''' mSetButtonContainerEnableChanged after every mode change.
    ''' </summary>
    Private mstrItemID As String
#End Region


#Region "contructor"
    ''' <summary>
    ''' Both constructors do the same setup. This one leaves mstrItemID as Nothing, and that is the
    ''' value the rights helpers then receive.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        mCloseOnEscape(Me)
        Me.mstrItemID = _itemID
    End Sub

#End Region

#Region "Event Form Etc"
    ''' <summary>
    ''' Order matters here. cboSearch must be filled before LoadData reads its SelectedValue, and
    ''' the field states are applied after the list is filled. Selecting the first row raises
    ''' SelectedIndexChanged, which loads that vendor into the detail fields because the mode is
    ''' still default.
    ''' </summary>
    Private Sub frmVendorList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, mstrItemID)
        mFillTitleControl(Me, mStrLang)
        LoadComboBox()
        LoadData(sender, e)
        UpdateFormStatus(mStrCurrenMode)
        If lsvVendorList.Items.Count > 0 Then
            lsvVendorList.Focus()
            lsvVendorList.Items(0).Focused = True
            lsvVendorList.Items(0).Selected = True
        End If

        ' The menu strip is attached as the form's context menu but kept invisible and fully
        ' transparent. Its items' Click handlers at the end of this class route to the buttons.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub
    ''' <summary>
    ''' Builds the five search options: ID, name, address, telephone and tax code, in that order.
    ''' Each pairs a Gl.ItemID key with its localized title and caption. The key becomes the combo
    ''' value, so LoadData's branches must use the same five keys.
    ''' </summary>
    Private Sub LoadComboBox()
        Dim obs As ObjectForComboBox
        obs = New ObjectForComboBox(Gl.ItemID("AMNR"), mGetTitleLang("AMNR"), mGetCaptionSearch(Gl.ItemID("AMNR")))
        mListComboBoxValue.Add(obs)
        obs = New ObjectForComboBox(Gl.ItemID("AMNO"), mGetTitleLang("AMNO"), mGetCaptionSearch(Gl.ItemID("AMNO")))
        mListComboBoxValue.Add(obs)
        obs = New ObjectForComboBox(Gl.ItemID("DMAD"), mGetTitleLang("DMAD"), mGetCaptionSearch(Gl.ItemID("DMAD")))
        mListComboBoxValue.Add(obs)
        obs = New ObjectForComboBox(Gl.ItemID("DMNT"), mGetTitleLang("DMNT"), mGetCaptionSearch(Gl.ItemID("DMNT")))
        mListComboBoxValue.Add(obs)
        obs = New ObjectForComboBox(Gl.ItemID("DMMS"), mGetTitleLang("DMMS"), mGetCaptionSearch(Gl.ItemID("DMMS")))
        mListComboBoxValue.Add(obs)

        Me.mboolLoadingComboBox = False
        mLoadComboBox(Me.cboSearch, mListComboBoxValue, Gl.mStrSearchCaption, GlobZone.mStrCapSearchValue, GlobZone.mStrCapSearchValue)
        Me.mboolLoadingComboBox = True
    End Sub
    ''' <summary>
    ''' Also handles btnSearch.Click. It upper-cases the selected key and calls the matching
    ''' VendorBus search with the raw txtSearch text. For example, when cboSearch holds the "AMNO"
    ''' key, SearchByName runs. A value matching none of the five keys leaves the list untouched.
    ''' </summary>
    Private Sub LoadData(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim listSearch As ArrayList
        Dim STR As String
        STR = Me.cboSearch.SelectedValue.ToString.ToUpper
        If STR = Gl.ItemID("AMNR").ToUpper Then
            listSearch = VendorBus.SearchByID(txtSearch.Text)
            LoadDataToListView(listSearch)
        ElseIf STR = Gl.ItemID("AMNO").ToUpper Then
            listSearch = VendorBus.SearchByName(txtSearch.Text)
            LoadDataToListView(listSearch)
        ElseIf STR = Gl.ItemID("DMAD").ToUpper Then
            listSearch = VendorBus.SearchByAddress(txtSearch.Text)
            LoadDataToListView(listSearch)
        ElseIf STR = Gl.ItemID("DMNT").ToUpper Then
            listSearch = VendorBus.SearchByTel(txtSearch.Text)
            LoadDataToListView(listSearch)
        ElseIf STR = Gl.ItemID("DMMS").ToUpper Then
            listSearch = VendorBus.SearchByTaxCode(txtSearch.Text)
            LoadDataToListView(listSearch)
        End If
    End Sub
    ''' <summary>
    ''' The list is cleared first, so a Nothing result leaves it empty, though in that case the
    ''' detail fields are not cleared. Each row carries ID then Name, and SubItems(0) is the ID that
    ''' the selection handler reads. Rows alternate colour by dataIndex, which starts at 0: row 0 is
    ''' white, row 1 AliceBlue, row 2 white, and so on.
    ''' </summary>
    Private Sub LoadDataToListView(ByVal listSearch As ArrayList)
        Me.lsvVendorList.Items.Clear()
        If listSearch Is Nothing Then Exit Sub
        Dim dataIndex As Integer

        Dim item As ListViewItem
        Dim obj As VendorEntity
        For Each obj In listSearch
            Dim arsSub(1) As String
            arsSub(0) = obj.ID
            arsSub(1) = obj.Name
            item = New ListViewItem(arsSub)
            Me.lsvVendorList.Items.Add(item)
            If dataIndex Mod 2 = 0 Then
                item.BackColor = Color.White
            Else
                item.BackColor = Color.AliceBlue
            End If
            dataIndex += 1
        Next
        If Me.lsvVendorList.Items.Count > 0 Then
            Me.lsvVendorList.Focus()
            Me.lsvVendorList.Items(0).Focused = True
            Me.lsvVendorList.Items(0).Selected = True
        Else
            ' An empty result empties the detail fields and ticks every store row, so no stale
            ' vendor stays on screen.
            ClearField()
        End If
    End Sub

    ''' <summary>
    ''' Applies the read-only flags, colours and button states for a mode. Default locks every field
    ''' and enables every button. Add unlocks all fields including the ID. Edit keeps the ID locked
    ''' because it is the key used by VendorBus.Update and the store-link calls. In add and edit,
    ''' btnEdit stays enabled because it acts as the save button. An unrecognized mode changes
    ''' nothing here but still gets the permission call.
    ''' </summary>
    Private Sub UpdateFormStatus(ByVal strMode As String)
        Select Case strMode.ToUpper
            Case Gl.ItemID(Gl.DefaultKey).ToUpper ' Status default
                Me.txtID.ReadOnly = True
                Me.txtName.ReadOnly = True
                Me.txtAddress.ReadOnly = True
                Me.txtNote.ReadOnly = True
                Me.txtEmail.ReadOnly = True
                Me.txtFax.ReadOnly = True
                Me.txtTaxCode.ReadOnly = True
                Me.txtTel.ReadOnly = True

                Me.txtID.BackColor = mstrNoneEditableBackColor
                Me.txtName.BackColor = mstrNoneEditableBackColor
                Me.txtAddress.BackColor = mstrNoneEditableBackColor
                Me.txtNote.BackColor = mstrNoneEditableBackColor
                Me.txtEmail.BackColor = mstrNoneEditableBackColor
                Me.txtFax.BackColor = mstrNoneEditableBackColor
                Me.txtTaxCode.BackColor = mstrNoneEditableBackColor
                Me.txtTel.BackColor = mstrNoneEditableBackColor

                Me.colSelect.ReadOnly = True
                Me.btnAdd.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = True
                Me.btnPrint.Enabled = True
                Me.btnImportExcel.Enabled = True
                Me.btnExportExcel.Enabled = True
            Case Gl.ItemID(Gl.AddKey).ToUpper ' Status ADD
                Me.txtID.ReadOnly = False
                Me.txtName.ReadOnly = False
                Me.txtAddress.ReadOnly = False
                Me.txtNote.ReadOnly = False
                Me.txtEmail.ReadOnly = False
                Me.txtFax.ReadOnly = False
                Me.txtTaxCode.ReadOnly = False
                Me.txtTel.ReadOnly = False

                Me.txtID.BackColor = mstrEditableBackColor
                Me.txtName.BackColor = mstrEditableBackColor
                Me.txtAddress.BackColor = mstrEditableBackColor
                Me.txtNote.BackColor = mstrEditableBackColor
                Me.txtEmail.BackColor = mstrEditableBackColor
                Me.txtFax.BackColor = mstrEditableBackColor
                Me.txtTaxCode.BackColor = mstrEditableBackColor
                Me.txtTel.BackColor = mstrEditableBackColor

                Me.colSelect.ReadOnly = False

                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnImportExcel.Enabled = False
                Me.btnExportExcel.Enabled = False
            Case Gl.ItemID(Gl.EditKey).ToUpper ' Status Edit
                Me.txtID.ReadOnly = True
                Me.txtName.ReadOnly = False
                Me.txtAddress.ReadOnly = False
                Me.txtNote.ReadOnly = False
                Me.txtEmail.ReadOnly = False
                Me.txtFax.ReadOnly = False
                Me.txtTaxCode.ReadOnly = False
                Me.txtTel.ReadOnly = False

                Me.txtID.BackColor = mstrNoneEditableBackColor
                Me.txtName.BackColor = mstrEditableBackColor
                Me.txtAddress.BackColor = mstrEditableBackColor
                Me.txtNote.BackColor = mstrEditableBackColor
                Me.txtEmail.BackColor = mstrEditableBackColor
                Me.txtFax.BackColor = mstrEditableBackColor
                Me.txtTaxCode.BackColor = mstrEditableBackColor
                Me.txtTel.BackColor = mstrEditableBackColor

                Me.colSelect.ReadOnly = False

                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnSearch.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnImportExcel.Enabled = False
                Me.btnExportExcel.Enabled = False
        End Select
        ' Runs after whichever mode branch ran, so any enabling or disabling it does on panRight's
        ' buttons comes after the mode's own settings.
        mSetButtonContainerEnableChanged(Me.panRight, mstrItemID)  ' Grant or Revoke Permission on Buttons

    End Sub
    ''' <summary>
    ''' Enters add mode. btnEdit gets the save caption and btnExit the cancel caption, both with
    ''' icon 2.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    btnAdd.Click
        mStrCurrenMode = Gl.ItemID(Gl.AddKey)
        UpdateFormStatus(mStrCurrenMode)
        mSetCaptionForButton(Me.btnEdit, mstrOrderDES_VI, mstrOrderDES_E)
        mSetIconButton(Me.btnEdit, 2)
        Me.btnEdit.Enabled = True
        mSetCaptionForButton(Me.btnExit, mstrCanDES_VI, mstrCanDES_E)
        mSetIconButton(Me.btnExit, 2)

        ' ClearField empties the fields and ticks every store, so by default a new vendor is
        ' linked to all stores unless the user unticks some.
        ClearField()
        Me.txtID.Focus()
    End Sub
    ''' <summary>
    ''' btnEdit has two roles. In default mode it enters edit mode for the loaded vendor. In add or
    ''' edit mode it validates and saves, then returns to default and restores the captions with
    ''' icon 1.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            btnEdit.Click
        Select Case mStrCurrenMode.ToUpper
            Case Gl.ItemID(Gl.DefaultKey).ToUpper ' Mode Default
                ' With no vendor loaded (empty ID), the click does nothing.
                If Me.txtID.Text.Trim = String.Empty Then Return
                mStrCurrenMode = Gl.ItemID(Gl.EditKey)
                UpdateFormStatus(mStrCurrenMode)
                mSetCaptionForButton(Me.btnEdit, mstrOrderDES_VI, mstrOrderDES_E)
                mSetIconButton(Me.btnEdit, 2)
                mSetCaptionForButton(Me.btnExit, mstrCanDES_VI, mstrCanDES_E)
                mSetIconButton(Me.btnExit, 2)

                Me.txtName.Focus()
            ' If validation fails, the mode is kept so the user can correct the input and save
            ' again.
            Case Gl.ItemID(Gl.EditKey).ToUpper, Gl.ItemID(Gl.AddKey).ToUpper ' Mode Add and Update
                ' Call the routine check data in form
                If ValidateData() = False Then Return
                ' Save data
                SaveData()
                ' Set mode process is Default mode
                mStrCurrenMode = Gl.ItemID(Gl.DefaultKey)
                ' Update form status
                UpdateFormStatus(mStrCurrenMode)
                ' Set caption and icon for buttons
                mSetCaptionForButton(Me.btnEdit, mstrUpdDES_VI, mstrUpdDES_E)
                mSetIconButton(Me.btnEdit, 1)
                mSetCaptionForButton(Me.btnExit, mstrExitDES_VI, mstrExitDES_E)
                mSetIconButton(Me.btnExit, 1)
        End Select

    End Sub

    ''' <summary>
    ''' In default mode btnExit closes the form. In add or edit mode it cancels: the input is
    ''' discarded, the last selected vendor is reloaded from the business tier through preItemID,
    ''' and row posSelected is reselected.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnExit.Click
        Select Case mStrCurrenMode.ToUpper
            Case Gl.ItemID(Gl.DefaultKey).ToUpper ' Mode Default
                Me.Close()
            Case Gl.ItemID(Gl.EditKey).ToUpper, Gl.ItemID(Gl.AddKey).ToUpper ' Status Edit or Add new
                mStrCurrenMode = Gl.ItemID(Gl.DefaultKey) ' Set Status Default Mode
                UpdateFormStatus(mStrCurrenMode)
                ' Set caption
                mSetCaptionForButton(Me.btnEdit, mstrUpdDES_VI, mstrUpdDES_E)
                mSetCaptionForButton(Me.btnExit, mstrExitDES_VI, mstrExitDES_E)
                ' Set icon
                mSetIconButton(Me.btnEdit, 1)
                mSetIconButton(Me.btnExit, 1)
                ClearField()
                ' If no vendor had been selected before (empty preItemID), the fields stay
                ' cleared.
                SelectStoreByVendorID(preItemID)
                If Me.lsvVendorList.Items.Count > 0 Then
                    Me.lsvVendorList.Focus()
                    Me.lsvVendorList.Items(posSelected).Focused = True
                    Me.lsvVendorList.Items(posSelected).Selected = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Deletes the vendor whose ID is in txtID, but only after the user answers Yes. The list row
    ''' removed is posSelected, which is the row those details were loaded from. Selecting row 0
    ''' afterwards reloads its details through SelectedIndexChanged.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnDelete.Click
        If Me.txtID.Text.Trim = String.Empty Then Return
        If mShowMessage(Gl.cDeleteQuestion, Gl.cDeleteTitle, mstrCommonMessage, mStrCaptionMessage) = DialogResult.Yes Then
            Dim obj As New VendorEntity
            obj.ID = Me.txtID.Text
            VendorBus.Delete(obj)
            Me.lsvVendorList.Items.RemoveAt(posSelected)
            ClearField()
            If Me.lsvVendorList.Items.Count > 0 Then
                Me.lsvVendorList.Focus()
                Me.lsvVendorList.Items(0).Focused = True
                Me.lsvVendorList.Items(0).Selected = True
            End If
        End If
    End Sub


#End Region

#Region "Util Function"


#Region "Key Press"

    ''' <summary>
    ''' In the detail text boxes, Enter and Down move focus to the next control in tab order and Up
    ''' moves it back. SuppressKeyPress keeps the key from reaching the text box itself.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles txtTel.KeyDown, _
        txtID.KeyDown, _
        txtAddress.KeyDown, _
        txtName.KeyDown, _
        txtNote.KeyDown, _
        txtEmail.KeyDown, _
        txtTaxCode.KeyDown, _
        txtFax.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Only Enter is intercepted here, so the arrow keys still change the combo's selection.
    ''' </summary>
    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
       Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
       Handles txtSearch.KeyDown
        ' Enter runs the search only in default mode. This matches btnSearch, which is disabled
        ' while adding or editing.
        If e.KeyCode = Keys.Enter And Me.mStrCurrenMode = Gl.ItemID(Gl.DefaultKey) Then
            LoadData(sender, e)
            If Me.lsvVendorList.Items.Count > 0 Then
                Me.lsvVendorList.Focus()
                Me.lsvVendorList.Items(0).Focused = True
                Me.lsvVendorList.Items(0).Selected = True
            End If
        End If
    End Sub
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles txtID.KeyPress
        ' Typed single and double quote characters are dropped from the ID box.
        If e.KeyChar = "'" Or e.KeyChar = """" Then e.Handled = True
    End Sub
#End Region

    ''' <summary>
    ''' Forces the ID to upper case, so "ab1" becomes "AB1". Assigning Text raises TextChanged
    ''' again, but the text now equals its upper-case form, so the handler stops there. Reassigning
    ''' the text moves the caret, so it is put back at the end.
    ''' </summary>
    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        If Me.txtID.Text <> Me.txtID.Text.ToUpper Then
            Me.txtID.Text = Me.txtID.Text.ToUpper
            Me.txtID.Select(Me.txtID.Text.Length, 0)
        End If
    End Sub
    ''' <summary>
    ''' Runs after focus leaves the ID box. In add mode it warns when the ID already exists. In any
    ''' mode it warns when mConvertNvarcharToVarchar would change the ID. Both checks only warn and
    ''' refocus; they do not stop the save, which is guarded separately by ValidateData.
    ''' </summary>
    Private Sub txtID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated
        If Me.mStrCurrenMode.ToUpper = Gl.ItemID(Gl.AddKey).ToUpper Then
            If VendorBus.isExist(Me.txtID.Text.Trim) Then
                mShowMessage(Gl.IDExist, "", Gl.cIsExist, mstrCommonMessage)
                Me.txtID.Focus()
            End If
        End If
        If Me.txtID.Text.Trim <> mConvertNvarcharToVarchar(Me.txtID.Text.Trim) Then
            mShowMessage(Gl.cErrorNvarChar, "", Gl.cErrorNvarChar2, mstrCommonMessage)
            Me.txtID.Focus()
        End If
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       btnPrint.Click
        Print()
    End Sub
    Private Sub Print()
        Dim rptFileName As String = "Rpt_DMNCC.rpt"
        Dim formTitle As String = Gl.cPrint
    End Sub

#Region "Validate"
    ''' <summary>
    ''' Empties the eight detail fields. The store grid is bound from StoreBus only while it has no
    ''' rows, so later calls reuse the same rows. Then every row's select cell is set to True.
    ''' </summary>
    Private Sub ClearField()
        Me.txtID.Text = String.Empty
        Me.txtName.Text = String.Empty
        Me.txtAddress.Text = String.Empty
        Me.txtNote.Text = String.Empty
        Me.txtEmail.Text = String.Empty
        Me.txtFax.Text = String.Empty
        Me.txtTaxCode.Text = String.Empty
        Me.txtTel.Text = String.Empty
        Dim row As DataGridViewRow
        ' Binding store
        If Me.dgStore.RowCount <= 0 Then
            Dim table As DataTable = StoreBus.GetListTable
            Me.dgStore.AutoGenerateColumns = False
            Me.dgStore.DataSource = table

        End If
        ' add select store
        For Each row In dgStore.Rows
            row.Cells(Me.colSelect.Name).Value = True
        Next
    End Sub


    ''' <summary>
    ''' The parameter receives a vendor ID, as the calls to VendorBus.GetItemByKey and
    ''' ListByVendorID show. The store grid is rebound from a fresh StoreBus table on every call,
    ''' which resets earlier ticks. Then each store linked to the vendor is ticked.
    ''' </summary>
    Private Sub SelectStoreByVendorID(ByVal storeID As String)
        If storeID = String.Empty Then Return

        Dim item As VendorEntity
        item = BussinessTier.VendorBus.GetItemByKey(storeID)
        Me.txtID.Text = item.ID
        Me.txtAddress.Text = item.Address
        Me.txtEmail.Text = item.Email
        Me.txtFax.Text = item.Fax
        Me.txtName.Text = item.Name
        Me.txtNote.Text = item.Note
        Me.txtTaxCode.Text = item.TaxCode
        Me.txtTel.Text = item.Tel
        Dim row As DataGridViewRow

        Dim table As DataTable = StoreBus.GetListTable
        Me.dgStore.AutoGenerateColumns = False
        Me.dgStore.DataSource = table

        Dim list As ArrayList = Vendor_StoreBus.ListByVendorID(storeID)
        Dim obs As Vendor_StoreEntity
        For Each obs In list
            For Each row In Me.dgStore.Rows
                ' Appending String.Empty yields a string even when the cell value is Nothing, so
                ' the comparison with StoreID does not fail. Exit For stops at the first matching
                ' row for each link.
                If (row.Cells(Me.colStoreID.Name).Value & String.Empty) = obs.StoreID Then
                    row.Cells(Me.colSelect.Name).Value = True
                    Me.dgStore.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reacts only in default mode, so selection changes made while adding or editing (including
    ''' SaveData's own selection of a new row) do not overwrite the input. Only the first selected
    ''' item is used. When the selection is cleared, key stays empty and nothing is loaded.
    ''' </summary>
    Private Sub lsvStoreList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvVendorList.SelectedIndexChanged
        If Me.mStrCurrenMode <> Gl.ItemID(Gl.DefaultKey) Then Return
        Dim lstItems As ListView.SelectedListViewItemCollection = Me.lsvVendorList.SelectedItems
        Dim key As String = String.Empty
        Dim item As ListViewItem
        For Each item In lstItems 'Chọn các giá trị ID được chọn
            key = item.SubItems(0).Text
            Me.posSelected = item.Index
            Exit For
        Next
        If key <> String.Empty Then

            Me.preItemID = key
            Me.SelectStoreByVendorID(key)
        End If
    End Sub

    ''' <summary>
    ''' In add mode the ID must be non-empty and not already in use. In edit mode no check is made,
    ''' so the result is always True.
    ''' </summary>
    Private Function ValidateData() As Boolean

        If Me.mStrCurrenMode = Gl.ItemID(Gl.AddKey) Then
            If Me.txtID.Text.Trim = String.Empty Then
                mShowMessage(Gl.cPlsInputID, "", Gl.cErrorValidate, mstrCommonMessage)
                Me.txtID.Focus()
                Return False
            ElseIf VendorBus.isExist(Me.txtID.Text.Trim) Then
                mShowMessage(Gl.IDExist, "", Gl.cErrorValidate, mstrCommonMessage)
                Me.txtID.Focus()
                Return False
            End If
        ElseIf Me.mStrCurrenMode = Gl.ItemID(Gl.EditKey) Then
        End If
        Return True
    End Function

    ''' <summary>
    ''' Add path: inserts the vendor, appends and selects its list row, records posSelected and
    ''' preItemID for later cancel or delete, then inserts one Vendor_Store link per ticked store.
    ''' Edit path: updates the vendor, rewrites the name in row posSelected, deletes all of the
    ''' vendor's links, then saves one link per ticked store. The result is that the ticked rows
    ''' become the complete link set.
    ''' </summary>
    Private Sub SaveData()
        Dim arsSub() As String
        Dim item As ListViewItem
        If Me.mStrCurrenMode.ToUpper = Gl.ItemID(Gl.AddKey).ToUpper Then
            Dim obj As New VendorEntity
            With obj
                .ID = Me.txtID.Text.Trim
                .Name = Me.txtName.Text
                .Address = Me.txtAddress.Text
                .Email = Me.txtEmail.Text
                .Fax = Me.txtFax.Text
                .Note = Me.txtNote.Text
                .TaxCode = Me.txtTaxCode.Text
                .Tel = Me.txtTel.Text
            End With
            VendorBus.AddNew(obj)
            arsSub = New String() {obj.ID, obj.Name}

            item = New ListViewItem(arsSub)
            Me.lsvVendorList.Items.Add(item)

            Me.lsvVendorList.Focus()
            Me.lsvVendorList.Items(Me.lsvVendorList.Items.Count - 1).Focused = True
            Me.lsvVendorList.Items(Me.lsvVendorList.Items.Count - 1).Selected = True
            ' With three rows in the list after the add, the new row is at index 2, and that is
            ' what posSelected records.
            posSelected = Me.lsvVendorList.Items.Count - 1
            preItemID = obj.ID
            Dim row As DataGridViewRow
            For Each row In dgStore.Rows
                Dim obs As Vendor_StoreEntity
                obs = New Vendor_StoreEntity
                obs.VendorID = Me.txtID.Text
                obs.StoreID = row.Cells(colStoreID.Name).Value & String.Empty
                If row.Cells(colSelect.Name).Value = True Then
                    Vendor_StoreBus.AddNew(obs)
                End If
            Next

        ElseIf Me.mStrCurrenMode.ToUpper = Gl.ItemID(Gl.EditKey).ToUpper Then

            Dim obj As New VendorEntity
            With obj
                .ID = Me.txtID.Text.Trim
                .Name = Me.txtName.Text
                .Address = Me.txtAddress.Text
                .Email = Me.txtEmail.Text
                .Fax = Me.txtFax.Text
                .Note = Me.txtNote.Text
                .TaxCode = Me.txtTaxCode.Text
                .Tel = Me.txtTel.Text
            End With
            VendorBus.Update(obj)
            ' get the selected item
            item = Me.lsvVendorList.Items(Me.posSelected)
            ' update data into item
            item.SubItems(1).Text = Me.txtName.Text
            ' The existing links are removed first so that unticked stores lose their link before
            ' the ticked ones are saved again.
            Vendor_StoreBus.DeleteByVendorID(Me.txtID.Text)
            Dim row As DataGridViewRow
            For Each row In dgStore.Rows
                Dim obs As Vendor_StoreEntity
                obs = New Vendor_StoreEntity
                obs.VendorID = Me.txtID.Text
                obs.StoreID = row.Cells(colStoreID.Name).Value & String.Empty
                If row.Cells(colSelect.Name).Value = True Then
                    Vendor_StoreBus.Save(obs)
                End If
            Next
        End If
    End Sub
#End Region

#End Region

#Region "Menu"

    ''' <summary>
    ''' Add, Edit, Delete, Print and Exit forward to their buttons only in default mode and only
    ''' while the button is enabled. Edit in default mode enters edit mode.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If Me.mStrCurrenMode = Gl.ItemID(Gl.DefaultKey) And Me.btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If

    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If Me.mStrCurrenMode = Gl.ItemID(Gl.DefaultKey) And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If

    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If Me.mStrCurrenMode = Gl.ItemID(Gl.DefaultKey) And Me.btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If Me.mStrCurrenMode = Gl.ItemID(Gl.DefaultKey) And Me.btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Save and Cancel forward only outside default mode. They reach the save and cancel branches
    ''' of btnEdit_Click and btnExit_Click.
    ''' </summary>
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Not (Me.mStrCurrenMode = Gl.ItemID(Gl.DefaultKey)) And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not (Me.mStrCurrenMode = Gl.ItemID(Gl.DefaultKey)) And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If Me.mStrCurrenMode = Gl.ItemID(Gl.DefaultKey) And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If

    End Sub

#End Region

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        ExportTableToExcel()
    End Sub

    ''' <summary>
    ''' Copies the Excel template from the report folder to a temp file whose name is built from
    ''' parts of the current time, writes the VendorBus export table into it starting at row 2,
    ''' saves, quits Excel, and opens the result with the shell. If the template is missing, Excel
    ''' is quit and released before leaving.
    ''' </summary>
    Private Sub ExportTableToExcel()
        Dim xlApp As New Excel.ApplicationClass
        Dim blnSystemInfoE As Boolean = False
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            Dim table As DataTable = VendorBus.ListForExportExcel
            ' Kiem tra file da ton tai
            Dim APTemplateFilePath As String = mStrReportFolder + "\Template_Vendor_EN.xls"
            Dim strDest As String = mTempFolder + "\Template_Vendor_EN_" _
                                    + Now.Year.ToString + Now.Month.ToString + _
                                    Now.Day.ToString + Now.Hour.ToString + Now.Minute.ToString + Now.Millisecond.ToString + ".xls"
            If System.IO.File.Exists(APTemplateFilePath) = True Then
                System.IO.File.Copy(APTemplateFilePath, strDest)
            Else
                mShowMessage("", "", "Template_Vendor_EN.xls không tồn tại.", mStrCaptionMessage)
                xlApp.Quit()
                mReleaseComObject(xlApp)
                Exit Sub
            End If

            Dim workBook As Excel.Workbook
            Dim workSheet As Excel.Worksheet
            Dim iRow As Integer
            Dim iCol As Integer
            Dim strID As String = String.Empty
            ' blnSystemInfoE records that mSetSystemInfo_E has run, so the Catch block calls
            ' mSetSystemInfo_V only when there is something to undo.
            mSetSystemInfo_E()
            blnSystemInfoE = True
            workBook = xlApp.Workbooks.Open(strDest)
            workSheet = workBook.ActiveSheet

            Dim cr As String
            cr = String.Empty
            ' VB array bounds are upper bounds, so the array has Rows.Count + 1 rows and
            ' Columns.Count columns. For a 3-row table the range is row 2 to row 4, so only the
            ' three filled array rows land in the sheet and the extra empty row is dropped.
            Dim data(table.Rows.Count, table.Columns.Count - 1) As Object


            For iCol = 0 To table.Columns.Count - 1
                For iRow = 0 To table.Rows.Count - 1
                    data(iRow, iCol) = table.Rows(iRow).ItemArray(iCol)
                Next
            Next
            Dim colName As String = String.Empty
            colName = mExcelColName(table.Columns.Count)
            Dim r As String = String.Format("A2:{0}{1}", colName, table.Rows.Count + 1)
            workSheet.Range(r).Value2 = data

            ' Workbook and application are closed and released before the collector runs, so no
            ' COM reference stays open to the Excel process before Process.Start opens the file.
            workSheet = Nothing
            workBook.Save()
            workBook.Close(False)
            mReleaseComObject(workBook)


            xlApp.Quit()

            mReleaseComObject(xlApp)
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            Application.DoEvents()

            ' open result
            System.Diagnostics.Process.Start(strDest)
            mSetSystemInfo_V()
        Catch ex As Exception
            If blnSystemInfoE Then mSetSystemInfo_V()
            xlApp.Quit()
            mReleaseComObject(xlApp)
            mShowException(ex)
        Finally
            ' The waiting form is hidden on every path, including the early exit when the template
            ' is missing.
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' After importing, the current search is run again so the list shows the imported vendors.
    ''' </summary>
    Private Sub btnImportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click
        ImportVendorTempToVendor()
        LoadData(sender, e)
    End Sub
    ''' <summary>
    ''' Flow: the user picks an .xls or .mdb file, the vendor temp table is emptied, the file's rows
    ''' are bulk-copied into SM_VendorTemp, and VendorTempToVendor moves them on. The table it
    ''' returns holds the rows that could not be added, and their "AMNR" column values are listed to
    ''' the user. A cancelled dialog returns before the waiting form is shown.
    ''' </summary>
    Private Sub ImportVendorTempToVendor()
        Try
            Dim f As New OpenFileDialog
            f.Title = "Chọn tập tin excel để nhập"
            f.Filter = "Excel file|*.xls|Access file|*.mdb"
            f.DefaultExt = "Excel file(*.xls)"
            f.FilterIndex = 1
            f.FileName = String.Empty

            If f.ShowDialog() = DialogResult.Cancel Then Exit Sub
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            Dim strFileName As String
            strFileName = f.FileName
            If strFileName = String.Empty Then Exit Sub
            If System.IO.File.Exists(strFileName) = False Then Exit Sub
            ' The temp table is emptied first so that only this file's rows are moved into the
            ' vendor table.
            VendorBus.DeleteVendorTemp()

            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            strFileName = f.FileName
            If strFileName = String.Empty Then Exit Sub
            If System.IO.File.Exists(strFileName) = False Then Exit Sub
            ' Copies the first 8 columns by position into SM_VendorTemp.
            CopyTable(strFileName, "SM_VendorTemp", 8)

            Dim tbValue As DataTable = VendorBus.VendorTempToVendor()
            Dim mess As String
            If tbValue.Rows.Count > 0 Then
                mess = "Không thêm được các mã:"
                Dim dr As DataRow
                For Each dr In tbValue.Rows
                    mess = mess & dr(Gl.ItemID("AMNR")) & vbCr
                Next
                mShowMessage("", "", mess, mStrCaptionMessage)
            Else
                mShowMessage("", "", "Import dữ liệu thành công !", mStrCaptionMessage)
            End If
        Catch ex As Exception
            mShowException(ex)
        Finally
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the [Data$] source (with HDR=YES, the first sheet row is the header row) and streams
    ''' it into a SQL Server table with SqlBulkCopy. Source column i maps to destination column i
    ''' for i from 0 to fieldCount - 1, so with fieldCount 8, ordinals 0 to 7 are copied. The file's
    ''' column order must therefore match the destination table's.
    ''' </summary>
    Public Sub CopyTable(ByVal filePath As String, ByVal tableName As String, ByVal fieldCount As Integer)
        Dim sel As String = "SELECT * FROM [Data$]"
        Dim conStr As String
        ' The extension decides the Jet connection string: .mdb opens as an Access database, and
        ' anything else opens as an Excel 8.0 workbook.
        If System.IO.Path.GetExtension(filePath).ToLower = ".mdb" Then
            conStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + filePath + ";" + "Persist Security Info=False"
        Else
            conStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + filePath + ";" + "Extended Properties=""Excel 8.0;HDR=YES"""
        End If
        Using con As New OleDb.OleDbConnection(conStr)
            Dim com As New OleDb.OleDbCommand(sel, con)
            con.Open()
            Using dr As Common.DbDataReader = com.ExecuteReader()
                Dim connectionString As String = BaseData.strConnect
                Using blk As New SqlClient.SqlBulkCopy(connectionString)
                    For i As Integer = 0 To fieldCount - 1
                        blk.ColumnMappings.Add(i, i)
                    Next
                    blk.DestinationTableName = tableName

                    ' WriteToServer pulls rows from the open reader, so the OleDb connection has
                    ' to stay open until it returns. The nested Using blocks ensure that.
                    blk.WriteToServer(dr)
                End Using
            End Using
        End Using
    End Sub
End Class
