' Windows form for keeping a month's list of vendor debit entries, each with a number, date,
' vendor, document, description, amount, expense item and store. The list is filled per month, and
' selecting a row loads that record into the detail fields. strTask holds one of three mode values
' (browse, add, edit), which drive which fields are editable and what btnEdit and btnExit do. In
' browse mode btnEdit starts an edit and btnExit closes the form. In add or edit mode btnEdit
' validates and saves, and btnExit cancels. An edit saves a new record under a new ID and gives
' the old one the LICH_SU status, so strItemID and the list row must follow the new ID.
Imports EntityTier
Imports BussinessTier
Imports SMmodule

Public Class frmAddDebitVendor
    ''' <summary>
    ''' Current mode. This starting value is the browse mode: SetEnableControls makes the fields
    ''' read-only for it, and btnExit closes the form only in this mode.
    ''' </summary>
    Private strTask As String = g.ax(736423642)
    ''' <summary>
    ''' ID of the record shown in the detail fields. It is set on selection, replaced by the new ID
    ''' after a save, and cleared on month change or delete.
    ''' </summary>
    Private strItemID As String = String.Empty
    ''' <summary>
    ''' Set by SaveDeptInfo when the bus throws, so btnEdit_Click stays in add or edit mode and the
    ''' user can retry.
    ''' </summary>
    Private blnSaveFailed As Boolean
    Private strNewHeader As String = g.ax(736427110)
    ''' <summary>
    ''' Store sign inserted into new numbers; it stays empty unless the config check in Load
    ''' matches.
    ''' </summary>
    Private strNewNumber As String = String.Empty
    Private strNewDesc As String = g.ax(736423617)
    Private strEditHeader As String = g.ax(736423600)
    Private strDeleteHeader As String = g.ax(736423596)
    Private strCancelHeader As String = g.ax(736423579)
    Private strExitHeader As String = g.ax(736423575)
    Private strAddHeader As String = g.ax(736423556)
    Private strApHeader As String = g.ax(736422256)
    Private strApDesc As String = g.ax(736422245)
    ''' <summary>
    ''' A non-empty value turns the form into a read-only history view: FormValidate leaves the list
    ''' empty and SetEnableControls disables everything but btnExit.
    ''' </summary>
    Public strHistory As String = String.Empty
    ''' <summary>
    ''' Index in lsv of the selected row, used to update or remove that row without searching by ID.
    ''' </summary>
    Private selectedPos As Integer
    ''' <summary>
    ''' Month and year of the list, kept in step with dtpThang by its ValueChanged handler;
    ''' numbering and duplicate checks use these, not dtpDate.
    ''' </summary>
    Public year As Integer = SMmodule.mDateWorking.Year
    Public month As Integer = SMmodule.mDateWorking.Month
    Private strBnDocPayDetail As String = g.ax(736422227)
    ''' <summary>
    ''' Background colours that mark fields as read-only (browse) or editable (add, edit).
    ''' </summary>
    Private cReadOnlyColor As Color = Color.WhiteSmoke
    Private cEnableColor As Color = Color.White
    ''' <summary>
    ''' Key passed by the second constructor; SetEnableControls hands it to
    ''' mSetButtonContainerEnableChanged for the detail panel's buttons. With the parameterless
    ''' constructor it stays Nothing.
    ''' </summary>
    Private strDebtCreditID As String
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SMmodule.mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Same setup as the parameterless constructor, plus storing the key that SetEnableControls
    ''' later uses for button enabling.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SMmodule.mCloseOnEscape(Me)
        Me.strDebtCreditID = _itemID
    End Sub
    ''' <summary>
    ''' Load order matters: the vendor and expense lists are filled before dtpThang is set, because
    ''' setting it can raise ValueChanged, which clears and reloads the fields.
    ''' </summary>
    Private Sub frmAddDebitVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Only when this config value matches does the store's Sign become part of new
            ' numbers. `& String.Empty` turns a Nothing value or sign into "" so the comparison
            ' cannot fail on Nothing.
            If ConfigBus.GetItemByKey(g.ax(736421691)).Value & String.Empty = g.ax(736422086) Then
                strNewNumber = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                strNewNumber = String.Empty
            End If
        End If
        loaddatatoCbo()
        LoadExpenseItem()
        ' The list always starts on the first day of the working month. The explicit FormValidate
        ' call also fills the list when the value did not change and ValueChanged did not fire.
        dtpThang.Value = New Date(year, month, 1)
        FormValidate(month, year)
        ' The shortcut menu stays attached as the form's context menu but is hidden and fully
        ' transparent. The mnuShortKey handlers below repeat each button's mode and enabled
        ' checks.
        cMenuShortKey.Visible = False
        ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub
    ''' <summary>
    ''' Clears every detail field and resets the date to the default for the selected month and
    ''' year. It is called before new numbers are written, so it must not run after them.
    ''' </summary>
    Private Sub btnCancel_Click()
        txtObjectAddress.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtDoccument.Text = String.Empty
        txtDescription.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtAmount.Text = String.Empty
        dtpDate.Value = CDate(mStrDefaultDateByMonthYear(month, year))
        cboExpense.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Applies mode-dependent editability. Later steps override earlier ones: the panel rule, then
    ''' history mode, then a closed book for dtpThang's month. A closed month therefore disables
    ''' add, delete and edit even in browse mode.
    ''' </summary>
    Private Sub SetEnableControls(ByVal e As String)
        ' Browse mode makes every field read-only, enables the list's month picker and all action
        ' buttons, and disables the expense combo.
        If e.ToUpper = g.ax(736423642) Then
            txtObjectAddress.ReadOnly = True
            txtObjectID.ReadOnly = True
            txtObjectName.ReadOnly = True
            txtDoccument.ReadOnly = True
            txtDescription.ReadOnly = True
            txtNumber.ReadOnly = True
            txtAmount.ReadOnly = True
            dtpDate.Enabled = False
            dtpThang.Enabled = True
            btnPrint.Enabled = True
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True
            txtObjectAddress.BackColor = cReadOnlyColor
            txtObjectName.BackColor = cReadOnlyColor
            txtDoccument.BackColor = cReadOnlyColor
            txtDescription.BackColor = cReadOnlyColor
            txtNumber.BackColor = cReadOnlyColor
            txtAmount.BackColor = cReadOnlyColor
            txtObjectID.BackColor = cReadOnlyColor
            cboExpense.Enabled = False
        ElseIf e.ToUpper = g.ax(736421666) Then
            txtObjectAddress.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtAmount.ReadOnly = False
            dtpDate.Enabled = True
            dtpThang.Enabled = False
            btnPrint.Enabled = False
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            txtObjectAddress.BackColor = cEnableColor
            txtObjectName.BackColor = cEnableColor
            txtDoccument.BackColor = cEnableColor
            txtDescription.BackColor = cEnableColor
            txtAmount.BackColor = cEnableColor
            txtObjectID.BackColor = cEnableColor
            cboExpense.Enabled = True
        ElseIf e.ToUpper = g.ax(736421660) Then
            txtObjectAddress.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtAmount.ReadOnly = False
            dtpDate.Enabled = True
            dtpThang.Enabled = False
            btnPrint.Enabled = False
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            txtObjectAddress.BackColor = cEnableColor
            txtObjectName.BackColor = cEnableColor
            txtDoccument.BackColor = cEnableColor
            txtDescription.BackColor = cEnableColor
            txtAmount.BackColor = cEnableColor
            txtObjectID.BackColor = cEnableColor
            cboExpense.Enabled = True
        End If
        ' Runs after the mode branches so its enabling rule for the detail panel wins over theirs.
        mSetButtonContainerEnableChanged(Me.panDetail, strDebtCreditID)
        ' History view overrides every mode: only btnExit stays usable and the list is emptied.
        If strHistory <> String.Empty Then
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = False
            btnExit.Enabled = True
            btnPrint.Enabled = False
            dtpThang.Enabled = False
            lsv.Items.Clear()
        End If
        ' A close-book entry for the list's month with a true Status blocks add, delete and edit.
        ' A missing entry changes nothing.
        Dim dateCloseBook As Date = dtpThang.Value
        If CloseBookBus.GetItemByKey(dateCloseBook.Month, dtpThang.Value.Year) Is Nothing Then
        ElseIf CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year).Status Then
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back through the tab order. The key press
    ''' is suppressed so the text box does not also act on it.
    ''' </summary>
    Private Sub txtNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown, txtDoccument.KeyDown, txtDescription.KeyDown, txtObjectAddress.KeyDown, txtObjectName.KeyDown, txtAmount.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds lsv for the given month from AddDebitVendorBus, limited to mUserID, and selects the
    ''' first row, which loads that record through lsv_SelectedIndexChanged.
    ''' </summary>
    Private Sub FormValidate(ByVal Month As Integer, ByVal Year As Integer)
        Dim ls As ArrayList
        Dim pos As Integer
        Try
            lsv.Items.Clear()
            ' In history view the list stays empty, because it was already cleared above.
            If strHistory <> String.Empty Then
                Exit Sub
            End If
            ' Columns are filled in this order: ID (column 0, read back as the key), number, date
            ' as dd/MM/yyyy, vendor name, description, amount formatted with 0 decimals, and
            ' addCol.
            ls = AddDebitVendorBus.ListByMonthYear(Month, Year, mUserID)
            For Each aDebtCredit As AddDebitVendorEntity In ls
                Dim strPayDetailInfo(7) As String
                strPayDetailInfo(0) = aDebtCredit.ID
                strPayDetailInfo(1) = aDebtCredit.Number & String.Empty
                strPayDetailInfo(2) = aDebtCredit.Date.ToString("dd/MM/yyyy")
                strPayDetailInfo(3) = aDebtCredit.ObjectName
                strPayDetailInfo(4) = aDebtCredit.Description
                strPayDetailInfo(5) = mFormatNumber(CDbl(aDebtCredit.Amount), 0)
                strPayDetailInfo(6) = aDebtCredit.addCol
                Dim item As New ListViewItem(strPayDetailInfo)
                lsv.Items.Add(item)
                ' Striping uses the running index: rows 0, 2, 4 keep the default colour and rows
                ' 1, 3, 5 get AliceBlue.
                If pos Mod 2 <> 0 Then item.BackColor = Color.AliceBlue
                pos += 1
            Next
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & g.ax(736421655)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies one stored record into the detail fields. Any bus exception is shown instead of being
    ''' rethrown.
    ''' </summary>
    Public Sub loadInfo(ByVal id As String)
        Try
            Dim debtCredit As AddDebitVendorEntity = AddDebitVendorBus.GetItemByKey(id)
            ' An unknown ID leaves the fields exactly as they were.
            If debtCredit Is Nothing Then Exit Sub
            txtNumber.Text = debtCredit.Number
            dtpDate.Value = debtCredit.Date
            txtObjectName.Text = debtCredit.ObjectName
            txtObjectAddress.Text = debtCredit.ObjectAddress
            txtDescription.Text = debtCredit.Description
            txtDoccument.Text = debtCredit.Doccument
            txtAmount.Text = CStr(debtCredit.Amount)
            txtObjectID.Text = debtCredit.VendorID
            ' The store label changes only for records that carry a store; in VB a Nothing StoreID
            ' also compares equal to "".
            If debtCredit.StoreID <> String.Empty Then
                Me.lblStoreName_value.Text = StoreBus.GetItemByKey(debtCredit.StoreID).Name
            End If
            cboExpense.SelectedValue = debtCredit.ExpenseID
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Turns a row selection into the current record: it sets strItemID and selectedPos and loads
    ''' the fields.
    ''' </summary>
    Private Sub lsv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        ' Outside browse mode, selection changes are ignored so that moving in the list during add
        ' or edit does not overwrite the unsaved fields.
        If Me.strTask <> g.ax(736423642) Then Exit Sub
        Dim selectedItems As ListView.SelectedListViewItemCollection = lsv.SelectedItems
        Dim itemID As String = String.Empty
        ' Only the first selected row is used.
        For Each itm As ListViewItem In selectedItems
            itemID = itm.SubItems(0).Text & String.Empty
            Me.selectedPos = itm.Index
            Exit For
        Next
        If itemID <> String.Empty Then
            Me.strItemID = itemID
            loadInfo(itemID)
        End If
    End Sub
    ''' <summary>
    ''' Switches to add mode: it enables the fields, clears them, then turns btnEdit into the save
    ''' button and btnExit into the cancel button.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strTask = g.ax(736421666)
        SetEnableControls(Me.strTask)
        btnCancel_Click()
        dtpDate.Focus()
        SMmodule.mSetCaptionForButton(btnEdit, strDeleteHeader, strCancelHeader)
        SMmodule.mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        SMmodule.mSetCaptionForButton(btnExit, strApHeader, strApDesc)
        SMmodule.mSetIconButton(btnExit, 2)
        ' New number = header, then the store sign plus a separator when a sign is set, then
        ' dtpDate in a fixed format with one substring removed, then the next number from the bus.
        ' With no sign, the middle part is empty.
        txtNumber.Text = strNewHeader & IIf(strNewNumber = String.Empty, String.Empty, strNewNumber & g.ax(736421853)) & dtpDate.Value.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & AddDebitVendorBus.GetNewNumberAddDebitVendor(month, year, SMmodule.mStoreID)
    End Sub
    ''' <summary>
    ''' Serves two roles. In browse mode it checks whether the selected record may be edited and
    ''' switches to edit mode. In add or edit mode it validates, saves and returns to browse mode.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If strTask = g.ax(736423642) Then
            If lsv.Items.Count = 0 Then Exit Sub
            ' Editing is refused when dtpDate, which shows the selected record's date, falls on a
            ' closed date.
            Dim closeDbt As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not closeDbt Is Nothing Then
                If closeDbt.IsClosed Then
                    SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421817) & closeDbt.Date.ToString(g.ax(736422815)) & g.ax(736421813), SMmodule.mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            If Me.strItemID <> String.Empty Then
                ' Blocks records that belong to another store. Example: record store "A" with
                ' current store "B" is refused, while a record with store "A" or no store passes.
                If Not (AddDebitVendorBus.GetItemByKey(strItemID).StoreID & String.Empty = mStoreID) And Not (AddDebitVendorBus.GetItemByKey(strItemID).StoreID & String.Empty = String.Empty) Then
                    SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421458), SMmodule.mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            ' An entry already apportioned to purchases is not edited: the user is told why.
            If Payment_impdtBus.IsExistPayment(strItemID) Then
                SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736427902), SMmodule.mStrCaptionMessage)
                Exit Sub
            End If
            ' Passing every check switches to edit mode with the same button swaps as add.
            strTask = g.ax(736421660)
            SetEnableControls(Me.strTask)
            SMmodule.mSetCaptionForButton(btnEdit, strDeleteHeader, strCancelHeader)
            SMmodule.mSetIconButton(btnEdit, 2)
            SMmodule.mSetCaptionForButton(btnExit, strApHeader, strApDesc)
            SMmodule.mSetIconButton(btnExit, 2)
            dtpDate.Focus()
        ElseIf (strTask = g.ax(736421666) Or strTask = g.ax(736421660)) AndAlso FormValidation() Then
            SaveDeptInfo()
            ' A failed save keeps the current mode and fields so the user can correct and retry.
            If blnSaveFailed Then Exit Sub
            strTask = g.ax(736423642)
            SetEnableControls(Me.strTask)
            SMmodule.mSetCaptionForButton(btnEdit, strNewDesc, strEditHeader)
            SMmodule.mSetIconButton(btnEdit, 1)
            SMmodule.mSetCaptionForButton(btnExit, strExitHeader, strAddHeader)
            SMmodule.mSetIconButton(btnExit, 1)
        End If
    End Sub
    ''' <summary>
    ''' In browse mode it closes the form. Otherwise it cancels the add or edit and restores the
    ''' selected record's saved values.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If strTask.ToUpper = g.ax(736423642) Then
            Me.Close()
        Else
            strTask = g.ax(736423642)
            btnCancel_Click()
            SetEnableControls(Me.strTask)
            ' Reloads the record that was selected before the add or edit began, so fields cleared
            ' by btnCancel_Click show stored data again.
            loadInfo(strItemID)
            SMmodule.mSetCaptionForButton(btnEdit, strNewDesc, strEditHeader)
            SMmodule.mSetIconButton(btnEdit, 1)
            SMmodule.mSetCaptionForButton(btnExit, strExitHeader, strAddHeader)
            SMmodule.mSetIconButton(btnExit, 1)
        End If
    End Sub
    ''' <summary>
    ''' Applies the same closed-date and store checks as editing, then asks for confirmation before
    ''' changing the record's status.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then Exit Sub
        Dim debtCredit As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not debtCredit Is Nothing Then
            If debtCredit.IsClosed Then
                SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421817) & debtCredit.Date.ToString(g.ax(736422815)) & g.ax(736421813), SMmodule.mStrCaptionMessage)
                Exit Sub
            End If
        End If
        If Me.strItemID <> String.Empty Then
            If Not (AddDebitVendorBus.GetItemByKey(strItemID).StoreID & String.Empty = mStoreID) And Not (AddDebitVendorBus.GetItemByKey(strItemID).StoreID & String.Empty = String.Empty) Then
                SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421595), SMmodule.mStrCaptionMessage)
                Exit Sub
            End If
        End If
        ' Only a Yes answer proceeds; the confirmation text includes the number being deleted.
        If SMmodule.mShowMessage(g.ax(736420196), g.ax(736420190), g.ax(736420170) & txtNumber.Text & g.ax(736420345), SMmodule.mStrCaptionMessage) = DialogResult.Yes Then
            btnCancel_Click()
            ' The record is given the DA_XOA status through UpdateStatus, and strItemID is cleared
            ' so printing and later actions do not target it.
            AddDebitVendorBus.UpdateStatus(strItemID, LEntityStatus.DA_XOA)
            strItemID = String.Empty

            ' The guard covers a selectedPos beyond the current rows. Example: with 3 rows and
            ' selectedPos 5, nothing is removed.
            If selectedPos < lsv.Items.Count Then
                lsv.Items.RemoveAt(selectedPos)
            End If

            If lsv.Items.Count > 0 Then
                lsv.Focus()
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & g.ax(736421655)
        End If
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If strItemID <> String.Empty Then
            PrintReport()
        End If
    End Sub
    ''' <summary>
    ''' Opens the general print form as an MDI child for the current record and its date; the header
    ''' and the parameter are the same value.
    ''' </summary>
    Private Sub PrintReport()
        Dim strHeader As String = g.ax(736427965)
        Dim strParam As String = g.ax(736427965)
        Dim frm As New frmPrintGeneral(strHeader, strItemID, strParam, dtpDate.Value.Date)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub
    ''' <summary>
    ''' Checks run in order and the first failure stops with a message: closed date, vendor
    ''' required, date inside the list month. A duplicate number in add mode does not fail; the
    ''' number is replaced and the save continues.
    ''' </summary>
    Private Function FormValidation() As Boolean
        Dim closeDbt As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not closeDbt Is Nothing Then
            If closeDbt.IsClosed Then
                SMmodule.mShowMessage(String.Empty, String.Empty, g.ax(736421817) & closeDbt.Date.ToString(g.ax(736422815)) & g.ax(736420335), SMmodule.mStrCaptionMessage)
                Return False
            End If
        End If
        ' An empty vendor ID is rejected. txtObjectID_Validated also empties IDs that match no
        ' vendor, so unknown vendors end here too.
        If txtObjectID.Text = String.Empty Then
            SMmodule.mShowMessage(g.ax(736420196), g.ax(736420445), g.ax(736427938), SMmodule.mStrCaptionMessage)
            txtObjectID.Focus()
            Return False
        End If
        ' The entry date must lie in the month shown by dtpThang. Example: list month 3 with an
        ' entry dated in month 4 is rejected.
        If dtpDate.Value.Month <> dtpThang.Value.Month Or dtpDate.Value.Year <> dtpThang.Value.Year Then
            SMmodule.mShowMessage(g.ax(736420196), g.ax(736420445), g.ax(736427363), SMmodule.mStrCaptionMessage)
            dtpDate.Focus()
            Return False
        End If
        ' The duplicate check uses the list's month and year; on a clash the user is told and a
        ' fresh number from the header, sign and bus is written before saving.
        If strTask = g.ax(736421666) AndAlso AddDebitVendorBus.IsExistNumber(txtNumber.Text, month, year, SMmodule.mStoreID) Then
            SMmodule.mShowMessage(g.ax(736419960), g.ax(736419948), g.ax(736419943) & txtNumber.Text & g.ax(736419910), SMmodule.mStrCaptionMessage)
            txtNumber.Text = strNewHeader & IIf(strNewNumber = String.Empty, String.Empty, strNewNumber & g.ax(736421853)) & AddDebitVendorBus.GetNewNumberAddDebitVendor(month, year, SMmodule.mStoreID)
        End If
        ' An empty amount gets a default text so the number conversion in SaveDeptInfo has input.
        If txtAmount.Text = String.Empty Then
            txtAmount.Text = g.ax(736420043)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Writes the form to storage according to strTask and mirrors the result in lsv. Any exception
    ''' sets blnSaveFailed and is shown rather than rethrown.
    ''' </summary>
    Private Sub SaveDeptInfo()
        blnSaveFailed = False
        Try
            If strTask.ToUpper = g.ax(736421666) Then
                Dim newDebtCredit As New AddDebitVendorEntity
                With newDebtCredit
                    ' A new record gets a fresh ID and uses it as its RootID, so it starts its own
                    ' chain; edits later keep that RootID under new IDs.
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = txtDescription.Text
                    .Doccument = txtDoccument.Text
                    .Number = txtNumber.Text
                    .RootID = .ID
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .VendorID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = SMmodule.mStoreID
                    .ExpenseID = cboExpense.SelectedValue & String.Empty ' Chú ý
                End With
                AddDebitVendorBus.AddNew(newDebtCredit)
                ' The record is read back after AddNew to get addCol, which is filled by the bus
                ' side, for the list row.
                newDebtCredit = AddDebitVendorBus.GetItemByKey(newDebtCredit.ID)
                Dim AddDebitVendorInfo(7) As String
                strItemID = newDebtCredit.ID
                AddDebitVendorInfo(0) = strItemID
                AddDebitVendorInfo(1) = txtNumber.Text
                AddDebitVendorInfo(2) = dtpDate.Text
                AddDebitVendorInfo(3) = txtObjectName.Text
                AddDebitVendorInfo(4) = txtDescription.Text
                AddDebitVendorInfo(5) = txtAmount.Text
                AddDebitVendorInfo(6) = newDebtCredit.addCol
                Dim item As New ListViewItem(AddDebitVendorInfo)
                ' The new row goes to the top of the list and becomes the selected position; its
                ' amount column shows the amount text as typed.
                lsv.Items.Insert(0, item)
                selectedPos = 0
                lblCount.Text = lsv.Items.Count & g.ax(736421655)
            ElseIf strTask.ToUpper = g.ax(736421660) Then
                ' An edit stores a new version rather than changing the old one: the loaded entity
                ' gets a new ID, keeps its RootID and store, and takes the field values.
                Dim CurrentDebt As AddDebitVendorEntity = AddDebitVendorBus.GetItemByKey(strItemID)
                With CurrentDebt
                    .RootID = .RootID
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = txtDescription.Text
                    .Doccument = txtDoccument.Text
                    .Number = txtNumber.Text
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .VendorID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = CurrentDebt.StoreID & String.Empty
                    .ExpenseID = cboExpense.SelectedValue & String.Empty ' Chú ý
                End With
                ' The old ID gets the LICH_SU status before the new version is added, and
                ' strItemID then moves to the new ID so later actions use it.
                AddDebitVendorBus.UpdateStatus(strItemID, LEntityStatus.LICH_SU)
                AddDebitVendorBus.AddNew(CurrentDebt)
                strItemID = CurrentDebt.ID
                ' The selected row is updated in place, including its ID column, so later
                ' selections read the new ID.
                If selectedPos < lsv.Items.Count Then
                    Dim itm As ListViewItem = lsv.Items(selectedPos)
                    itm.SubItems(0).Text = CurrentDebt.ID
                    itm.SubItems(1).Text = txtNumber.Text
                    itm.SubItems(2).Text = dtpDate.Text
                    itm.SubItems(3).Text = txtObjectName.Text
                    itm.SubItems(4).Text = txtDescription.Text
                    itm.SubItems(5).Text = txtAmount.Text
                    itm.SubItems(6).Text = CurrentDebt.addCol
                End If
            End If
        Catch ex As Exception
            ' Set before the message so btnEdit_Click can tell that nothing was saved.
            blnSaveFailed = True
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down on either date picker move focus forward; Up is left to the picker.
    ''' </summary>
    Private Sub dtpDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpThang.KeyDown, dtpDate.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Changing the list month re-applies the mode and close-book rules, drops the current record,
    ''' syncs month and year, clears the fields and reloads the list.
    ''' </summary>
    Private Sub dtpThang_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpThang.ValueChanged
        SetEnableControls(strTask)
        strItemID = String.Empty
        month = dtpThang.Value.Month
        year = dtpThang.Value.Year
        btnCancel_Click()
        FormValidate(dtpThang.Value.Month, dtpThang.Value.Year)
    End Sub
    ''' <summary>
    ''' Fills the vendor picker with the vendors available to mUserID: each entry has the vendor ID
    ''' as its value and the ID, a separator and the name as its display text.
    ''' </summary>
    Private Sub loaddatatoCbo()
        Dim aryobj1, aryobj As ArrayList
        Try
            Dim arlvendor As ArrayList = VendorBus.GetListArrByUserID(mUserID)
            aryobj = New ArrayList
            aryobj1 = New ArrayList
            For Each objVendor As VendorEntity In arlvendor
                Dim obj As New UserCtr.ObjectForListBox(objVendor.ID, objVendor.ID & strBnDocPayDetail & objVendor.Name)
                aryobj1.Add(obj)
            Next
            Me.txtObjectID.ValueMember = g.ax(736420035)
            Me.txtObjectID.DisplayMember = g.ax(736420021)
            Me.txtObjectID.SetArrSoucre = aryobj1
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Up and Down move focus only while the vendor drop list is closed, so the arrows can move
    ''' inside an open list. F4 and F5 work only outside browse mode.
    ''' </summary>
    Private Sub txtObjectID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObjectID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Not txtObjectID.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Not txtObjectID.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strTask = g.ax(736423642) Then Exit Sub
            Dim itemcmd As MenuEntity = MenuBus.GetItemByCommand(g.ax(736427627))
            Dim frmAdd As New frmVendorList(itemcmd.itemID)
            mShowFromDialog(frmAdd)
            loaddatatoCbo()
        ElseIf e.KeyCode = Keys.F5 Then
            If strTask = g.ax(736423642) Then Exit Sub
            loaddatatoCbo()
        End If
    End Sub
    ''' <summary>
    ''' Outside browse mode and with the drop list closed, leaving the vendor field fills the
    ''' vendor's name and address.
    ''' </summary>
    Private Sub txtObjectID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.Validated
        Try
            If txtObjectID.blnShowList Then Exit Sub
            If strTask = g.ax(736423642) Then Exit Sub
            LoadVendor(txtObjectID.Text)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub LoadVendor(ByVal ObjectID As String)
        Dim TplEntity As VendorEntity = VendorBus.GetItemByKey(ObjectID)
        If Not TplEntity Is Nothing Then
            txtObjectName.Text = TplEntity.Name
            txtObjectAddress.Text = TplEntity.Address
        Else
            ' An ID that matches no vendor is cleared, which makes FormValidation stop the save.
            txtObjectID.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Each shortcut handler below calls its button only when the button is enabled and the mode
    ''' matches: add, edit, delete, print and exit in browse mode, save and cancel outside it.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If Me.strTask = g.ax(736423642) And Me.btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If Me.strTask = g.ax(736423642) And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If Me.strTask = g.ax(736423642) And Me.btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If Me.strTask = g.ax(736423642) And Me.btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Save calls btnEdit_Click, which saves when not in browse mode.
        If Not (Me.strTask = g.ax(736423642)) And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not (Me.strTask = g.ax(736423642)) And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If Me.strTask = g.ax(736423642) And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Only in add mode, a date that falls on a closed date is refused on leaving the picker.
    ''' </summary>
    Private Sub dtpDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Validated
        If Me.strTask = g.ax(736421666) Then
            Dim infor As CloseDateEntity
            infor = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not infor Is Nothing Then
                If infor.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421817) & infor.Date.ToString(g.ax(736422815)) & g.ax(736419983), SMmodule.mStrCaptionMessage)
                    ' The date moves forward one day and focus returns to the picker, so the check
                    ' runs again when focus leaves it next time.
                    dtpDate.Value = dtpDate.Value.AddDays(1)
                    dtpDate.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the apportion dialog for the current amount and record, then re-reads the record and
    ''' refreshes its row so addCol reflects any change.
    ''' </summary>
    Private Sub btnApportion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApportion.Click
        Dim frm As New frmApportionFromPayment(SMmodule.mGetNumberDouble(txtAmount.Text), strItemID, LoadFrom.Add, String.Empty)
        SMmodule.mShowFromDialog(frm)

        Dim debt As AddDebitVendorEntity
        debt = AddDebitVendorBus.GetItemByKey(strItemID)
        ' The same bounds guard as in delete and save protects against a selectedPos outside the
        ' list.
        If selectedPos < lsv.Items.Count Then
            Dim itm As ListViewItem = lsv.Items(selectedPos)
            itm.SubItems(0).Text = debt.ID
            itm.SubItems(1).Text = txtNumber.Text
            itm.SubItems(2).Text = dtpDate.Text
            itm.SubItems(3).Text = txtObjectName.Text
            itm.SubItems(4).Text = txtDescription.Text
            itm.SubItems(5).Text = txtAmount.Text
            itm.SubItems(6).Text = debt.addCol
        End If
    End Sub
    ''' <summary>
    ''' Binds the expense combo to every expense item with nothing preselected. With an empty list
    ''' the combo keeps no data source.
    ''' </summary>
    Private Sub LoadExpenseItem()
        Dim expArr As ArrayList = ExpenseBus.GetListArr()
        If expArr.Count > 0 Then
            cboExpense.DataSource = expArr
            cboExpense.DisplayMember = g.ax(736427615)
            cboExpense.ValueMember = g.ax(736422635)
            cboExpense.SelectedIndex = -1
        End If
    End Sub
    Private Sub cboExpense_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboExpense.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Makes ID the current record and selects every row whose first column equals it. In browse
    ''' mode the selection loads the record through lsv_SelectedIndexChanged.
    ''' </summary>
    Public Sub SelectListViewItem(ByVal ID As String)
        Me.strItemID = ID
        For Each item As ListViewItem In Me.lsv.Items
            If item.SubItems(0).Text = ID Then
                Me.lsv.Focus()
                item.Selected = True
            End If
        Next
    End Sub
End Class
