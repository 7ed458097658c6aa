' Maintains employee records in one window. A search combo and text box fill a two-column list of
' ID and name, and picking a row loads all eight detail fields from the business layer. A string
' state in _strStateOfForm drives the form: it starts locked, Add or Edit unlock the fields, and
' the Edit and Exit buttons are relabelled to act as Save and Cancel until the state returns to
' locked. Saving validates with checkError, writes through AddOrUpdate and updates the list in
' place rather than running the search again.
Imports DMA.UserCtr
Imports EntityTier.EmployeeEntity
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule

''' <summary>
''' The form's mode is held as a string compared against LockForm, UnLockFormAdd and UnLockFormEdit.
''' Handlers check it before acting, so list selection, searching and shortcut keys behave
''' differently while a record is being typed.
''' </summary>
Public Class frmEmployeeList

    ''' <summary>
    ''' Starts locked, so the form opens read-only and list selection loads details straight away.
    ''' </summary>
    Private _strStateOfForm As String = LockForm
    ''' <summary>
    ''' ID of the row whose details were last loaded or added. Cancel reloads this record, and an
    ''' empty value leaves the detail fields cleared.
    ''' </summary>
    Private _strIDTmp As String = String.Empty
    ''' <summary>
    ''' Index in lsvEmployeeList of that same row. Delete removes this row, Update rewrites its
    ''' name, and Cancel reselects it.
    ''' </summary>
    Private _iIndexListViewTmp As Integer
    ''' <summary>
    ''' Each caption pair is passed together to mSetCaptionForButton when the Edit and Exit buttons
    ''' switch between their normal and Save/Cancel roles.
    ''' </summary>
    Private _strCaptionEdit1 As String = "Sửa"
    Private _strCaptionEdit2 As String = "Sửa"
    Private _strCaptionSave1 As String = "Lưu"
    Private _strCaptionSave2 As String = "Lưu"
    Private _strCaptionExit1 As String = "Thoát"
    Private _strCaptionExit2 As String = "Thoát"
    Private _strCaptionCancel1 As String = "Huỷ"
    Private _strCaptionCancel2 As String = "Huỷ"
    ''' <summary>
    ''' Read-only fields are tinted WhiteSmoke and editable ones White, so the current mode is
    ''' visible at a glance.
    ''' </summary>
    Private _backColorReadOnly As System.Drawing.Color = Color.WhiteSmoke
    Private _backColorReadWrite As System.Drawing.Color = Color.White
    Private Denied As New System.Collections.ArrayList
    Private _ischeck As Boolean = False
    ''' <summary>
    ''' Search options built by loadListColumn and bound to cboSearch. Their value members are what
    ''' SearchByText switches on.
    ''' </summary>
    Private _arrColumn As New System.Collections.ArrayList
    ''' <summary>
    ''' Set to False while cboSearch is being filled and to True once loading is finished.
    ''' </summary>
    Private _isInit As Boolean = False
    Private _itemID As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' _itemID is stored for the rights calls made in Load and in InitList. The parameterless
    ''' constructor leaves it Nothing.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        '
        InitializeComponent()
        'Add any initialization after the InitializeComponent() calls
        mCloseOnEscape(Me)
        Me._itemID = _itemID
    End Sub

    ''' <summary>
    ''' The order matters here. The search columns must be in cboSearch before SearchByText reads
    ''' SelectedValue, and the first search uses whatever txtSearch holds, normally empty, to fill
    ''' the list before the form is locked.
    ''' </summary>
    Private Sub __init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        '
        mSetRightForm(Me, _itemID)
        '
        mFillTitleControl(Me, mStrLang)
        '
        loadListColumn()
        SearchByText(sender, e)
        InitList(_strStateOfForm)
        ' Selecting row 0 fires SelectedIndexChanged, which loads that employee into the detail
        ' fields because the state is already locked.
        If lsvEmployeeList.Items.Count > 0 Then
            lsvEmployeeList.Focus()
            lsvEmployeeList.Items(0).Focused = True
            lsvEmployeeList.Items(0).Selected = True
        End If
        ' The shortcut menu is attached to the form so its items' shortcut keys still work, while
        ' Visible False and Opacity 0 keep it from ever showing.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = Me.cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub

    ''' <summary>
    ''' Each entry holds a value member, a Vietnamese caption and an English caption. The first
    ''' entry's value member is _BranchID rather than a literal column name.
    ''' </summary>
    Private Sub loadListColumn()

        Dim __objForCbo As New ObjectForComboBox(_BranchID, "Mã", " ")
        _arrColumn.Add(__objForCbo)
        __objForCbo = New ObjectForComboBox("EmployeeName", "Tên", "")
        _arrColumn.Add(__objForCbo)
        __objForCbo = New ObjectForComboBox("Address", "Địa chỉ", "")
        _arrColumn.Add(__objForCbo)
        __objForCbo = New ObjectForComboBox("Tel", "Số điện thoại", "")
        _arrColumn.Add(__objForCbo)
        __objForCbo = New ObjectForComboBox("TaxCode", "Số CMND", "")
        _arrColumn.Add(__objForCbo)
        _isInit = False
        mLoadComboBox(cboSearch, _arrColumn, "ValueMember", "TextVN", "TextEN")
        _isInit = True
    End Sub

    ''' <summary>
    ''' The selected value is uppercased before matching, so "EmployeeName" matches the case
    ''' "EMPLOYEENAME". The first case matches only when the uppercased value equals _BranchID. If
    ''' no case matches, the list is left as it was.
    ''' </summary>
    Private Sub SearchByText(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Dim _arrList As Collections.ArrayList
        Dim _strType As String = cboSearch.SelectedValue.ToString.ToUpper
        Select Case _strType
            Case _BranchID
                _arrList = EmployeeBus.SearchByID(txtSearch.Text)
                FillTolsvEmployeeList(_arrList)
            Case "EMPLOYEENAME"
                _arrList = EmployeeBus.SearchByName(txtSearch.Text)
                FillTolsvEmployeeList(_arrList)
            Case "ADDRESS"
                _arrList = EmployeeBus.SearchByAddress(txtSearch.Text)
                FillTolsvEmployeeList(_arrList)
            Case "TEL"
                _arrList = EmployeeBus.SearchByTel(txtSearch.Text)
                FillTolsvEmployeeList(_arrList)
            Case "TAXCODE"
                _arrList = EmployeeBus.SearchByTaxCode(txtSearch.Text)
                FillTolsvEmployeeList(_arrList)
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch. On Nothing the list is emptied but the detail fields keep
    ''' their values. On an empty result the details are cleared, and otherwise the first row is
    ''' selected, which loads its details.
    ''' </summary>
    Private Sub FillTolsvEmployeeList(ByVal _arrEmployeeList As Collections.ArrayList)
        lsvEmployeeList.Items.Clear()
        If _arrEmployeeList Is Nothing Then
            Return
        End If
        Dim rowValue() As String
        Dim i As Integer
        Dim item As ListViewItem
        ' Only ID and Name are shown in the list. The other fields are fetched again by key
        ' whenever a row is picked.
        For Each Employee As EmployeeEntity In _arrEmployeeList
            rowValue = New String(1) {}
            rowValue(0) = Employee.ID
            rowValue(1) = Employee.Name
            item = New ListViewItem(rowValue)
            lsvEmployeeList.Items.Add(item)
            ' Rows alternate colours by position: with three rows, i = 0 and 2 give White and i =
            ' 1 gives AliceBlue.
            If i Mod 2 = 0 Then
                item.BackColor = Color.White
            Else
                item.BackColor = Color.AliceBlue
            End If
            i = i + 1
        Next
        If lsvEmployeeList.Items.Count > 0 Then
            lsvEmployeeList.Focus()
            lsvEmployeeList.Items(0).Focused = True
            lsvEmployeeList.Items(0).Selected = True
        Else
            clearDetailInfo()
        End If
    End Sub

    ''' <summary>
    ''' Applies one of three layouts depending on the uppercased state. If the state matches none of
    ''' them, nothing changes except the final rights call.
    ''' </summary>
    Private Sub InitList(ByVal strIDTmp As String)
        Dim _strIDTmp As String = strIDTmp.ToUpper
        If _strIDTmp = LockForm Then
            txtID.ReadOnly = True
            txtAddress.ReadOnly = True
            txtName.ReadOnly = True
            txtNote.ReadOnly = True
            txtEmail.ReadOnly = True
            txtTaxCode.ReadOnly = True
            txtFax.ReadOnly = True
            txtTel.ReadOnly = True

            ' Set backcolor for textbox
            txtID.BackColor = _backColorReadOnly
            txtAddress.BackColor = _backColorReadOnly
            txtName.BackColor = _backColorReadOnly
            txtNote.BackColor = _backColorReadOnly
            txtEmail.BackColor = _backColorReadOnly
            txtTaxCode.BackColor = _backColorReadOnly
            txtFax.BackColor = _backColorReadOnly
            txtTel.BackColor = _backColorReadOnly

            ' Enable buttons
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True
            btnPrint.Enabled = True
            btnSearch.Enabled = True
            btnExit.Enabled = True
        ElseIf _strIDTmp = UnLockFormAdd Then
            txtID.ReadOnly = False
            txtAddress.ReadOnly = False
            txtName.ReadOnly = False
            txtNote.ReadOnly = False
            txtEmail.ReadOnly = False
            txtTaxCode.ReadOnly = False
            txtFax.ReadOnly = False
            txtTel.ReadOnly = False

            ' Set backcolor for textbox
            txtID.BackColor = _backColorReadWrite
            txtAddress.BackColor = _backColorReadWrite
            txtName.BackColor = _backColorReadWrite
            txtNote.BackColor = _backColorReadWrite
            txtEmail.BackColor = _backColorReadWrite
            txtTaxCode.BackColor = _backColorReadWrite
            txtFax.BackColor = _backColorReadWrite
            txtTel.BackColor = _backColorReadWrite

            ' Disable buttons
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = True
            btnPrint.Enabled = False
            btnSearch.Enabled = False
            btnExit.Enabled = True
        ElseIf _strIDTmp = UnLockFormEdit Then
            txtID.ReadOnly = True
            txtAddress.ReadOnly = False
            txtName.ReadOnly = False
            txtNote.ReadOnly = False
            txtEmail.ReadOnly = False
            txtTaxCode.ReadOnly = False
            txtFax.ReadOnly = False
            txtTel.ReadOnly = False

            ' Set backcolor for textbox
            txtID.BackColor = _backColorReadOnly
            txtAddress.BackColor = _backColorReadWrite
            txtName.BackColor = _backColorReadWrite
            txtNote.BackColor = _backColorReadWrite
            txtEmail.BackColor = _backColorReadWrite
            txtTaxCode.BackColor = _backColorReadWrite
            txtFax.BackColor = _backColorReadWrite
            txtTel.BackColor = _backColorReadWrite

            ' Disable buttons
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = True
            btnPrint.Enabled = False
            btnSearch.Enabled = False
            btnExit.Enabled = True
        End If
        ' Runs after every branch, including when no state matched, so the rights handling sees
        ' the buttons' final Enabled values.
        mSetButtonContainerEnableChanged(panRight, _itemID)
    End Sub

    ''' <summary>
    ''' Switches to Add mode, turns Edit into Save and Exit into Cancel with icon 2, then clears the
    ''' fields so a new employee starts blank.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        _strStateOfForm = UnLockFormAdd
        InitList(_strStateOfForm)

        ' Caption button Edit
        mSetCaptionForButton(btnEdit, _strCaptionSave1, _strCaptionSave2)
        mSetIconButton(btnEdit, 2)

        ' enable button Edit
        btnEdit.Enabled = True

        ' Caption button Exit
        mSetCaptionForButton(btnExit, _strCaptionCancel1, _strCaptionCancel2)
        mSetIconButton(btnExit, 2)

        clearDetailInfo()
        txtID.Focus()
    End Sub

    ''' <summary>
    ''' The same button enters Edit mode when the form is locked and saves when it is unlocked. The
    ''' relabelling done in btnAdd_Click and here is what tells the user which role it has.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim strStateOfForm As String = _strStateOfForm.ToUpper
        If strStateOfForm = LockForm Then
            ' An empty txtID means no employee is loaded, for example after a search with no
            ' results, so there is nothing to edit.
            If Me.txtID.Text.Trim = String.Empty Then
                Return
            End If

            _strStateOfForm = UnLockFormEdit
            InitList(_strStateOfForm)

            ' Caption button Edit
            mSetCaptionForButton(btnEdit, _strCaptionSave1, _strCaptionSave2)
            mSetIconButton(btnEdit, 2)

            ' Caption button Exit
            mSetCaptionForButton(btnExit, _strCaptionCancel1, _strCaptionCancel2)
            mSetIconButton(btnExit, 2)

            txtName.Focus()
        ElseIf strStateOfForm = UnLockFormEdit OrElse strStateOfForm = UnLockFormAdd Then
            ' checking error
            If checkError() = False Then
                Return
            End If

            ' Add or Update to update database and list
            AddOrUpdate()
            ' Change state of form
            _strStateOfForm = LockForm
            InitList(_strStateOfForm)

            ' Caption button Edit
            mSetCaptionForButton(btnEdit, _strCaptionEdit1, _strCaptionEdit2)
            mSetIconButton(btnEdit, 1)

            ' Caption button Exit
            mSetCaptionForButton(btnExit, _strCaptionExit1, _strCaptionExit2)
            mSetIconButton(btnExit, 1)

        End If
    End Sub

    ''' <summary>
    ''' When locked this closes the form. When unlocked it acts as Cancel, discarding the edit and
    ''' restoring the remembered row.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Dim strStateOfForm As String = _strStateOfForm.ToUpper
        If strStateOfForm = LockForm Then
            Me.Close()
        ElseIf strStateOfForm = UnLockFormEdit OrElse strStateOfForm = UnLockFormAdd Then
            ' If state of form is add or update, set state is LockForm
            _strStateOfForm = LockForm
            InitList(_strStateOfForm)

            ' Caption buttons
            mSetCaptionForButton(btnEdit, _strCaptionEdit1, _strCaptionEdit2)
            mSetCaptionForButton(btnExit, _strCaptionExit1, _strCaptionExit2)
            ' Set Icon for btnEdit, btnExit
            mSetIconButton(btnEdit, 1)
            mSetIconButton(btnExit, 1)

            ' Clearing first drops what was typed during the edit; selectItemOfListView then shows
            ' the stored values, the note among them.
            clearDetailInfo()
            selectItemOfListView(_strIDTmp)
            If lsvEmployeeList.Items.Count > 0 Then
                lsvEmployeeList.Focus()
                ' The remembered index is reselected. After a cancelled Add it still points to the
                ' row that was selected before Add was pressed.
                lsvEmployeeList.Items(_iIndexListViewTmp).Focused = True
                lsvEmployeeList.Items(_iIndexListViewTmp).Selected = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Deletes the employee whose ID is in txtID, which is the record loaded from the row at
    ''' _iIndexListViewTmp. The bounds check avoids removing a row that no longer exists.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim DialogResult As DialogResult = mShowMessage(msgDialogWarningDelete, mCONST_YESNO, MessageBoxIcon.Question, mStrCaptionMessage)
        If DialogResult = Windows.Forms.DialogResult.Yes Then
            Dim employee As New EmployeeEntity
            employee.ID = txtID.Text
            EmployeeBus.Delete(employee)
            If _iIndexListViewTmp < lsvEmployeeList.Items.Count Then
                lsvEmployeeList.Items.RemoveAt(_iIndexListViewTmp) ' delete row in ListView
            End If
            clearDetailInfo()
            ' Selecting the new first row fires SelectedIndexChanged, which refills the details
            ' that were just cleared.
            If lsvEmployeeList.Items.Count > 0 Then
                lsvEmployeeList.Focus()
                lsvEmployeeList.Items(0).Focused = True
                lsvEmployeeList.Items(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move to the next control in tab order and Up moves to the previous one,
    ''' wrapping at the ends. SuppressKeyPress stops the key from also reaching the text box.
    ''' </summary>
    Private Sub CheckEnterKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress.KeyDown, txtName.KeyDown, txtID.KeyDown, txtNote.KeyDown, txtEmail.KeyDown, txtTaxCode.KeyDown, txtFax.KeyDown, txtTel.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Return
        End If
        If e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            Return
        End If
    End Sub

    Private Sub CheckEnterKeySearch(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in txtSearch runs the search only while the form is locked, matching btnSearch being
    ''' disabled during Add and Edit. Here the state is compared without uppercasing.
    ''' </summary>
    Private Sub ConventTen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter AndAlso _strStateOfForm = LockForm Then
            SearchByText(sender, e)
            If Me.lsvEmployeeList.Items.Count > 0 Then
                Me.lsvEmployeeList.Focus()
                Me.lsvEmployeeList.Items(0).Focused = True
                Me.lsvEmployeeList.Items(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chr(Keys.Delete) is character 46, a period, and Chr(Keys.Return) is a carriage return, so
    ''' these two characters cannot be typed into txtID.
    ''' </summary>
    Private Sub RestricKeyStroke(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress

        'Prevent some keys
        If e.KeyChar = Chr(Keys.Delete) Or e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Forces the ID to uppercase. Assigning Text fires this handler again, but then the text
    ''' already equals its uppercase form, so it stops. The caret is moved to the end because
    ''' assigning Text resets it. For example, typing "ab" gives "AB".
    ''' </summary>
    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        If Not txtID.Text = txtID.Text.ToUpper Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length(), 0)
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves txtID. Duplicate IDs are only reported in Add mode. The second check
    ''' flags any ID that mConvertNvarcharToVarchar would change, and in both cases focus is sent
    ''' back to txtID.
    ''' </summary>
    Private Sub CheckExisted(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.Validated
        'Check existed 
        If _strStateOfForm.ToUpper = UnLockFormAdd Then
            If EmployeeBus.isExist(txtID.Text.Trim) Then
                mShowMessage(msgExisted, "Mã nhân viên", MessageBoxIcon.Information, mStrCaptionInfomation)
                Me.txtID.Focus()
            End If
        End If

        ' Check String
        If txtID.Text.Trim <> mConvertNvarcharToVarchar(txtID.Text.Trim) Then
            mShowMessage(msgThisStringMustPureString, "Mã nhân viên", MessageBoxIcon.Information, mStrCaptionInfomation)
            Me.txtID.Focus()
            Return
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Print_List()
    End Sub 'Print

    Private Sub Print_List()
        Dim _strEnd As String
        Dim _strStart As String = "The_First"
        _strEnd = "The_Last"
    End Sub

    ''' <summary>
    ''' Only Add mode is validated: the ID must be non-empty and not already stored. Edit mode
    ''' always passes, since the ID cannot change there. The state is compared here without
    ''' uppercasing.
    ''' </summary>
    Private Function checkError() As Boolean

        If _strStateOfForm = UnLockFormAdd Then
            'Check enter 
            If txtID.Text.Trim = String.Empty Then
                mShowMessage(msgpleaseEnter, String.Empty, MessageBoxIcon.Information, mStrCaptionInfomation)
                Me.txtID.Focus()
                Return False
            End If
            'Check Existed 
            If EmployeeBus.isExist(txtID.Text.Trim) Then
                mShowMessage(msgExisted, "Mã nhân viên", MessageBoxIcon.Information, mStrCaptionInfomation)
                Me.txtID.Focus()
                Return False
            End If

        ElseIf _strStateOfForm = UnLockFormEdit Then
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the typed record through EmployeeBus and then updates the list directly instead of
    ''' running the search again. Only the ID is trimmed; the other fields are stored exactly as
    ''' typed.
    ''' </summary>
    Private Sub AddOrUpdate()
        Dim __dataList(1) As String
        Dim listEmployee As ListViewItem
        Select Case _strStateOfForm.ToUpper
            Case UnLockFormAdd
                Dim mEmployee As New EmployeeEntity

                With mEmployee
                    .ID = Me.txtID.Text.Trim
                    .Name = Me.txtName.Text
                    .Address = Me.txtAddress.Text
                    .Email = Me.txtEmail.Text
                    .Fax = Me.txtFax.Text
                    .Note = Me.txtNote.Text
                    .TaxCode = Me.txtTaxCode.Text
                    .Tel = Me.txtTel.Text
                End With

                EmployeeBus.AddNew(mEmployee)
                ' Add data to list
                __dataList(0) = mEmployee.ID
                __dataList(1) = mEmployee.Name

                listEmployee = New ListViewItem(__dataList)
                lsvEmployeeList.Items.Add(listEmployee)
                ' The state is still UnLockFormAdd while the new row is selected, so
                ' SelectedIndexChanged returns early. That is why the index and ID are recorded by
                ' hand below.
                lsvEmployeeList.Focus()

                'Focus item added
                lsvEmployeeList.Items(lsvEmployeeList.Items.Count - 1).Focused = True
                lsvEmployeeList.Items(lsvEmployeeList.Items.Count - 1).Selected = True
                ' Add index for lsvEmployeeListView : use for delete
                _iIndexListViewTmp = lsvEmployeeList.Items.Count - 1
                _strIDTmp = mEmployee.ID
                '
            Case UnLockFormEdit
                Dim employee As New EmployeeEntity
                With employee
                    .ID = Me.txtID.Text.Trim
                    .Name = Me.txtName.Text
                    .Address = Me.txtAddress.Text
                    .Email = Me.txtEmail.Text
                    .Fax = Me.txtFax.Text
                    .Note = Me.txtNote.Text
                    .TaxCode = Me.txtTaxCode.Text
                    .Tel = Me.txtTel.Text
                End With
                EmployeeBus.Update(employee)
                ' Only the Name column is refreshed, because the ID cannot change in Edit mode and
                ' the list shows no other field.
                listEmployee = lsvEmployeeList.Items(_iIndexListViewTmp)
                listEmployee.SubItems(1).Text = Me.txtName.Text
        End Select
    End Sub  'AddOrUpdate

    ''' <summary>
    ''' txtNote is cleared here too.
    ''' </summary>
    Private Sub clearDetailInfo()
        ' Clearing txtID fires txtID_TextChanged, which leaves an empty string unchanged.
        Me.txtID.Text = String.Empty
        Me.txtName.Text = String.Empty
        Me.txtAddress.Text = String.Empty
        Me.txtNote.Text = String.Empty
        Me.txtEmail.Text = String.Empty
        Me.txtFax.Text = String.Empty
        Me.txtTaxCode.Text = String.Empty
        Me.txtTel.Text = String.Empty
    End Sub

    ''' <summary>
    ''' An empty ID leaves the fields untouched.
    ''' </summary>
    Private Sub selectItemOfListView(ByVal _strID As String)

        'Check Empty
        If _strID = String.Empty Then
            Return
        End If
        '
        Dim objEmp As EntityTier.EmployeeEntity = BussinessTier.EmployeeBus.GetItemByKey(_strID)
        Me.txtID.Text = objEmp.ID
        Me.txtAddress.Text = objEmp.Address
        Me.txtEmail.Text = objEmp.Email
        Me.txtFax.Text = objEmp.Fax
        Me.txtName.Text = objEmp.Name
        Me.txtNote.Text = objEmp.Note
        Me.txtTaxCode.Text = objEmp.TaxCode
        Me.txtTel.Text = objEmp.Tel
    End Sub

    ''' <summary>
    ''' This is ignored while adding or editing, so a programmatic selection cannot overwrite typed
    ''' values. Only the first selected item is used. When the selection becomes empty, the fields
    ''' and the remembered row are left as they were.
    ''' </summary>
    Private Sub lsvEmployeeList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvEmployeeList.SelectedIndexChanged
        If _strStateOfForm <> LockForm Then
            Return
        End If

        Dim listViewItem As ListViewItem
        Dim listViewItemCollection As ListView.SelectedListViewItemCollection = lsvEmployeeList.SelectedItems
        Dim __strIDTmp As String = String.Empty
        For Each listViewItem In listViewItemCollection
            'get ID
            __strIDTmp = listViewItem.SubItems(0).Text
            'get index of item
            _iIndexListViewTmp = listViewItem.Index
            Exit For
        Next
        '
        If __strIDTmp <> String.Empty Then
            ' Set ID to IDTemplate
            _strIDTmp = __strIDTmp
            selectItemOfListView(__strIDTmp)
        End If
    End Sub

    ''' <summary>
    ''' The shortcut menu handlers below mirror the buttons. Add, Edit, Delete, Print and Exit act
    ''' only when the form is locked; Save and Cancel act only when it is unlocked. Each also
    ''' requires the target button to be enabled.
    ''' </summary>
    Private Sub btnFuncAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If _strStateOfForm = LockForm And btnAdd.Enabled Then
            btnAdd_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub btnFuncEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        ' In the locked state btnEdit_Click enters Edit mode rather than saving. Saving is reached
        ' through btnFuncSave_Click.
        If _strStateOfForm = LockForm And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub btnFuncDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If _strStateOfForm = LockForm And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub btnFuncPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If _strStateOfForm = LockForm And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub btnFuncSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Save routes to btnEdit_Click because, in Add or Edit mode, that button performs the
        ' save.
        If Not (_strStateOfForm = LockForm) And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub btnFuncCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        ' Cancel routes to btnExit_Click, which discards the edit instead of closing the form when
        ' the state is unlocked.
        If Not (_strStateOfForm = LockForm) And btnExit.Enabled Then
            btnExit_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub btnFuncExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If _strStateOfForm = LockForm And btnExit.Enabled Then
            btnExit_Click(sender, e)
            Exit Sub
        End If
    End Sub

End Class
