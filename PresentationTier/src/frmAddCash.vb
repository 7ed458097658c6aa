' Maintains cash receipts for one month at a time, showing them in a list and letting the user
' add, edit, delete or print the selected one. Picking a month in dtpThang reloads the list.
' Selecting a row loads that record into the detail fields. SetStatus then locks or unlocks those
' fields and the buttons for the current mode. Add and Edit both move the form into an editing
' mode, and btnEdit then acts as Save, calling beforUpdateInfo and then updateInfo. An edit is
' stored as a new record, and the previous one is set to history status. Close-date, closed-month
' and store-ownership checks block changes.
Imports EntityTier
Imports DataAccessTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports UserCtr
Public Class frmAddCash
    ''' <summary>
    ''' Current mode, one of the LCommandMode values; SetStatus, the save/cancel buttons and every
    ''' shortcut handler branch on it.
    ''' </summary>
    Dim strMode As String = LCommandMode.see
    ''' <summary>
    ''' ID of the record currently shown; it drives edit, delete, print and cancel, and is reset
    ''' when the month changes or after a delete.
    ''' </summary>
    Dim lagItem As String = String.Empty
    ''' <summary>
    ''' Index of the selected list row, used to update or remove that row after a save or delete
    ''' without reloading the list.
    ''' </summary>
    Dim intRowEdit As Integer
    Dim strNumber As String = LCommand.number
    ''' <summary>
    ''' Store prefix for generated receipt numbers; it stays empty unless the invoice-number setting
    ''' matches the value tested in Load.
    ''' </summary>
    Dim strSign As String = String.Empty
    Dim strTitleEdit As String = LCommand.edit
    Dim strMouseTipEdit As String = LCommandMouseTip.edit
    Dim strTitleSave As String = LCommand.save
    Dim strMouseTipSave As String = LCommandMouseTip.save
    Dim strTitleExit As String = LCommand.close
    Dim strMouseTipExit As String = LCommandMouseTip.close
    Dim strTitleCancel As String = LCommand.cancel
    Dim strMouseTipCancel As String = LCommandMouseTip.cancel
    ''' <summary>
    ''' When non-empty, the form lists nothing and all editing buttons are disabled.
    ''' </summary>
    Public strHistory As String = String.Empty
    ''' <summary>
    ''' Month and year the list was loaded for; generated numbers and ClearInfo's default date come
    ''' from these, not from dtpDate.
    ''' </summary>
    Dim intM As Int32
    Dim intY As Int32
    Dim blnSaveFailed As Boolean
    Dim strTimKiem As String = LCommand.timKiem
    Dim clsReadonlyBackcolor As Color = Color.WhiteSmoke
    Dim clsNormalBackcolor As Color = Color.White
    ''' <summary>
    ''' Item ID from the constructor, passed to mSetButtonContainerEnableChanged each time SetStatus
    ''' runs.
    ''' </summary>
    Dim _itemID As String

    Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        mCloseOnEscape(Me)

    End Sub
    Public Sub New(ByVal _itemID As String)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        mCloseOnEscape(Me)

        ' Add any initialization after the InitializeComponent() call.
        Me._itemID = _itemID

    End Sub

    ''' <summary>
    ''' Resolves the store name and number prefix, then loads the list for the current month.
    ''' </summary>
    Private Sub frmReceiverInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        If mStoreID <> String.Empty Then
            Me.lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' The prefix is used only when the configured invoice-number value equals this exact
            ' text; any other value leaves strSign empty.
            If ConfigBus.GetItemByKey(LCommand.InvoiceNumberConfig).Value & String.Empty = "Thêm h\F3a \1A1n" Then
                strSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                strSign = String.Empty
            End If
        End If
        ' intM and intY are read from the picker before it is reset. If the reset changes the
        ' value, the ValueChanged handler re-reads them and reloads the list for the new month.
        intM = Me.dtpThang.Value.Month
        intY = Me.dtpThang.Value.Year
        Me.dtpThang.Value = New DateTime(Now.Year, Now.Month, 1)
        LoadListByMonthYear(intM, intY)
        ' The shortcut menu is attached as the form's context menu but stays hidden and fully
        ' transparent, so it holds the shortcut items without being shown.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub
    ''' <summary>
    ''' Blanks the detail fields and sets dtpDate to the default date for the listed month
    ''' (intM/intY).
    ''' </summary>
    Private Sub ClearInfo()
        Me.txtObjectAddress.Text = String.Empty
        Me.txtObjectName.Text = String.Empty
        Me.txtDoccument.Text = String.Empty
        Me.txtDescription.Text = String.Empty
        Me.txtNumber.Text = String.Empty
        Me.txtObjectID.Text = String.Empty
        Me.txtAmount.Text = String.Empty
        Me.dtpDate.Value = mStrDefaultDateByMonthYear(intM, intY)
    End Sub

    ''' <summary>
    ''' Mode names are upper-cased before matching, so the LCommandMode constants are expected in
    ''' upper case. An unmatched mode changes nothing in the Select block, but the checks after it
    ''' still run.
    ''' </summary>
    Private Sub SetStatus(ByVal typeControl As String)
        Select Case typeControl.ToUpper
            Case LCommandMode.see
                Me.txtObjectAddress.ReadOnly = True
                Me.txtObjectID.ReadOnly = True
                Me.txtObjectName.ReadOnly = True
                Me.txtDoccument.ReadOnly = True
                Me.txtDescription.ReadOnly = True
                Me.txtNumber.ReadOnly = True
                Me.txtAmount.ReadOnly = True
                Me.dtpDate.Enabled = False
                Me.dtpThang.Enabled = True
                Me.btnPrint.Enabled = True
                Me.btnAdd.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnEdit.Enabled = True
                Me.txtObjectAddress.BackColor = clsReadonlyBackcolor
                Me.txtObjectName.BackColor = clsReadonlyBackcolor
                Me.txtDoccument.BackColor = clsReadonlyBackcolor
                Me.txtDescription.BackColor = clsReadonlyBackcolor
                Me.txtNumber.BackColor = clsReadonlyBackcolor
                Me.txtAmount.BackColor = clsReadonlyBackcolor
                Me.txtObjectID.BackColor = clsReadonlyBackcolor
            ' Add and edit unlock the same fields but leave txtNumber's read-only state alone, so
            ' the generated number cannot be typed over. btnEdit is not disabled here because it
            ' becomes the Save button.
            Case LCommandMode.add
                Me.txtObjectAddress.ReadOnly = False
                Me.txtObjectID.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtDoccument.ReadOnly = False
                Me.txtDescription.ReadOnly = False
                Me.txtAmount.ReadOnly = False
                Me.dtpDate.Enabled = True
                Me.dtpThang.Enabled = False

                Me.btnPrint.Enabled = False
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.txtObjectAddress.BackColor = clsNormalBackcolor
                Me.txtObjectName.BackColor = clsNormalBackcolor
                Me.txtDoccument.BackColor = clsNormalBackcolor
                Me.txtDescription.BackColor = clsNormalBackcolor
                Me.txtAmount.BackColor = clsNormalBackcolor
                Me.txtObjectID.BackColor = clsNormalBackcolor
            Case LCommandMode.edit
                Me.txtObjectAddress.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtObjectID.ReadOnly = False
                Me.txtDoccument.ReadOnly = False
                Me.txtDescription.ReadOnly = False
                Me.txtAmount.ReadOnly = False
                Me.dtpDate.Enabled = True
                Me.dtpThang.Enabled = False

                Me.btnPrint.Enabled = False
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.txtObjectAddress.BackColor = clsNormalBackcolor
                Me.txtObjectName.BackColor = clsNormalBackcolor
                Me.txtDoccument.BackColor = clsNormalBackcolor
                Me.txtDescription.BackColor = clsNormalBackcolor
                Me.txtAmount.BackColor = clsNormalBackcolor
                Me.txtObjectID.BackColor = clsNormalBackcolor
        End Select

        ' Runs after the mode settings, and the history and closed-month checks below run after
        ' it, so those two checks have the final say on the buttons.
        mSetButtonContainerEnableChanged(Me.panDetail, _itemID)

        If Me.strHistory <> String.Empty Then
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnExit.Enabled = True
            Me.btnPrint.Enabled = False
            Me.dtpThang.Enabled = False
            Me.lsv.Items.Clear()
        End If
        ' If the book for the picker's month is closed (Status True), Add, Delete and Edit are
        ' disabled in every mode.
        If CloseBookBus.GetItemByKey(Me.dtpThang.Value.Month, Me.dtpThang.Value.Year) IsNot Nothing Then
            If CloseBookBus.GetItemByKey(Me.dtpThang.Value.Month, Me.dtpThang.Value.Year).Status = True Then
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves focus forward and Up moves it back. Suppressing the key stops a beep and
    ''' keeps a text box from handling it.
    ''' </summary>
    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown, txtDoccument.KeyDown, txtDescription.KeyDown, txtObjectAddress.KeyDown, txtObjectName.KeyDown, txtAmount.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from AddCashBus for the given month, year and current user. Any exception
    ''' is shown rather than thrown.
    ''' </summary>
    Private Sub LoadListByMonthYear(ByVal intMM As Integer, ByVal intYY As Integer)
        Try
            Me.lsv.Items.Clear()
            ' In history view the list is left empty.
            If strHistory <> String.Empty Then
                Exit Sub
            End If
            Dim intID As Integer
            Dim lst As ArrayList = AddCashBus.ListByMonthYear(intMM, intYY, mUserID)
            For Each it As AddCashEntity In lst
                Dim mItem(5) As String
                mItem(0) = it.ID
                mItem(1) = it.Number & String.Empty
                mItem(2) = it.Date.ToString(LCommand.formatDate)
                mItem(3) = it.Description
                mItem(4) = mFormatNumber(it.Amount, 0)
                Dim lstvi As New ListViewItem(mItem)
                Me.lsv.Items.Add(lstvi)
                ' intID counts rows from 0, so rows 1, 3, 5 and so on get the AliceBlue banding.
                If intID Mod 2 <> 0 Then
                    lstvi.BackColor = Color.AliceBlue
                End If
                intID += 1
            Next
            If Me.lsv.Items.Count > 0 Then
                Me.lsv.Focus()
                ' Selecting the first row raises SelectedIndexChanged, which loads that record
                ' into the detail fields.
                Me.lsv.Items.Item(0).Selected = True
            End If
            Me.lblCount.Text = Me.lsv.Items.Count & " hoa don"
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the stored record into the detail fields. If no record exists for the ID, the fields
    ''' stay as they were.
    ''' </summary>
    Public Sub loadInfo(ByVal id As String)
        Try
            Dim it As AddCashEntity = AddCashBus.GetItemByKey(id)
            If it Is Nothing Then
                Exit Sub
            End If
            Me.txtNumber.Text = it.Number
            Me.dtpDate.Value = it.Date
            Me.txtDescription.Text = it.Description
            Me.txtDoccument.Text = it.Doccument
            Me.txtAmount.Text = it.Amount
            If it.StoreID <> String.Empty Then
                Me.lblStoreName_value.Text = StoreBus.GetItemByKey(it.StoreID).Name
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Although named for focus, this runs on list selection changes, and only in view mode, so it
    ''' cannot overwrite fields being edited.
    ''' </summary>
    Private Sub frmReceiverInvoice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        If strMode <> LCommandMode.see Then
            Exit Sub
        End If
        Dim lsv As ListView.SelectedListViewItemCollection
        Dim lsvItem As ListViewItem
        lsv = Me.lsv.SelectedItems
        Dim tItem As String = String.Empty
        ' Only the first selected item is used. SelectedIndexChanged also fires when the selection
        ' is cleared, and then tItem stays empty and the fields are cleared.
        For Each lsvItem In lsv
            tItem = lsvItem.SubItems(0).Text & String.Empty
            intRowEdit = lsvItem.Index
            Exit For
        Next
        If tItem <> String.Empty Then
            lagItem = tItem
            loadInfo(tItem)
        Else
            ClearInfo()
            txtDescription.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Enters add mode: fields are cleared and given a placeholder description, Edit becomes Save
    ''' and Exit becomes Cancel.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strMode = LCommandMode.add
        SetStatus(strMode)
        ClearInfo()
        'luu description
        txtDescription.Text = "Nhap tai day dien giai cho hoa don"
        'therm store
        If mStoreID <> String.Empty Then
            Me.lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
        End If
        dtpDate.Focus()
        ' set caption button
        mSetCaptionForButton(Me.btnEdit, strTitleSave, strMouseTipSave)
        mSetIconButton(Me.btnEdit, 2)
        Me.btnEdit.Enabled = True
        mSetCaptionForButton(Me.btnExit, strTitleCancel, strMouseTipCancel)
        mSetIconButton(Me.btnExit, 2)
        'set default value for txtNumber
        Me.txtNumber.Text = strNumber & IIf(strSign = String.Empty, String.Empty, strSign & "-") & Me.dtpDate.Value.ToString(LCommand.fomatMonthYear).Replace(LCommand.formatMonth, String.Empty) & AddCashBus.GetNewNumberAddCash(intM, intY, mStoreID)
    End Sub

    ''' <summary>
    ''' Acts as Edit in view mode and as Save in add or edit mode.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If strMode = LCommandMode.see Then
            ' Editing needs a date that is not closed and a record that belongs to this store.
            ' Records with an empty StoreID can be edited from any store.
            If lsv.Items.Count = 0 Then
                Exit Sub
            End If
            '-------------------
            Dim c As CloseDateEntity = CloseDateBus.GetItemByKey(Me.dtpDate.Value.Date)
            If c IsNot Nothing Then
                If c.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, LCommand.MessageCloseDate & c.Date.ToString(LCommand.formatDate) & LCommand.MessageIsClosed, mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            If lagItem <> String.Empty Then
                If (AddCashBus.GetItemByKey(lagItem).StoreID & String.Empty <> mStoreID) And (AddCashBus.GetItemByKey(lagItem).StoreID & String.Empty <> String.Empty) Then
                    mShowMessage(String.Empty, String.Empty, "You can't edit this bill, because it doesn't be of this store.", mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            strMode = LCommandMode.edit
            SetStatus(strMode)
            mSetCaptionForButton(Me.btnEdit, strTitleSave, strMouseTipSave)
            mSetIconButton(Me.btnEdit, 2)
            mSetCaptionForButton(Me.btnExit, strTitleCancel, strMouseTipCancel)
            mSetIconButton(Me.btnExit, 2)
            dtpDate.Focus()

        ElseIf (strMode = LCommandMode.add) Or (strMode = LCommandMode.edit) Then
            ' After a failed save the form stays in its editing mode, so the user can correct the
            ' data and try again.
            If beforUpdateInfo() Then
                updateInfo()
                If blnSaveFailed Then Exit Sub
                strMode = LCommandMode.see
                SetStatus(strMode)
                mSetCaptionForButton(Me.btnEdit, strTitleEdit, strMouseTipEdit)
                mSetIconButton(Me.btnEdit, 1)
                mSetCaptionForButton(Me.btnExit, strTitleExit, strMouseTipExit)
                mSetIconButton(Me.btnExit, 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In view mode this closes the form. Otherwise it cancels: it returns to view mode and reloads
    ''' the last selected record, discarding the edits.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If strMode.ToUpper = LCommandMode.see Then
            Me.Close()
        Else
            strMode = LCommandMode.see
            ClearInfo()
            SetStatus(strMode)
            loadInfo(lagItem)
            mSetCaptionForButton(Me.btnEdit, strTitleEdit, strMouseTipEdit)
            mSetIconButton(Me.btnEdit, 1)
            mSetCaptionForButton(Me.btnExit, strTitleExit, strMouseTipExit)
            mSetIconButton(Me.btnExit, 1)
        End If

    End Sub


    ''' <summary>
    ''' Applies the same closed-date and store checks as editing, then asks for confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then
            Exit Sub
        End If
        '-------------------
        Dim c As CloseDateEntity = CloseDateBus.GetItemByKey(Me.dtpDate.Value.Date)
        If c IsNot Nothing Then
            If c.IsClosed Then
                mShowMessage(String.Empty, String.Empty, LCommand.MessageCloseDate & c.Date.ToString(LCommand.formatDate) & LCommand.MessageIsClosed, mStrCaptionMessage)
                Exit Sub
            End If
        End If

        If lagItem <> String.Empty Then
            If (AddCashBus.GetItemByKey(lagItem).StoreID & String.Empty <> mStoreID) And (AddCashBus.GetItemByKey(lagItem).StoreID & String.Empty <> String.Empty) Then
                mShowMessage(String.Empty, String.Empty, "You can't delete this bill, because it doesn't be of this store.", mStrCaptionMessage)
                Exit Sub
            End If
        End If
        If mShowMessage(LCommand.hoiDeleteCustomer, LCommand.Delete, "Do you want to delete this invoice: " & Me.txtNumber.Text & " ?", mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            ' A soft delete: the record's status is set to DA_XOA rather than removing it. The row
            ' is then removed locally by index, without reloading the list.
            AddCashBus.UpdateStatus(lagItem, LEntityStatus.DA_XOA)
            lagItem = String.Empty
            If intRowEdit < Me.lsv.Items.Count Then
                Me.lsv.Items.RemoveAt(intRowEdit)
            End If
            If Me.lsv.Items.Count > 0 Then
                Me.lsv.Focus()
                Me.lsv.Items.Item(0).Selected = True
            End If
            Me.lblCount.Text = Me.lsv.Items.Count & " hoa don"
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        'To Print
        If lagItem = String.Empty Then Exit Sub
        printGrid()
    End Sub

    ''' <summary>
    ''' Opens the CASH_RECEIPT print form for the current record and date as an MDI child of this
    ''' form's parent.
    ''' </summary>
    Private Sub printGrid()
        Dim strTitle As String = "CASH_RECEIPT"
        Dim strName As String = "CASH_RECEIPT"
        Dim frmPrint As New frmPrintGeneral(strName, lagItem, strTitle, Me.dtpDate.Value.Date())
        frmPrint.MdiParent = Me.ParentForm
        mShowForm(frmPrint)
    End Sub


    ''' <summary>
    ''' Returns False only when dtpDate falls on a closed date; Exit Function leaves the default
    ''' False as the result.
    ''' </summary>
    Private Function beforUpdateInfo() As Boolean
        '-------------------
        Dim c As CloseDateEntity = CloseDateBus.GetItemByKey(Me.dtpDate.Value.Date)
        If c IsNot Nothing Then
            If c.IsClosed Then
                mShowMessage(String.Empty, String.Empty, LCommand.MessageCloseDate & c.Date.ToString(LCommand.formatDate) & LCommand.MessageCloseDate2, mStrCaptionMessage)
                Exit Function
            End If
        End If


        If strMode = LCommandMode.add Then
            ' A duplicate number in add mode is replaced with a freshly generated one and the save
            ' goes ahead, because True is still returned below.
            If AddCashBus.IsExistNumber(Me.txtNumber.Text, intM, intY, mStoreID) Then
                mShowMessage("Warning", "Error of saving", "Invoice number " + Me.txtNumber.Text + " was existed. Please enter a difference number", mStrCaptionMessage)
                Me.txtNumber.Text = strNumber & IIf(strSign = String.Empty, String.Empty, strSign & "-") & Me.dtpDate.Value.ToString(LCommand.fomatMonthYear).Replace(LCommand.formatMonth, String.Empty) & AddCashBus.GetNewNumberAddCash(intM, intY, mStoreID)
            End If
        End If
        ' An empty amount is saved as "0", so mGetNumBerSQL always gets a value.
        If Me.txtAmount.Text = String.Empty Then
            Me.txtAmount.Text = "0"
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sets blnSaveFailed when any step throws, so btnEdit_Click can stay in its editing mode.
    ''' </summary>
    Private Sub updateInfo()
        blnSaveFailed = False
        Try

            If strMode.ToUpper = LCommandMode.add Then
                Dim newAdd As New AddCashEntity
                With newAdd
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(Me.txtAmount.Text)
                    .Date = Me.dtpDate.Value.Date
                    .Description = Me.txtDescription.Text
                    .Doccument = Me.txtDoccument.Text
                    .Number = Me.txtNumber.Text
                    ' A new record is its own root; later edits carry this RootID forward to link
                    ' the versions.
                    .RootID = .ID
                    .Status = LEntityStatus.DANG_SU_DUNG
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .StoreID = mStoreID
                End With
                AddCashBus.AddNew(newAdd)
                ' The new row is built from the raw control texts (dtpDate.Text, unformatted
                ' amount), not the formats that LoadListByMonthYear uses.
                Dim dr(5) As String
                lagItem = newAdd.ID
                dr(0) = lagItem
                dr(1) = Me.txtNumber.Text
                dr(2) = Me.dtpDate.Text
                dr(3) = Me.txtDescription.Text
                dr(4) = Me.txtAmount.Text
                Dim lsvItem As New ListViewItem(dr)
                ' The new row is inserted at the top and becomes the current row for any later
                ' edit or delete.
                Me.lsv.Items.Insert(0, lsvItem)
                intRowEdit = 0
                Me.lblCount.Text = Me.lsv.Items.Count & " hoa don"
            ElseIf strMode.ToUpper = LCommandMode.edit Then
                ' Editing builds a new version: the loaded entity gets a fresh ID but keeps its
                ' RootID and StoreID.
                Dim OldEdit As AddCashEntity = AddCashBus.GetItemByKey(lagItem)
                With OldEdit
                    .RootID = OldEdit.RootID
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(Me.txtAmount.Text)
                    .Date = Me.dtpDate.Value.Date
                    .Description = Me.txtDescription.Text
                    .Doccument = Me.txtDoccument.Text
                    .Number = Me.txtNumber.Text
                    .Status = LEntityStatus.DANG_SU_DUNG
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .StoreID = OldEdit.StoreID & String.Empty
                End With
                ' The old ID is set to LICH_SU status before the new version is added, so only the
                ' new one remains in active use.
                AddCashBus.UpdateStatus(lagItem, LEntityStatus.LICH_SU)
                AddCashBus.AddNew(OldEdit)
                lagItem = OldEdit.ID
                If intRowEdit < Me.lsv.Items.Count Then

                    Dim lvi As ListViewItem = Me.lsv.Items.Item(intRowEdit)
                    ' The row's ID column is updated too, so a later selection loads the new
                    ' version rather than the historical one.
                    lvi.SubItems(0).Text = OldEdit.ID
                    lvi.SubItems(1).Text = Me.txtNumber.Text
                    lvi.SubItems(2).Text = Me.dtpDate.Text
                    lvi.SubItems(3).Text = Me.txtDescription.Text
                    lvi.SubItems(4).Text = Me.txtAmount.Text
                End If
            End If
        Catch ex As Exception
            blnSaveFailed = True
            mShowException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' The date pickers move focus forward on Enter or Down. Up is left to the picker itself.
    ''' </summary>
    Private Sub Ctr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDate.KeyDown, dtpThang.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Changing the month clears the selection and fields, updates intM and intY, and reloads the
    ''' list. SetStatus runs first, so the closed-month check sees the new month.
    ''' </summary>
    Private Sub dtpThang_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpThang.ValueChanged
        SetStatus(strMode)
        lagItem = String.Empty
        intM = Me.dtpThang.Value.Month
        intY = Me.dtpThang.Value.Year
        ClearInfo()
        LoadListByMonthYear(dtpThang.Value.Month, dtpThang.Value.Year)
    End Sub

    ''' <summary>
    ''' Fills txtObjectID's lookup list with the user's customers. Each entry shows the ID, the
    ''' search separator and the name, and keeps the ID as its value.
    ''' </summary>
    Private Sub LoadListCustomer()
        Try
            Dim lstCustomer As ArrayList = CustomerBus.GetListArrByUserID(mUserID)
            Dim lstMain, lstD As New ArrayList
            Dim item As CustomerEntity
            For Each item In lstCustomer
                Dim c As New ObjectForListBox(item.ID, item.ID & strTimKiem & item.Name)
                lstD.Add(c)
            Next
            Me.txtObjectID.ValueMember = LColumnName.ID
            Me.txtObjectID.DisplayMember = LColumnName.NAME
            Me.txtObjectID.SetArrSoucre = lstD
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Down and Up move focus only while the lookup list is closed, so the list can use them
    ''' itself. F4 opens the customer list and F5 reloads the lookup, both only outside view mode.
    ''' </summary>
    Private Sub txtObjectID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObjectID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Me.txtObjectID.blnShowList = False Then
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Me.txtObjectID.blnShowList = False Then
            SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strMode = LCommandMode.see Then Exit Sub
            Dim m As MenuEntity = MenuBus.GetItemByCommand(LCommand.CustomerList)
            Dim frm As New frmCustomerList(m.itemID)
            mShowFromDialog(frm)
            LoadListCustomer()
        ElseIf e.KeyCode = Keys.F5 Then
            If strMode = LCommandMode.see Then Exit Sub
            LoadListCustomer()
        End If
    End Sub

    
    ''' <summary>
    ''' Skipped while the lookup list is open or in view mode, so only a final choice made during
    ''' editing fills in the customer details.
    ''' </summary>
    Private Sub txtObjectID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.Validated
        Try
            If Me.txtObjectID.blnShowList Then
                Exit Sub
            End If
            If strMode = LCommandMode.see Then
                Exit Sub
            End If
            Dim strID As String = Me.txtObjectID.Text
            ChangeInfoCustomer(strID)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills in the name and address for a known customer. An unknown ID clears the ID box but
    ''' leaves the name and address unchanged.
    ''' </summary>
    Private Sub ChangeInfoCustomer(ByVal strID As String)
        Dim c As CustomerEntity = CustomerBus.GetItemByKey(strID)
        If c IsNot Nothing Then
            Me.txtObjectName.Text = c.Name
            Me.txtObjectAddress.Text = c.Address
        Else
            Me.txtObjectID.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Each shortcut goes through the matching button handler only when that button is enabled and
    ''' the mode fits, so shortcuts follow the same rules as the buttons.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If strMode = LCommandMode.see And Me.btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If strMode = LCommandMode.see And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If strMode = LCommandMode.see And Me.btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If strMode = LCommandMode.see And Me.btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Save and Cancel shortcuts work only outside view mode, where btnEdit is Save and btnExit is
    ''' Cancel.
    ''' </summary>
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Not strMode = LCommandMode.see And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not strMode = LCommandMode.see And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If strMode = LCommandMode.see And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' In add mode, a closed date is moved forward one day and focus returns to the picker. The
    ''' number is then rebuilt so its month-year part matches the date. Only one day is added, and
    ''' the new date is not checked again here.
    ''' </summary>
    Private Sub txtDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Validated
        If strMode = LCommandMode.add Then
            '-------------------
            Dim c As CloseDateEntity = CloseDateBus.GetItemByKey(Me.dtpDate.Value.Date)
            If c IsNot Nothing Then
                If c.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, LCommand.MessageCloseDate & c.Date.ToString(LCommand.formatDate) & LCommand.MessageValidDate, mStrCaptionMessage)
                    Me.dtpDate.Value = Me.dtpDate.Value.AddDays(1)
                    dtpDate.Focus()
                End If
            End If
            Me.txtNumber.Text = strNumber & IIf(strSign = String.Empty, String.Empty, strSign & "-") & Me.dtpDate.Value.ToString(LCommand.fomatMonthYear).Replace(LCommand.formatMonth, String.Empty) & AddCashBus.GetNewNumberAddCash(intM, intY, mStoreID)
        End If
    End Sub
End Class
