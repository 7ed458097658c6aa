' Keeps inventory adjustment vouchers for one store and month. Each voucher is a header record
' (sign, number, date, note) plus product detail rows that the user edits in the grid. The month
' picker drives the form: its change handler loads the month's vouchers into
' arlAdjustInventory_month_year, and intSubScript points at the one on screen, which LoadInfo
' binds to the grid and the total labels. strState holds the form's mode; btnAdd and btnEdit enter
' the add or edit state, and btnEdit saves through GetDetail while btnExit cancels, both returning
' to view. SetControl and HisPanel then recompute which controls and buttons are usable. Saving an
' edit inserts a new header and detail set that shares the old RootID, and deleting only changes a
' status.
Imports System.IO
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports PresentationTier.g
Public Class frmAdjustInventory
    '------------------------------------------------------------------------------------------------------------------------------
    'Description: Quản lý phiếu điều chỉnh hàng thiếu
    'Created:            01/12/2007 
    'Last modified:      01/12/2007
    '------------------------------------------------------------------------------------------------------------------------------
    'Declare global variables

    'Detect the action
    Private strState As String = ax(736423642)
    'ID of adjustInventory for update action
    Private strID As String = String.Empty
    'Subscript of adjustInventory for current record on grid
    Private intSubScript As Integer
    'Captions and tooltips of the action buttons
    Private strCaptionEdit As String = ax(736423617)
    Private strToolTipEdit As String = ax(736423600)
    Private strCaptionSave As String = ax(736423596)
    Private strToolTipSave As String = ax(736423579)
    Private strCaptionExit As String = ax(736423575)
    Private strToolTipExit As String = ax(736423556)
    Private strCaptionCancel As String = ax(736427594)
    Private strToolTipCancel As String = ax(736422245)
    'Sign of the adjust voucher
    Private strKey_SignAdjust As String = ax(736427577)
    'Number of the current voucher
    Private strKey As String = String.Empty
    'Collection AdjustInventory for current month, year, store
    Private arlAdjustInventory_month_year As ArrayList
    'Collection AdjustInventoryDetailEntity
    Private _arlAdjustInventoryDetail As New DataTable()
    ''' <summary>
    ''' These start from the module's working date but are overwritten from the picker on every
    ''' month change. The search dialog and loadAdjustinventory read them.
    ''' </summary>
    Private Current_Year As Integer = mDateWorking.Year
    Private Current_Month As Integer = mDateWorking.Month
    ''' <summary>
    ''' Light yellow is applied by SetControl to fields that are read-only in the current state, and
    ''' ReadOnly_clr (white) to fields the user may type in.
    ''' </summary>
    Private Editable As Color = Color.LightYellow
    Private ReadOnly_clr As Color = Color.White
    Private arstore As New ArrayList
    Private strLoopStore As Boolean = False
    ''' <summary>
    ''' Stays False while FillComboStore binds the store list. Binding raises SelectedIndexChanged,
    ''' and this flag makes the handler ignore those events. If the user has no stores the flag
    ''' never becomes True.
    ''' </summary>
    Private _nhapxong As Boolean = False
    'Current store
    Private strStoreID As String
    ''' <summary>
    ''' Key passed to mSetRightForm and mSetButtonContainerEnableChanged. Only the second
    ''' constructor sets it; otherwise it stays Nothing.
    ''' </summary>
    Private _detailKey As String
    ''' <summary>
    ''' When non-empty, HisPanel disables previous/next navigation whatever the list holds.
    ''' </summary>
    Public strHistory As String = String.Empty

    Public Sub New()
        'This call Is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Same as the default constructor, but also records the key later used for the rights checks
    ''' in Load and SetControl.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        _detailKey = _itemID
    End Sub


#Region "Forms control"

    ''' <summary>
    ''' Order matters here. The combos are filled before a store is selected. The store is selected
    ''' before the picker is set, because the picker's change handler loads vouchers and reads the
    ''' selected store. If mStoreID is set it overrides the first entry.
    ''' </summary>
    Private Sub frmAdjustInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mSetRightForm(Me, _detailKey)
        mFillTitleControl(Me, mStrLang)
        'Load comboBox search 
        FillCombo()
        'Fill ware house name
        FillComboStore()

        If cboStore.Items.Count > 0 Then
            cboStore.SelectedIndex = 0
            If mStoreID <> String.Empty Then
                cboStore.SelectedValue = mStoreID
            End If
        End If

        ' Setting the picker raises ValueChanged when the value differs. That handler fills
        ' arlAdjustInventory_month_year and shows the month's last voucher.
        dtpYear.Value = New DateTime(Now.Year, Now.Month, 1)

        ' The shortcut menu is attached to the form but kept hidden and fully transparent. The
        ' mnuShortKey handlers further down belong to its items.
        Me.cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        'Make the menu transparent
        Me.cMenuShortKey.Opacity = 0
        ' Fills the shared autocomplete collection with every product ID. dg_EditingControlShowing
        ' offers it while the product column is edited.
        addItems(DataCollection)
    End Sub
    ''' <summary>
    ''' Enable or Disable controls
    ''' </summary>
    ''' <param name="strAction">
    ''' You can send the string value by constant value in the g module
    ''' </param>
    ''' <remarks></remarks>
    Private Sub SetControl(ByVal strAction As String)
        ' Applies one of three fixed layouts (view, add, edit) and then two overrides. After the
        ' layout, a closed book for the picker's month disables Add, Delete and Edit, and a user
        ' flagged to hide prices loses two grid columns. An action that matches no case skips the
        ' layout but still gets both overrides. The cases themselves leave the previous/next and
        ' other buttons to HisPanel.
        Dim buser As UserEntity
        Select Case strAction.ToUpper
            Case ax(736423642) 'View
                cboSearch.Enabled = True
                cboSearch.BackColor = ReadOnly_clr
                cboStore.Enabled = False
                cboStore.BackColor = ReadOnly_clr
                txtSearch.ReadOnly = False
                txtSearch.BackColor = ReadOnly_clr
                dg.AllowUserToAddRows = False
                dg.AllowUserToDeleteRows = False
                dg.ReadOnly = True
                dtpYear.Enabled = True
                txtNumber.ReadOnly = True
                txtNumber.BackColor = Editable
                txtDat.ReadOnly = True
                txtDat.BackColor = Editable
                txtNote.ReadOnly = True
                txtNote.BackColor = Editable

                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True
                btnPrint.Enabled = True

                btnImportExcel.Enabled = True
                btnExportExcel.Enabled = True

                btnNext.Enabled = True
                btnPre.Enabled = True

                ' In view the navigation buttons were just enabled unconditionally. HisPanel
                ' narrows them to the ones valid for the current list position.
                HisPanel()
            Case ax(736421666) 'Add
                txtSearch.ReadOnly = True
                txtSearch.BackColor = Editable
                cboStore.Enabled = True
                cboStore.BackColor = ReadOnly_clr
                cboSearch.Enabled = False
                cboSearch.BackColor = Editable
                dtpYear.Enabled = False
                txtNumber.ReadOnly = True
                txtNumber.BackColor = Editable
                txtDat.ReadOnly = False
                txtDat.BackColor = ReadOnly_clr
                txtNote.ReadOnly = False
                txtNote.BackColor = ReadOnly_clr
                dg.ReadOnly = False
                ' With rows addable, the grid's last row is the new-row placeholder. btnAdd
                ' selects it, and mDeletedRow refuses to delete it.
                dg.AllowUserToAddRows = True
                ' Name, unit and unit 2 are filled from the product by mGridCellEndEdit, so the
                ' user cannot type them.
                dg.Columns(Me.colProductName.Name).ReadOnly = True
                dg.Columns(Me.colUnit.Name).ReadOnly = True
                dg.Columns(Me.colUnit2.Name).ReadOnly = True
                dg.Columns(Me.colPrice.Name).ReadOnly = False

                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
                btnPrint.Enabled = False

                btnImportExcel.Enabled = False
                btnExportExcel.Enabled = False

                btnNext.Enabled = False
                btnPre.Enabled = False
            Case ax(736421660) 'Edit
                txtSearch.ReadOnly = True
                txtSearch.BackColor = Editable
                cboStore.Enabled = False
                cboStore.BackColor = Editable
                cboSearch.Enabled = False
                cboSearch.BackColor = Editable
                dtpYear.Enabled = False
                txtNumber.ReadOnly = True
                txtNumber.BackColor = Editable
                txtDat.ReadOnly = False
                txtDat.BackColor = ReadOnly_clr
                txtNote.ReadOnly = False
                txtNote.BackColor = ReadOnly_clr
                dg.ReadOnly = False
                dg.AllowUserToAddRows = True
                dg.Columns(Me.colProductID.Name).ReadOnly = False
                dg.Columns(Me.colProductName.Name).ReadOnly = True
                dg.Columns(Me.colUnit.Name).ReadOnly = True
                dg.Columns(Me.colUnit2.Name).ReadOnly = True
                dg.Columns(Me.colPrice.Name).ReadOnly = False

                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
                btnPrint.Enabled = False

                btnImportExcel.Enabled = False
                btnExportExcel.Enabled = False

                btnNext.Enabled = False
                btnPre.Enabled = False
        End Select

        ' Runs after the state layout so that user rights can further restrict the buttons in
        ' panRight.
        mSetButtonContainerEnableChanged(panRight, _detailKey)

        'Check close book
        If CloseBookBus.GetItemByKey(dtpYear.Value.Month, dtpYear.Value.Year) IsNot Nothing Then
            If CloseBookBus.GetItemByKey(dtpYear.Value.Month, dtpYear.Value.Year).Status Then
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = False
            End If
        End If

        ' The price columns are only hidden here and never shown again in this method. Once hidden
        ' they stay hidden for the life of the form.
        buser = UserBus.GetItemByKey(mUserID)
        If Not buser Is Nothing Then
            If buser.isHidePrice Then
                dg.Columns(ax(736426776)).Visible = False
                dg.Columns(ax(736426756)).Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills value for cboSearch
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillCombo()
        ' Builds the two search modes for cboSearch. Their positions 0 and 1 select the filter
        ' expressions in LoadAdjust. A second call would append both entries to arstore again.
        Dim obj As New EntityTier.ObjectForComboBox(ax(736422635), ax(736425316), ax(736425303))
        Me.arstore.Add(obj)
        obj = New EntityTier.ObjectForComboBox(ax(736425283), ax(736425278), ax(736425250))
        Me.arstore.Add(obj)
        Me.strLoopStore = False
        mLoadComboBox(Me.cboSearch, Me.arstore, ax(736420035), ax(736425232), ax(736425229))
        Me.strLoopStore = True
    End Sub
    ''' <summary>
    ''' Load store into combobox
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillComboStore()
        Me._nhapxong = False
        ' Lists only the stores available to the current user. When the list is empty the combo
        ' stays unbound and btnAdd will refuse to start a voucher.
        Dim arl As ArrayList = StoreBus.ListByUserID(mUserID)
        If arl.Count = 0 Then Exit Sub
        Me.cboStore.DataSource = arl
        Me.cboStore.DisplayMember = ax(736427615)
        Me.cboStore.ValueMember = ax(736422635)
        ' Clears the selection that binding made, so Load can choose the first store or the user's
        ' default explicitly.
        Me.cboStore.SelectedIndex = -1
        Me._nhapxong = True
    End Sub
    ''' <summary>
    ''' fields enter next field
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboStore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStore.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboSearch.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Only in the add state, picking another store fetches a fresh number for that store and the
    ''' picker month. It then rebuilds txtNumber as sign, separator, store, separator, number.
    ''' Example: store S1 with returned number 0005 gives the sign, the separator, S1, the
    ''' separator, then 0005.
    ''' </summary>
    Private Sub cboStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        If Not _nhapxong Then Exit Sub
        'Get number
        If strState = ax(736421666) Then
            strKey = AdjustInventoryBus.GetNewNumberAdjustInventory(dtpYear.Value.Month, dtpYear.Value.Year, cboStore.SelectedValue & String.Empty)
            txtNumber.Text = strKey_SignAdjust & ax(736421853) & cboStore.SelectedValue & ax(736421853) & strKey
        End If
    End Sub

    Private Sub cboStore_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStore.GotFocus
    End Sub
    ''' <summary>
    ''' Prepare a new voucher
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A new voucher needs a store, because both its number and its StoreID come from the
        ' combo.
        If cboStore.SelectedIndex < 0 Then
            mShowMessage(ax(736425466), String.Empty, ax(736425452), String.Empty)
            cboStore.Focus()
            Exit Sub
        End If
        ' ClearControl must run before the number is built. It resets txtDat to the picker month's
        ' default date, and the date part of the number is read back from that text.
        ClearControl()
        Me.strStoreID = cboStore.SelectedValue & String.Empty
        strKey = AdjustInventoryBus.GetNewNumberAdjustInventory(dtpYear.Value.Month, dtpYear.Value.Year, strStoreID)
        ' The displayed number is the sign, the store and the formatted date with one substring
        ' removed, followed by the sequence from the business tier. Only the sequence part is kept
        ' in strKey for saving.
        txtNumber.Text = strKey_SignAdjust & ax(736421853) & strStoreID & ax(736421853) & CDate(txtDat.Text).ToString(ax(736421845)).Replace(ax(736421825), String.Empty) & strKey
        strState = ax(736421666)
        SetControl(strState)
        ' In add and edit the Edit button becomes Save and the Exit button becomes Cancel.
        ' btnEdit_Click and btnExit_Click tell the two roles apart by strState.
        mSetCaptionForButton(btnEdit, strCaptionSave, strToolTipSave)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True

        mSetCaptionForButton(btnExit, strCaptionCancel, strToolTipCancel)
        mSetIconButton(btnExit, 2)

        dg.Refresh()
        dg.Focus()
        ' Moves the grid cursor to the first cell of the last row, which is the new-row
        ' placeholder now that SetControl allows adding rows.
        dg.Rows(dg.Rows.Count - 1).Cells(0).Selected = True
        dg.CurrentCell = dg.Rows(dg.Rows.Count - 1).Cells(0)
        lblSum_value.Text = ax(736420043)
    End Sub

    ''' <summary>
    ''' Returns False when saving must stop: either the voucher date is in a closed period or no
    ''' store is selected. Each case shows its own message. True means the save may proceed.
    ''' </summary>
    Private Function DateTimeIsClose() As Boolean
        Dim fso As CloseDateEntity = CloseDateBus.GetItemByKey(txtDat.Text)
        If fso IsNot Nothing Then
            If fso.IsClosed Then
                mShowMessage(String.Empty, String.Empty, ax(736421817) & fso.Date.ToString(ax(736422815)) & ax(736420335), mStrCaptionMessage)
                Return False
            End If
        End If
        If cboStore.SelectedValue & String.Empty = String.Empty Then
            mShowMessage(String.Empty, String.Empty, ax(736425383), mStrCaptionMessage)
            cboStore.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' One button with two roles. In view it switches to edit, unless the voucher's date is closed.
    ''' In add or edit it validates, saves through GetDetail, returns to view and reloads strID,
    ''' which GetDetail has just set to the newly written header.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim fso As CloseDateEntity
        Select Case strState.ToUpper
            Case ax(736423642) 'View
                fso = CloseDateBus.GetItemByKey(txtDat.Text)
                If fso IsNot Nothing Then
                    If fso.IsClosed Then
                        mShowMessage(String.Empty, String.Empty, (ax(736421817) & fso.Date.ToString(ax(736422815)) & ax(736421813)), mStrCaptionMessage)
                        Exit Sub
                    End If
                End If
                strState = ax(736421660)
                SetControl(strState)
                dg.Focus()
                mSetCaptionForButton(btnEdit, strCaptionSave, strToolTipSave)
                mSetIconButton(btnEdit, 2)
                mSetCaptionForButton(btnExit, strCaptionCancel, strToolTipCancel)
                mSetIconButton(btnExit, 2)
            ' Validation comes first, so a closed date or missing store leaves the form in add or
            ' edit with the user's rows intact.
            Case ax(736421660), ax(736421666)
                If DateTimeIsClose() = False Then Exit Sub

                GetDetail()

                strState = ax(736423642)
                SetControl(strState)
                mSetCaptionForButton(btnEdit, strCaptionEdit, strToolTipEdit)
                mSetCaptionForButton(btnExit, strCaptionExit, strToolTipExit)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                HisPanel()
                LoadInfo(strID)
        End Select
    End Sub
    'Exit / cancel button click
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' In view the button closes the form. In add or edit it discards the changes: the bound
        ' table is cleared and the voucher at intSubScript is reloaded from storage. With no
        ' voucher in the month, only the cleared fields remain.
        Select Case strState.ToUpper
            Case ax(736423642)
                Me.Close()
            Case ax(736421660), ax(736421666)

                strState = ax(736423642)
                SetControl(strState)
                mSetCaptionForButton(btnEdit, strCaptionEdit, strToolTipEdit)
                mSetCaptionForButton(btnExit, strCaptionExit, strToolTipExit)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                ClearControl()
                If intSubScript >= 0 Then
                    LoadInfo(DirectCast(arlAdjustInventory_month_year(intSubScript), AdjustInventoryEntity).ID)
                End If
                HisPanel()
        End Select
    End Sub
    'Print button click.
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Opens the shared print form for the shown voucher, passing strID and the date text. The
        ' form is parented to this form's MDI parent.
        Dim strStoreCode As String = ax(736425072)
        Dim frmPrint As New frmPrintGeneral(strStoreCode, strID, strStoreCode, txtDat.Text)

        frmPrint.MdiParent = Me.ParentForm
        mShowForm(frmPrint)
    End Sub
    'Save the voucher and its details
    Private Sub GetDetail()
        '----------Code Add------------
        If strState.ToUpper = ax(736421666) Then
            Dim adjustInventory_item As New AdjustInventoryEntity
            adjustInventory_item.ID = mGetNewID(0)
            adjustInventory_item.Sign = strKey_SignAdjust & ax(736421853) & cboStore.SelectedValue & String.Empty
            adjustInventory_item.Number = strKey
            adjustInventory_item.Date = txtDat.Text
            adjustInventory_item.Description = txtNote.Text
            adjustInventory_item.RootID = adjustInventory_item.ID
            adjustInventory_item.Status = 1
            adjustInventory_item.StoreID = cboStore.SelectedValue & String.Empty
            adjustInventory_item.UpdateTime = GlobalBus.getServerDatetime()
            adjustInventory_item.UserID = mUserID

            AdjustInventoryBus.AddNew(adjustInventory_item)
            'Set New ID
            strID = adjustInventory_item.ID


            ' Appending and pointing intSubScript at the end keeps navigation and HisPanel
            ' consistent without reloading the month.
            arlAdjustInventory_month_year.Add(adjustInventory_item)
            intSubScript = arlAdjustInventory_month_year.Count - 1

            Dim type As String
            ' Grid rows with an empty product cell are skipped, which also drops rows whose other
            ' cells were typed without choosing a product. Unit cells are copied as they are,
            ' while numeric cells go through mGetNumBerSQL.
            For Each r As DataRow In _arlAdjustInventoryDetail.Rows
                type = r.Item(ax(736426046)) & String.Empty
                If type = String.Empty Then
                    Continue For
                ElseIf type <> String.Empty Then
                    Dim adjustInventoryDetailItem As New AdjustInventoryDetailEntity
                    With adjustInventoryDetailItem
                        .AdjustInventoryID = adjustInventory_item.ID
                        .Amount = mGetNumBerSQL(r.Item(ax(736426775)))
                        .Description = r.Item(ax(736426205)) & String.Empty
                        .ProductID = type
                        .Quantity = mGetNumBerSQL(r.Item(ax(736426875)))
                        .Quantity2 = mGetNumBerSQL(r.Item(ax(736426955)))
                        .UnitID = r.Item(ax(736425062))
                        .UnitID2 = r.Item(ax(736426926))
                        .UnitPrice = mGetNumBerSQL(r.Item(ax(736426819)))
                        .Code = r.Item(ax(736425999)) & String.Empty
                        .Note = r.Item(ax(736426996)) & String.Empty
                    End With
                    AdjustInventoryDetailBus.Save(adjustInventoryDetailItem)
                End If
            Next
            'Neu sua

        ElseIf strState.ToUpper = ax(736421660) Then
            ' With no voucher selected nothing is written, but btnEdit_Click still returns to view
            ' and reloads strID.
            If intSubScript < 0 Then Exit Sub
            ' Older versions of the voucher are not removed. They stay in storage under the same
            ' RootID with status 2, while the version inserted next carries status 1.
            AdjustInventoryBus.UpdateStatusByRootID(AdjustInventoryBus.GetItemByKey(strID).RootID, 2)

            Dim adjustInventory_item As New AdjustInventoryEntity
            adjustInventory_item.ID = mGetNewID(0)
            adjustInventory_item.Sign = strKey_SignAdjust & ax(736421853) & cboStore.SelectedValue & String.Empty
            adjustInventory_item.Number = strKey
            adjustInventory_item.Date = txtDat.Text
            adjustInventory_item.Description = txtNote.Text
            adjustInventory_item.RootID = AdjustInventoryBus.GetItemByKey(strID).RootID
            adjustInventory_item.Status = 1
            adjustInventory_item.StoreID = cboStore.SelectedValue & String.Empty
            adjustInventory_item.UpdateTime = GlobalBus.getServerDatetime()
            adjustInventory_item.UserID = mUserID

            AdjustInventoryBus.AddNew(adjustInventory_item)
            'Set New ID
            strID = adjustInventory_item.ID
            ' The new version replaces the old entry in place, so the list position and navigation
            ' stay unchanged.
            arlAdjustInventory_month_year.Item(intSubScript) = adjustInventory_item

            Dim type As String
            For Each r As DataRow In _arlAdjustInventoryDetail.Rows
                type = r.Item(ax(736426046)) & String.Empty
                If type = String.Empty Then
                    Continue For
                ElseIf type <> String.Empty Then
                    Dim adjustInventoryDetailItem As New AdjustInventoryDetailEntity
                    With adjustInventoryDetailItem
                        .AdjustInventoryID = adjustInventory_item.ID
                        .Amount = mGetNumBerSQL(r.Item(ax(736426775)))
                        .Description = r.Item(ax(736426205)) & String.Empty
                        .ProductID = type
                        .Quantity = mGetNumBerSQL(r.Item(ax(736426875)))
                        .Quantity2 = mGetNumBerSQL(r.Item(ax(736426955)))
                        .UnitID = r.Item(ax(736425062))
                        .UnitID2 = r.Item(ax(736426926))
                        .UnitPrice = mGetNumBerSQL(r.Item(ax(736426819)))
                        .Code = r.Item(ax(736425999)) & String.Empty
                        .Note = r.Item(ax(736426996)) & String.Empty
                    End With
                    AdjustInventoryDetailBus.Save(adjustInventoryDetailItem)
                End If
            Next
        End If

    End Sub
    Private Sub dg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellEndEdit
        ' Any error from the recalculation is shown to the user rather than thrown, so the grid
        ' stays usable after a bad lookup.
        Try
            Dim colName As String = dg.Columns(e.ColumnIndex).Name
            mGridCellEndEdit(colName)
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Recalculates the edited row according to the column that was left. A product entry fills the
    ''' name and units. Quantity or price sets the amount. Amount sets the price only when no price
    ''' exists yet. A lot code is checked and may convert quantity 2. Conversions use the voucher
    ''' date from txtDat.
    ''' </summary>
    Private Sub mGridCellEndEdit(ByVal key As String)

        Dim dQuantity As Double
        Dim dAmount As Double
        Dim dQuantity2 As Double
        Dim dPrice As Double
        Dim pd As ProductEntity
        Dim s As String
        Dim strCode, strUnit As String
        Dim strUnit2ID As String
        dQuantity = 0
        dAmount = 0
        Dim crentrow As DataGridViewRow = dg.CurrentRow
        Select Case key.ToLower
            'Cell edit is product column
            Case Me.colProductID.Name.ToLower
                s = dg.CurrentCell.Value & String.Empty
                If s.Trim <> String.Empty Then
                    ' An ID that is not a known product opens the product chooser, seeded with the
                    ' typed text. Cancelling it (empty result) blanks the ID, name and unit cells.
                    pd = ProductBus.GetItemByKey(s)
                    If pd Is Nothing Then
                        Dim frmPc As New frmProductChoice(ax(736425043), s)
                        mShowFromDialog(frmPc)
                        s = frmPc.retProductID
                        If s = String.Empty Then
                            dg.CurrentRow.Cells.Item(Me.colProductID.Name).Value = String.Empty
                            dg.CurrentRow.Cells.Item(Me.colProductName.Name).Value = String.Empty
                            dg.CurrentRow.Cells.Item(Me.colUnit.Name).Value = String.Empty

                        Else
                            pd = ProductBus.GetItemByKey(s)
                            dg.CurrentRow.Cells.Item(Me.colProductID.Name).Value = pd.ID
                            dg.CurrentRow.Cells.Item(Me.colProductName.Name).Value = pd.Name
                            dg.CurrentRow.Cells.Item(Me.colUnit.Name).Value = pd.UnitID
                            ' A product with one unit gets an empty unit 2. With two units,
                            ' quantity 2 is the current quantity converted to the second unit; a
                            ' quantity cell that is still empty is passed through
                            ' mGetNumberDouble.
                            If pd.UnitID = pd.UnitID2 Then
                                crentrow.Cells(Me.colUnit2.Name).Value = String.Empty
                            ElseIf pd.UnitID <> pd.UnitID2 Then
                                crentrow.Cells(Me.colUnit2.Name).Value = pd.UnitID2
                                Dim dbQuantity2 As Double = mGetConvertionQuantity(pd.ID, String.Empty, mGetNumberDouble(crentrow.Cells(Me.colQuantity.Name).Value), crentrow.Cells(Me.colUnit.Name).Value, crentrow.Cells(Me.colUnit2.Name).Value, txtDat.Text)
                                crentrow.Cells(Me.colQuantity2.Name).Value = mFormatNumber(dbQuantity2, mIntDigit_Quantity)
                            End If

                        End If
                    Else
                        dg.CurrentRow.Cells.Item(Me.colProductID.Name).Value = pd.ID
                        dg.CurrentRow.Cells.Item(Me.colProductName.Name).Value = pd.Name
                        dg.CurrentRow.Cells.Item(Me.colUnit.Name).Value = pd.UnitID
                        If pd.UnitID = pd.UnitID2 Then
                            crentrow.Cells(Me.colUnit2.Name).Value = String.Empty
                        ElseIf pd.UnitID <> pd.UnitID2 Then
                            crentrow.Cells(Me.colUnit2.Name).Value = pd.UnitID2
                            Dim dbQuantity2 As Double = mGetConvertionQuantity(pd.ID, String.Empty, mGetNumberDouble(crentrow.Cells(Me.colQuantity.Name).Value), crentrow.Cells(Me.colUnit.Name).Value, crentrow.Cells(Me.colUnit2.Name).Value, txtDat.Text)
                            crentrow.Cells(Me.colQuantity2.Name).Value = mFormatNumber(dbQuantity2, mIntDigit_Quantity)
                        End If
                    End If
                Else
                    dg.CurrentRow.Cells.Item(Me.colProductID.Name).Value = String.Empty
                    dg.CurrentRow.Cells.Item(Me.colProductName.Name).Value = String.Empty
                    dg.CurrentRow.Cells.Item(Me.colUnit.Name).Value = String.Empty
                End If
                'Cell edit is quantity
            Case Me.colQuantity.Name.ToLower
                dQuantity = mGetNumberDouble(crentrow.Cells(Me.colQuantity.Name).Value)
                Dim dPrice_new As Double = mGetNumberDouble(crentrow.Cells(Me.colPrice.Name).Value)

                ' Amount is price times quantity, for example price 2.5 and quantity 4 give 10,
                ' formatted to mIntDigit_Amount places. A zero quantity writes the same fixed
                ' value that btnAdd puts into the total label.
                If dQuantity <> 0 Then
                    dAmount = dPrice_new * dQuantity

                    crentrow.Cells(Me.colAmount.Name).Value = mFormatNumber(dAmount, mIntDigit_Amount)
                Else
                    crentrow.Cells.Item(Me.colAmount.Name).Value = ax(736420043)
                End If
                pd = ProductBus.GetItemByKey(crentrow.Cells(Me.colProductID.Name).Value & String.Empty)
                strUnit = (crentrow.Cells(Me.colUnit.Name).Value & String.Empty).ToString.ToUpper
                strUnit2ID = crentrow.Cells(Me.colUnit2.Name).Value & String.Empty
                ' Quantity 2 is recalculated only when the product exists, both unit cells are
                ' filled and the product really has two units. Otherwise the row keeps its
                ' previous quantity 2.
                If pd Is Nothing Or strUnit = String.Empty Or strUnit2ID = String.Empty Then
                    Exit Sub
                Else
                    If pd.UnitID <> pd.UnitID2 Then
                        Dim dbQuantity2 As Double = mGetConvertionQuantity(pd.ID, String.Empty, dQuantity, strUnit, strUnit2ID, txtDat.Text)
                        crentrow.Cells(Me.colQuantity2.Name).Value = mFormatNumber(dbQuantity2, mIntDigit_Quantity)
                    End If
                End If
            Case Me.colAmount.Name.ToLower
                dQuantity = mGetNumberDouble(crentrow.Cells(Me.colQuantity.Name).Value)
                dAmount = mGetNumberDouble(crentrow.Cells(Me.colAmount.Name).Value)
                dPrice = mGetNumberDouble(crentrow.Cells(Me.colPrice.Name).Value)
                ' Price is derived only while it is still zero. Amount 10 with quantity 4 then
                ' gives price 2.5. Once a price exists, changing the amount leaves the price as it
                ' is. A zero quantity also leaves it unchanged, which avoids a division by zero.
                If dQuantity <> 0 And dPrice = 0 Then
                    dPrice = dAmount / dQuantity
                    crentrow.Cells(Me.colPrice.Name).Value = mFormatNumber(dPrice, mIntDigit_Price)
                End If
            Case Me.colPrice.Name.ToLower
                dQuantity = mGetNumberDouble(crentrow.Cells(Me.colQuantity.Name).Value)
                dAmount = mGetNumberDouble(crentrow.Cells(Me.colAmount.Name).Value)
                dPrice = mGetNumberDouble(crentrow.Cells(Me.colPrice.Name).Value)
                If dQuantity <> 0 Then
                    dAmount = dPrice * dQuantity
                    crentrow.Cells(Me.colAmount.Name).Value = mFormatNumber(dAmount, mIntDigit_Amount)
                Else
                    crentrow.Cells.Item(Me.colAmount.Name).Value = ax(736420043)
                End If
            Case Me.colCode.Name.ToLower
                s = crentrow.Cells(Me.colProductID.Name).Value & String.Empty
                ' Codes are stored upper-case. A code that GlobalBus does not find for the row's
                ' product opens the code chooser, and the chosen code, possibly empty, replaces
                ' the typed one.
                crentrow.Cells(Me.colCode.Name).Value = (crentrow.Cells(Me.colCode.Name).Value & String.Empty).ToString.ToUpper
                strCode = crentrow.Cells(Me.colCode.Name).Value & String.Empty
                If strCode.Trim <> String.Empty Then
                    If Not GlobalBus.IsExistCode(s, strCode) Then
                        Dim frm As New frmCodeChoice(ax(736425043), s, strCode, txtDat.Text)
                        mShowFromDialog(frm)
                        strCode = frm.retCode
                        crentrow.Cells(Me.colCode.Name).Value = strCode
                    End If
                End If
                If strCode.Trim <> String.Empty Then
                    pd = ProductBus.GetItemByKey(crentrow.Cells(Me.colProductID.Name).Value & String.Empty)
                    strUnit = (crentrow.Cells(Me.colUnit.Name).Value & String.Empty).ToString.ToUpper
                    strUnit2ID = crentrow.Cells(Me.colUnit2.Name).Value & String.Empty
                    dQuantity2 = mGetNumberDouble(crentrow.Cells(Me.colQuantity.Name).Value)
                    If pd IsNot Nothing AndAlso pd.UnitID <> pd.UnitID2 Then
                        ' Unit 2 becomes whichever product unit differs from the row's unit. With
                        ' units BOX and EA and the cell showing BOX, unit 2 becomes EA. The
                        ' comparison is against the upper-cased cell text, so any non-matching
                        ' unit text yields pd.UnitID.
                        crentrow.Cells(Me.colUnit2.Name).Value = IIf(pd.UnitID = strUnit, pd.UnitID2, pd.UnitID)
                        Dim _Quantity As Double = mGetConvertionQuantity(pd.ID, crentrow.Cells(Me.colCode.Name).Value & String.Empty, dQuantity2, strUnit, strUnit2ID, txtDat.Text)
                        crentrow.Cells(Me.colQuantity2.Name).Value = mFormatNumber(_Quantity, mIntDigit_Quantity)
                    End If
                End If
            Case Me.colUnit.Name.ToLower

        End Select
    End Sub

    'Description: Load ra AdjustInventoryDetail khi click vào combo box
    Private Sub Load_iAdjustInventoryDetail()
        ' Shows the voucher stored for the picker month and selected store. If none exists, it
        ' binds the table returned for an empty ID and blanks txtNumber. Here the number is shown
        ' as sign, separator and number, without the date part used by LoadInfo. Nothing happens
        ' when no store is selected.
        Dim _itemAdjustInventory As AdjustInventoryEntity
        If cboStore.SelectedValue IsNot Nothing Then
            strStoreID = cboStore.SelectedValue.ToString
            _itemAdjustInventory = AdjustInventoryBus.GetItemByMonth_Year_StoreID(dtpYear.Value.Month, dtpYear.Value.Year, strStoreID)
            'kiem tra table AdjustInventory  co record voi month va year la DateTime hay khong
            If _itemAdjustInventory IsNot Nothing Then
                'Co
                'Load all record correspond to ID in table AdjustInventoryDetail
                _arlAdjustInventoryDetail = AdjustInventoryDetailBus.ListByAdjustInventoryID(_itemAdjustInventory.ID)
                'Set Sign and Number
                txtNumber.Text = _itemAdjustInventory.Sign & ax(736421853) & _itemAdjustInventory.Number
            Else
                'Khong
                _arlAdjustInventoryDetail = AdjustInventoryDetailBus.ListByAdjustInventoryID(String.Empty)
                'Set Sign and Number
                txtNumber.Text = String.Empty
            End If
            dg.AutoGenerateColumns = False
            dg.DataSource = _arlAdjustInventoryDetail
            dg.Refresh()
            'Load lai tong cong
            LoadBottomGridView(_arlAdjustInventoryDetail)

        End If
    End Sub
    ''' <summary>
    ''' Search keywords
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadAdjust()
        ' A blank search text shows the full detail list. Otherwise the same voucher is loaded,
        ' and its rows are filtered into a copy: Clone takes only the schema, and ImportRow copies
        ' each matching row into it. The cboSearch position picks one of two filter expressions.
        If txtSearch.Text.Trim = String.Empty Then
            Load_iAdjustInventoryDetail()
        Else
            Dim _drAdjustInventoryDetail As DataRow
            Dim _dtbAdjustInventoryDetail As DataTable
            'If search by KeyWord.
            Dim _itemAdjustInventory As AdjustInventoryEntity
            strStoreID = cboStore.SelectedValue.ToString
            If cboSearch.SelectedIndex = 0 Then
                _itemAdjustInventory = AdjustInventoryBus.GetItemByMonth_Year_StoreID(dtpYear.Value.Month, dtpYear.Value.Year, strStoreID)

                If _itemAdjustInventory IsNot Nothing Then
                    _dtbAdjustInventoryDetail = AdjustInventoryDetailBus.ListByAdjustInventoryID(_itemAdjustInventory.ID)
                Else
                    _dtbAdjustInventoryDetail = AdjustInventoryDetailBus.ListByAdjustInventoryID(String.Empty)
                End If

                _arlAdjustInventoryDetail = _dtbAdjustInventoryDetail.Clone

                ' Doubling single quotes keeps the typed text inside the quoted literal of the
                ' DataTable filter. For example, O'Neil becomes O''Neil instead of ending the
                ' string early.
                For Each _drAdjustInventoryDetail In _dtbAdjustInventoryDetail.Select(ax(736425024) & txtSearch.Text.Trim.Replace("'", "''") & ax(736425000))
                    _arlAdjustInventoryDetail.ImportRow(_drAdjustInventoryDetail)
                Next
            ElseIf cboSearch.SelectedIndex = 1 Then
                _itemAdjustInventory = AdjustInventoryBus.GetItemByMonth_Year_StoreID(dtpYear.Value.Month, dtpYear.Value.Year, strStoreID)
                If _itemAdjustInventory IsNot Nothing Then
                    _dtbAdjustInventoryDetail = AdjustInventoryDetailBus.ListByAdjustInventoryID(_itemAdjustInventory.ID)
                Else
                    _dtbAdjustInventoryDetail = AdjustInventoryDetailBus.ListByAdjustInventoryID(String.Empty)
                End If
                _arlAdjustInventoryDetail = _dtbAdjustInventoryDetail.Clone

                For Each _drAdjustInventoryDetail In _dtbAdjustInventoryDetail.Select(ax(736424993) & txtSearch.Text.Trim.Replace("'", "''") & ax(736425000))
                    _arlAdjustInventoryDetail.ImportRow(_drAdjustInventoryDetail)
                Next

            End If

            dg.AutoGenerateColumns = False
            dg.DataSource = _arlAdjustInventoryDetail
            dg.Refresh()
            'Load lai tong cong
            LoadBottomGridView(_arlAdjustInventoryDetail)
        End If

    End Sub
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Opens the voucher search for the form's current month and year. After a pick, LoadInfo
        ' shows the voucher and the loop aligns intSubScript with it. A voucher outside the loaded
        ' month leaves intSubScript where it was.
        Dim frm As New frmSearchVoucher(ax(736424971), 1, Current_Month, Current_Year)
        mShowFromDialog(frm)

        If frm.retID <> String.Empty Then
            strID = frm.retID
            LoadInfo(strID)
            For Each item As AdjustInventoryEntity In arlAdjustInventory_month_year
                If item.ID = strID Then
                    intSubScript = arlAdjustInventory_month_year.IndexOf(item)
                    Exit For
                End If
            Next
            HisPanel()
        End If

    End Sub

    ''' <summary>
    ''' Enter runs the same search as the button, and Up arrow returns to the search mode combo.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            cboSearch.Focus()
        End If
    End Sub

    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If

    End Sub

    'Load bottom grid view
    Private Function LoadBottomGridView(ByVal dtb As DataTable) As Double
        ' Sums the amount and quantity columns of every row into the two total labels. Rows with
        ' amounts 10 and 2.5 give 12.5. The amount total is also returned, though the callers here
        ' ignore it.
        Dim dblSum_Amount As Double = 0
        Dim dblSum_Quantity As Double = 0
        For Each i As DataRow In dtb.Rows
            dblSum_Amount += mGetNumberDouble(i(ax(736426775)))
            dblSum_Quantity += mGetNumberDouble(i(ax(736426875)))
        Next
        lblSum_value.Text = mFormatNumber(dblSum_Amount, mIntDigit_Amount)
        lblSumQty_value.Text = mFormatNumber(dblSum_Quantity, mIntDigit_Quantity)
        Return dblSum_Amount
    End Function
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deletion only sets status 0 on the header. The voucher is then removed from the
        ' in-memory list and the previous one is shown. Example: with three vouchers, deleting
        ' index 2 shows index 1, and deleting index 0 stays at 0, which is now the former second
        ' voucher. Deleting the only voucher sets intSubScript to -1 and clears the form.
        If arlAdjustInventory_month_year.Count <= 0 Then Exit Sub
        ' A voucher whose date falls in a closed period cannot be deleted, mirroring the check in
        ' btnEdit_Click.
        Dim fso As CloseDateEntity = CloseDateBus.GetItemByKey(txtDat.Text)
        If fso IsNot Nothing Then
            If fso.IsClosed Then
                mShowMessage(String.Empty, String.Empty, ax(736421817) & fso.Date.ToString(ax(736422815)) & ax(736421813), mStrCaptionMessage)
                Exit Sub
            End If
        End If

        '***********************************************
        If mShowMessage(ax(736425201), ax(736420190), ax(736425185), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then

            AdjustInventoryBus.UpdateStatus(strID, 0)
            Dim intFound As Integer = -1
            For i As Integer = 0 To arlAdjustInventory_month_year.Count - 1
                If DirectCast(arlAdjustInventory_month_year(i), AdjustInventoryEntity).ID = strID Then
                    intFound = i
                    Exit For
                End If
            Next
            If intFound >= 0 Then
                intSubScript = intFound
                arlAdjustInventory_month_year.RemoveAt(intSubScript)
            End If
            ' If strID was not found, the old intSubScript is kept and still stepped back by one.
            If arlAdjustInventory_month_year.Count > 0 Then
                If intSubScript > 0 Then
                    intSubScript -= 1
                Else
                    intSubScript = 0
                End If
            Else
                intSubScript = -1
                ClearControl()
            End If
            If intSubScript >= 0 Then
                LoadInfo(DirectCast(arlAdjustInventory_month_year(intSubScript), AdjustInventoryEntity).ID)
            End If
            HisPanel()
        End If
    End Sub
#End Region
    Private Sub dg_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dg.Paint
        Try
            ' Draws a shared header over grid columns 8 and 9, with a caption chosen by the
            ' current language. Any drawing error is reported rather than thrown from the paint
            ' handler.
            mMergeHeader(dg, sender, e, 8, 9, mGetStringByLang(ax(736425096), ax(736425853)), mBackColorString, mColorString, True)

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    'Add Click Shortkey
    Private Sub mnuShortKey_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        ' Each shortcut repeats its button only when the button is enabled and the state fits.
        ' Add, Edit, Delete, Print and Exit require view, while Save and Cancel require add or
        ' edit. Closed months and missing rights therefore also block the shortcuts.
        If strState = ax(736423642) And btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub
    'Edit Click Shortkey
    Private Sub mnuShortKey_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If strState = ax(736423642) And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub
    'Delete Click Shortkey
    Private Sub mnuShortKey_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If strState = ax(736423642) And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If

    End Sub
    'Print Click shortkey
    Private Sub mnuShortKey_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If strState = ax(736423642) And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub
    'Save Click shortkey
    Private Sub mnuShortKey_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If strState <> ax(736423642) And btnEdit.Enabled Then
            ' Focus moves to the Save button first, so a grid cell still being edited loses focus
            ' and its value is committed to the table before GetDetail reads the rows.
            btnEdit.Focus()
            btnEdit_Click(sender, e)
        End If

    End Sub
    'Cancel Click shortkey
    Private Sub mnuShortKey_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If strState <> ax(736423642) And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub
    'Exit Click shortkey
    Private Sub mnuShortKey_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If strState = ax(736423642) And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The rows are cleared in the table that is currently bound, so the grid empties without
    ''' rebinding. The date is reset to the picker month's default, which btnAdd later uses for the
    ''' number.
    ''' </summary>
    Private Sub ClearControl()
        txtNumber.Text = String.Empty
        txtDat.Text = mStrDefaultDateByMonthYear(dtpYear.Value.Month, dtpYear.Value.Year)
        txtNote.Text = String.Empty
        _arlAdjustInventoryDetail.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Reloads everything for the newly picked month. Current_Month and Current_Year must be
    ''' updated before loadAdjustinventory, because it reads them. SetControl runs again so the
    ''' closed-book check uses the new month. The month's last voucher is then shown, or an empty
    ''' table is bound when there is none.
    ''' </summary>
    Private Sub dtpYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpYear.ValueChanged
        strID = String.Empty
        ClearControl()
        Current_Month = dtpYear.Value.Month
        Current_Year = dtpYear.Value.Year
        intSubScript = -1
        arlAdjustInventory_month_year = loadAdjustinventory()
        SetControl(strState)
        If arlAdjustInventory_month_year.Count > 0 Then
            mSetRightForm(Me, _detailKey)
            intSubScript = arlAdjustInventory_month_year.Count - 1
            'Neu da tim thay thi hien thi len form
            LoadInfo(DirectCast(arlAdjustInventory_month_year(intSubScript), AdjustInventoryEntity).ID)
        Else
            'Clear du lieu trong DTG
            _arlAdjustInventoryDetail = AdjustInventoryDetailBus.ListByAdjustInventoryID(String.Empty)
            dg.AutoGenerateColumns = False
            dg.DataSource = _arlAdjustInventoryDetail
        End If
        HisPanel()
    End Sub

    ''' <summary>
    ''' Imports detail rows from a chosen file into the voucher for the picker month and selected
    ''' store. The temporary detail table is emptied first. If the month has no voucher, one is
    ''' created, numbered from the last two characters of the padded month followed by those of the
    ''' padded year, and dated the month's last day. The file is then copied into the temporary
    ''' table and converted into details. Any rows returned are listed in the message, one per line.
    ''' </summary>
    Private Sub ImportExcel()
        Try
            Dim objfile As New OpenFileDialog
            objfile.Title = ax(736425838)
            objfile.Filter = ax(736425814)
            objfile.DefaultExt = ax(736425760)
            objfile.FilterIndex = 1
            objfile.FileName = String.Empty

            ' Cancelling the dialog ends the import before anything is deleted or created.
            If objfile.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            'Get Path on grid
            Dim folderPath As String = objfile.FileName
            If folderPath = String.Empty Then Exit Sub
            If Not File.Exists(folderPath) Then
                Exit Sub
            End If
            '**********************************Delete record in AdjustInventoryDetailTemp Table**************************************
            AdjustInventoryDetailBus.DeleteAdjustInventoryDetailTemp()
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            'Get Path on grid
            folderPath = objfile.FileName
            If folderPath = String.Empty Then Exit Sub
            If Not File.Exists(folderPath) Then
                Exit Sub
            End If

            'Check AdjustInventory bien nay co chua==> neu chua co them 
            Dim AdjustInventory As AdjustInventoryEntity = AdjustInventoryBus.GetItemByMonth_Year_StoreID(dtpYear.Value.Month, dtpYear.Value.Year, cboStore.SelectedValue & String.Empty)
            If AdjustInventory Is Nothing Then
                AdjustInventory = New AdjustInventoryEntity
                AdjustInventory.ID = mGetNewID(0)
                AdjustInventory.Sign = strKey_SignAdjust & ax(736421853) & cboStore.SelectedValue & String.Empty
                AdjustInventory.Number = Microsoft.VisualBasic.Right(ax(736420043) & dtpYear.Value.Month.ToString, 2) & Microsoft.VisualBasic.Right(ax(736420043) & dtpYear.Value.Year.ToString, 2)
                AdjustInventory.Date = mLastDateMonth(dtpYear.Value.Month, dtpYear.Value.Year)
                AdjustInventory.Description = String.Empty
                AdjustInventory.RootID = AdjustInventory.ID
                AdjustInventory.Status = 1
                AdjustInventory.StoreID = cboStore.SelectedValue & String.Empty
                AdjustInventory.UpdateTime = GlobalBus.getServerDatetime()
                AdjustInventory.UserID = mUserID

                AdjustInventoryBus.AddNew(AdjustInventory)
            End If

            'Copy folder c sql
            CopyTable(folderPath, ax(736425754), 4)
            'Call store convert product code => nhung cai nao chua co thi them
            Dim dtbTemp As DataTable = AdjustInventoryDetailBus.TempToAdjustInventoryDetail(AdjustInventory.ID)
            If dtbTemp.Rows.Count > 0 Then
                Dim strError As String = String.Empty
                For Each _r As DataRow In dtbTemp.Rows
                    strError &= _r.Item(ax(736425978)) & String.Empty & vbCr
                Next
                mShowMessage(String.Empty, ax(736425962), ax(736425957) & strError, mStrCaptionMessage)
            Else
                mShowMessage(String.Empty, String.Empty, ax(736425576), mStrCaptionMessage)
            End If
        Catch ex As Exception
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub
#Region "Customize for USA"
    ''' <summary>
    ''' The waiting form is shown around the whole import. Afterwards the grid is reloaded from
    ''' storage for the current store and month, so imported rows become visible.
    ''' </summary>
    Private Sub btnImportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            'Import Excel
            ImportExcel()
            'Get Current AdjustInventoryDetail Record
            Load_iAdjustInventoryDetail()
        Catch ex As Exception
            mShowException(ex)
        Finally
            If mFrmWaiting IsNot Nothing Then
                mFrmWaiting.Hide()
            End If
        End Try
    End Sub

    Private Sub SetButtonRight()
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
    End Sub

    Public Sub CopyTable(ByVal filePath As String, ByVal tableName As String, ByVal fieldCount As Integer)

    End Sub
    ''' <summary>
    ''' Enter in the date field moves straight to the grid for entering rows.
    ''' </summary>
    Private Sub txtDat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDat.KeyDown
        If e.KeyCode = Keys.Enter Then
            dg.Focus()
        End If
    End Sub


#End Region

    ''' <summary>
    ''' On any error the exception is shown and an empty list is returned, so the callers' Count
    ''' checks treat the month as having no vouchers.
    ''' </summary>
    Private Function loadAdjustinventory() As ArrayList
        Try
            Dim lopadjust As ArrayList = AdjustInventoryBus.ListByMonth_Year(Current_Month, Current_Year, mUserID)
            Return lopadjust
        Catch ex As Exception
            mShowException(ex)
            Return New ArrayList
        End Try
    End Function
    'Load content in form 
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim adjustItem As AdjustInventoryEntity = AdjustInventoryBus.GetItemByKey(ID)
            If adjustItem Is Nothing Then Exit Sub
            With adjustItem
                txtDat.Text = .Date.ToString(ax(736422815))
                ' The number is rebuilt from the stored Sign, the voucher date formatted the same
                ' way as in btnAdd, and the stored Number.
                txtNumber.Text = .Sign & ax(736421853) & CDate(txtDat.Text).ToString(ax(736421845)).Replace(ax(736421825), String.Empty) & .Number
                strKey = .Number
                strID = .ID
                cboStore.SelectedValue = .StoreID & String.Empty
                txtNote.Text = .Description
            End With

            Dim item As AdjustInventoryEntity
            For Each item In arlAdjustInventory_month_year
                If item.ID = ID Then
                    intSubScript = arlAdjustInventory_month_year.IndexOf(item)
                    HisPanel()
                    SetControl(strState)
                    Exit For
                End If
            Next

            _arlAdjustInventoryDetail = AdjustInventoryDetailBus.ListByAdjustInventoryID(ID)
            If _arlAdjustInventoryDetail Is Nothing Then Exit Sub
            dg.AutoGenerateColumns = False
            dg.DataSource = _arlAdjustInventoryDetail
            dg.Refresh()
            LoadBottomGridView(_arlAdjustInventoryDetail)

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub SetButtonLeft()
        Try

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enables navigation from the list size and intSubScript. An empty list also disables Edit,
    ''' Delete, Search and Print, and a single voucher allows no navigation. At the first position
    ''' only Next is on, at the last only Previous, and in between both. With three vouchers and
    ''' intSubScript 1, both are enabled.
    ''' </summary>
    Private Sub HisPanel()
        If strHistory <> String.Empty Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            Exit Sub
        End If
        If arlAdjustInventory_month_year.Count = 0 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnSearch.Enabled = False
            btnPrint.Enabled = False
            Exit Sub
        End If
        If arlAdjustInventory_month_year.Count = 1 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnSearch.Enabled = True
            btnPrint.Enabled = True
            Exit Sub
        End If
        If intSubScript = 0 Then
            btnPre.Enabled = False
            btnNext.Enabled = True
            Exit Sub
        End If
        If intSubScript = arlAdjustInventory_month_year.Count - 1 Then
            btnPre.Enabled = True
            btnNext.Enabled = False
            btnSearch.Enabled = True
            btnPrint.Enabled = True
            Exit Sub
        End If
        btnPre.Enabled = True
        btnNext.Enabled = True
        btnSearch.Enabled = True
        btnPrint.Enabled = True
    End Sub

    Private Sub btnPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        ' Both navigation buttons stay within the list bounds, and HisPanel refreshes the buttons
        ' even when the position could not move.
        If intSubScript > 0 Then
            intSubScript -= 1
            LoadInfo(DirectCast(arlAdjustInventory_month_year(intSubScript), AdjustInventoryEntity).ID)
        End If
        HisPanel()
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If intSubScript < arlAdjustInventory_month_year.Count - 1 Then
            intSubScript += 1
            LoadInfo(DirectCast(arlAdjustInventory_month_year(intSubScript), AdjustInventoryEntity).ID)
        End If
        HisPanel()
    End Sub

    ''' <summary>
    ''' Adds the ID of every product the business tier returns to the given collection. Calling it
    ''' again would add the IDs a second time.
    ''' </summary>
    Public Sub addItems(ByVal col As System.Windows.Forms.AutoCompleteStringCollection)
        Dim list As ArrayList = New ArrayList
        list = ProductBus.GetListArr()
        Dim item As ProductEntity
        For Each item In list
            col.Add(item.ID)
        Next item
    End Sub

    Private Sub dg_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dg.EditingControlShowing
        Dim ColumnName As String = dg.Columns.Item(dg.CurrentCell.ColumnIndex).Name
        ' The grid reuses one editing TextBox for all text columns. Autocomplete is therefore
        ' switched off explicitly for the other columns, or the product suggestions would follow
        ' into them.
        If ColumnName.Equals(colProductID.Name) Then
            Dim cm As TextBox = TryCast(e.Control, TextBox)
            If Not cm Is Nothing Then
                cm.AutoCompleteMode = AutoCompleteMode.Suggest
                cm.AutoCompleteSource = AutoCompleteSource.CustomSource
                cm.AutoCompleteCustomSource = DataCollection
            End If
        Else
            Dim cm As TextBox = TryCast(e.Control, TextBox)
            If (Not cm Is Nothing) Then
                cm.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub


    Private Sub mnuItem_DeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItem_Delete.Click
        ' Rows can only be removed while adding or editing.
        If strState.ToUpper = ax(736423642) Then Exit Sub
        mDeletedRow()
    End Sub
    'Delete Click in grid
    Private Sub mDeletedRow()
        Try
            If dg.CurrentCell IsNot Nothing Then
                ' The last grid row is the new-row placeholder and is never deleted. The row index
                ' is also checked against the table's row count before removing, and the totals
                ' are recalculated in every case.
                If dg.CurrentCell.RowIndex <> dg.RowCount - 1 AndAlso mShowMessage(ax(736425201), ax(736420190), ax(736425535), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                    If dg.CurrentCell.RowIndex < _arlAdjustInventoryDetail.Rows.Count Then
                        _arlAdjustInventoryDetail.Rows.RemoveAt(dg.CurrentCell.RowIndex)
                    End If
                End If
            End If
            LoadBottomGridView(_arlAdjustInventoryDetail)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
End Class
