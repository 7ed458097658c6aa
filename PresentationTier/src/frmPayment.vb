' Keeps payment vouchers for one working month: lists them, shows the selected one in detail
' fields, and lets the user add, edit, delete, print or apportion them. The field hndPo holds the
' mode. Its starting value means browsing, btnAdd_Click sets an adding value and btnEdit_Click an
' editing value. btnEdit_Click saves through CheckOnAdd and UpdateInfo and returns to browsing,
' while btnExit_Click cancels. SetStatusForControl turns each mode into control states, and strID
' with intDongLTC tie the detail fields to one list row. Changing dtpThang or cboStore rebuilds
' the list through LoadInfoList.
Imports EntityTier
Imports BussinessTier
Imports SMmodule
Imports UserCtr

Public Class frmPayment

    ''' <summary>
    ''' Mode of the form. It starts in the browsing value, and most handlers compare against that
    ''' value to decide whether the detail fields are being entered. Some comparisons upper-case
    ''' hndPo first and others compare it as it is.
    ''' </summary>
    Private hndPo As String = g.ax(736423642)
    ''' <summary>
    ''' ID of the voucher shown in the detail fields, or empty when none is selected. Print skips an
    ''' empty ID, and edit and delete look the voucher up by this key.
    ''' </summary>
    Public strID As String = String.Empty
    ''' <summary>
    ''' Index of the list row that mirrors strID. UpdateInfo, btnDelete_Click and btnApportion_Click
    ''' check it against lsv.Items.Count before they touch that row.
    ''' </summary>
    Private intDongLTC As Integer
    ''' <summary>
    ''' Prefix of every generated voucher number. The number is assembled in btnAdd_Click,
    ''' CheckOnAdd and dtpDate_Validated.
    ''' </summary>
    Private strStartCode As String = g.ax(736386014)
    ''' <summary>
    ''' Store segment of generated numbers. frmPayment_Load fills it only when the store
    ''' configuration value matches; while it is empty, numbers carry no store segment and no
    ''' separator.
    ''' </summary>
    Private strStoreSign As String = String.Empty
    ''' <summary>
    ''' Caption and description pairs for btnEdit and btnExit. The Add and Delete pairs are shown
    ''' while browsing, and the Edit and UnDelete pairs while adding or editing, so the same two
    ''' buttons act as start and delete, or as save and cancel.
    ''' </summary>
    Private strBtnAdd_Caption As String = g.ax(736423617)
    Private strBtnAdd_Des As String = g.ax(736423600)
    Private strBtnEdit_Caption As String = g.ax(736423596)
    Private strBtnEdit_Des As String = g.ax(736423579)
    Private strBtnDelete_Caption As String = g.ax(736423575)
    Private strBtnDelete_Des As String = g.ax(736423556)
    Private strBtnUnDelete_Caption As String = g.ax(736422256)
    Private strBtnUnDelete_Des As String = g.ax(736422245)
    ''' <summary>
    ''' When this is non-empty, LoadInfoList leaves the list empty and SetStatusForControl disables
    ''' every button except exit.
    ''' </summary>
    Public strHistory As String = String.Empty
    ''' <summary>
    ''' Working period. It starts from mDateWorking and is replaced in dtp_ValueChanged. New
    ''' numbers, the duplicate-number check and the default voucher date are all taken for this
    ''' month and year.
    ''' </summary>
    Public year As Integer = SMmodule.mDateWorking.Year
    Public month As Integer = SMmodule.mDateWorking.Month
    Private strSeparate As String = g.ax(736422227)
    ''' <summary>
    ''' colorEnable is painted on detail fields when they become read-only in browse mode, and
    ''' colorDisable when they become editable.
    ''' </summary>
    Private colorEnable As Color = Color.WhiteSmoke
    Private colorDisable As Color = Color.White
    ''' <summary>
    ''' Item ID given to the second constructor and passed on to mSetButtonContainerEnableChanged.
    ''' It stays Nothing when the parameterless constructor is used.
    ''' </summary>
    Private strID_From As String
    ''' <summary>
    ''' Stays False while LoadCbxStore fills the store combo, so that the selection changes made
    ''' there do not reload the list.
    ''' </summary>
    Private blnInitComplete As Boolean = False

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Same set-up as the parameterless constructor, but it keeps the caller's item ID for the
    ''' button-enabling call in SetStatusForControl.
    ''' </summary>
    Sub New(ByVal _itemID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mCloseOnEscape(Me)
        strID_From = _itemID
    End Sub
    ''' <summary>
    ''' The store label and number sign come first. Loading the lookups and setting dtpThang follow;
    ''' setting dtpThang raises ValueChanged when the date differs, and that handler sets the mode
    ''' controls and loads the list. The store combo is filled last, with reloads held off.
    ''' </summary>
    Private Sub frmPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Appending String.Empty turns a Nothing value into an empty string before the
            ' comparison.
            If ConfigBus.GetItemByKey(g.ax(736421691)).Value & String.Empty = g.ax(736422086) Then
                strStoreSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                strStoreSign = String.Empty
            End If
        End If
        '-------------------
        LoadVendorList()
        LoadExpense()
        ' The day is fixed to 1, so the picker holds the first day of the working month.
        dtpThang.Value = New Date(year, month, 1)
        '-----------------
        blnInitComplete = False
        ' blnInitComplete is False around this call, so the selection changes inside LoadCbxStore
        ' do not trigger LoadInfoList. The list keeps whatever the month change loaded.
        LoadCbxStore()
        blnInitComplete = True
        ' The menu is attached to the form but kept invisible and fully transparent. The
        ' mnuShortKey handlers below re-check the mode and the button states before forwarding.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub
    ''' <summary>
    ''' Blanks the detail fields and the previous-balance label, resets the voucher date to the
    ''' default for the working month, and clears the expense selection. Radio buttons and strID are
    ''' left untouched.
    ''' </summary>
    Private Sub SetControlWhenClear()
        txtObjectAddress.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtDoccument.Text = String.Empty
        txtDescription.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtAmount.Text = String.Empty
        lblDebitOld_value.Text = String.Empty
        dtpDate.Value = CDate(mStrDefaultDateByMonthYear(month, year))
        cboExpense.SelectedValue = String.Empty
    End Sub
    ''' <summary>
    ''' Three branches, one per mode. The adding and editing branches differ only in btnApportion,
    ''' which is enabled just for editing. Neither of them sets btnEdit, so callers handle that
    ''' button. A value that matches no branch skips this block but still runs the overrides that
    ''' follow.
    ''' </summary>
    Private Sub SetStatusForControl(ByVal strState As String)
        ' The value is upper-cased before each comparison, so the mode's letter case does not
        ' matter here.
        If strState.ToUpper = g.ax(736423642) Then
            txtObjectAddress.ReadOnly = True
            txtObjectID.ReadOnly = True
            txtObjectName.ReadOnly = True
            txtDoccument.ReadOnly = True
            txtDescription.ReadOnly = True
            txtNumber.ReadOnly = True
            txtAmount.ReadOnly = True
            dtpDate.Enabled = False
            ' Browsing lets the month picker change. Entry modes lock it, because CheckOnAdd
            ' requires the voucher date to fall inside the picker's month.
            dtpThang.Enabled = True
            radExpense.Enabled = False
            radVendor.Enabled = False
            cboExpense.Enabled = False
            radCustomer.Enabled = False
            radEmployee.Enabled = False
            radContractor.Enabled = False
            btnPrint.Enabled = True
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True
            btnApportion.Enabled = False
            txtObjectAddress.BackColor = colorEnable
            txtObjectName.BackColor = colorEnable
            txtDoccument.BackColor = colorEnable
            txtDescription.BackColor = colorEnable
            txtNumber.BackColor = colorEnable
            txtAmount.BackColor = colorEnable
            txtObjectID.BackColor = colorEnable
        ElseIf strState.ToUpper = g.ax(736421666) Then
            txtObjectAddress.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtNumber.ReadOnly = False
            txtAmount.ReadOnly = False
            dtpDate.Enabled = True
            ' Adding locks the month picker so the entry cannot move to another period while it is
            ' being typed.
            dtpThang.Enabled = False
            radExpense.Enabled = True
            radVendor.Enabled = True
            cboExpense.Enabled = True
            radCustomer.Enabled = True
            radEmployee.Enabled = True
            radContractor.Enabled = True
            btnPrint.Enabled = False
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnApportion.Enabled = False
            txtObjectAddress.BackColor = colorDisable
            txtObjectName.BackColor = colorDisable
            txtDoccument.BackColor = colorDisable
            txtDescription.BackColor = colorDisable
            txtAmount.BackColor = colorDisable
            txtObjectID.BackColor = colorDisable
        ElseIf strState.ToUpper = g.ax(736421660) Then
            txtObjectAddress.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtNumber.ReadOnly = False
            txtAmount.ReadOnly = False
            dtpDate.Enabled = True
            dtpThang.Enabled = False
            radExpense.Enabled = True
            radVendor.Enabled = True
            cboExpense.Enabled = True
            radCustomer.Enabled = True
            radEmployee.Enabled = True
            radContractor.Enabled = True
            btnPrint.Enabled = False
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnApportion.Enabled = True
            txtObjectAddress.BackColor = colorDisable
            txtObjectName.BackColor = colorDisable
            txtDoccument.BackColor = colorDisable
            txtDescription.BackColor = colorDisable
            txtAmount.BackColor = colorDisable
            txtObjectID.BackColor = colorDisable
        End If
        ' Runs after the mode branches, so whatever it sets wins over them. The history and
        ' closed-book checks below then win over both.
        mSetButtonContainerEnableChanged(Me.panDetail, strID_From)
        ' History mode disables every action except exit and clears the list, whatever the mode
        ' branch chose.
        If strHistory <> String.Empty Then
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = False
            btnExit.Enabled = True
            btnPrint.Enabled = False
            dtpThang.Enabled = False
            lsv.Items.Clear()
        End If
        ' A closed-book record for the month shown with a True Status disables add, edit and
        ' delete in every mode. A missing record leaves the buttons as set above.
        If CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year) IsNot Nothing Then
            If CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year).Status Then
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter and Down move focus to the next control and Up to the previous one. SuppressKeyPress
    ''' stops the key from reaching the text box itself.
    ''' </summary>
    Private Sub frmPayment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown, txtDoccument.KeyDown, txtDescription.KeyDown, txtObjectAddress.KeyDown, txtObjectName.KeyDown, txtAmount.KeyDown, radExpense.KeyDown, radVendor.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the vouchers of the given month for the current user. The store
    ''' filter is applied here in the loop, and an empty store ID keeps every voucher. Column 0
    ''' holds the ID, which other handlers read back; 1 to 6 hold number, date, name, description,
    ''' formatted amount and addCol.
    ''' </summary>
    Private Sub LoadInfoList(ByVal _monthW As Integer, ByVal _yearW As Integer, ByVal _storeID As String)
        Try
            lsv.Items.Clear()
            ' The list has already been cleared, so in history mode it stays empty.
            If strHistory <> String.Empty Then Exit Sub
            Dim objPaymentList As ArrayList = PaymentBus.ListByMonthYear(_monthW, _yearW, mUserID)

            Dim subitem() As String
            Dim i As Integer

            For Each objPE As PaymentEntity In objPaymentList
                ' Example: with _storeID "S1", a voucher of store "S2" is skipped. With _storeID
                ' empty, the first test is False and nothing is skipped.
                If _storeID <> String.Empty And objPE.StoreID <> _storeID Then Continue For
                ' Eight slots, indices 0 to 7. Only 0 to 6 are filled, and the same layout is used
                ' in UpdateInfo.
                subitem = New String(7) {}
                subitem(0) = objPE.ID
                subitem(1) = objPE.Number & String.Empty
                subitem(2) = objPE.Date.ToString(g.ax(736422815))
                subitem(3) = objPE.ObjectName
                subitem(4) = objPE.Description
                subitem(5) = mFormatNumber(CDbl(objPE.Amount), 0)
                subitem(6) = objPE.addCol
                Dim lvItem As New ListViewItem(subitem)
                lsv.Items.Add(lvItem)
                ' The stripe counts only the rows added, so filtered-out vouchers do not break it.
                ' With three rows, row 1 gets the colour and rows 0 and 2 keep the default.
                If i Mod 2 <> 0 Then lvItem.BackColor = Color.AliceBlue
                i = i + 1
            Next
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                ' Selecting the first row raises SelectedIndexChanged. While browsing, that loads
                ' the row into the detail fields and sets strID and intDongLTC.
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & g.ax(736421655)
        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a stored voucher into the detail fields. PaymentType picks the radio and lookup list:
    ''' 1 vendor, 2 customer, 3 expense with the employee list, 4 expense and employee, 5
    ''' contractor; any other value loads the vendor list and checks no radio. Checking radios here
    ''' does not clear the fields, because rad_CheckedChanged exits while browsing.
    ''' </summary>
    Public Sub LoadInfo(ByVal id As String)
        Try
            Dim objEnt As PaymentEntity = PaymentBus.GetItemByKey(id)
            ' An unknown key leaves every field as it was. After btnExit_Click that means the
            ' blank values set by SetControlWhenClear.
            If objEnt Is Nothing Then Exit Sub
            If objEnt.PaymentType = 1 Then
                LoadVendorList()
                radVendor.Checked = True
            ElseIf objEnt.PaymentType = 2 Then
                LoadCustomerList()
                radCustomer.Checked = True
            ElseIf objEnt.PaymentType = 3 Then
                LoadEmployeeList()
                radExpense.Checked = True
                cboExpense.SelectedValue = objEnt.ExpenseID
            ElseIf objEnt.PaymentType = 4 Then
                LoadEmployeeList()
                radExpense.Checked = True
                radEmployee.Checked = True
                cboExpense.SelectedValue = objEnt.ExpenseID
            ElseIf objEnt.PaymentType = 5 Then
                radContractor.Checked = True
                LoadContractorList()
                cboExpense.SelectedValue = objEnt.ExpenseID
            Else
                LoadVendorList()
            End If
            txtNumber.Text = objEnt.Number
            dtpDate.Value = objEnt.Date
            txtObjectName.Text = objEnt.ObjectName
            txtObjectAddress.Text = objEnt.ObjectAddress
            txtDescription.Text = objEnt.Description
            txtDoccument.Text = objEnt.Doccument
            ' The numeric Amount is converted implicitly to text, without the formatting
            ' LoadInfoList applies.
            txtAmount.Text = objEnt.Amount
            txtObjectID.Text = objEnt.VendorID
            ' Only vendor and customer vouchers show a previous balance.
            If radVendor.Checked Or radCustomer.Checked Then
                CheckDebitOld()
            End If

            ' A voucher that carries a store replaces the label set from mStoreID in
            ' frmPayment_Load. A voucher without one leaves the label unchanged.
            If objEnt.StoreID <> String.Empty Then
                Me.lblStoreName_value.Text = StoreBus.GetItemByKey(objEnt.StoreID).Name
            End If
            ' Types 3 to 5 keep the expense chosen above. For every other type the combo is
            ' cleared so no stale expense remains.
            If objEnt.PaymentType <> 3 And objEnt.PaymentType <> 4 And objEnt.PaymentType <> 5 Then cboExpense.SelectedIndex = -1
        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ignored while adding or editing, so a click in the list cannot overwrite an entry in
    ''' progress. Only the first selected item is used. Its row index is kept so later saves and
    ''' deletes can update that row.
    ''' </summary>
    Private Sub lsv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        If hndPo <> g.ax(736423642) Then
            Exit Sub
        End If
        Dim lvSelectItem As ListView.SelectedListViewItemCollection = lsv.SelectedItems
        Dim lvItem As ListViewItem
        Dim ID As String = String.Empty
        For Each lvItem In lvSelectItem
            ID = lvItem.SubItems(0).Text & String.Empty
            intDongLTC = lvItem.Index
            Exit For
        Next
        If ID <> String.Empty Then
            strID = ID
            LoadInfo(ID)
        End If
    End Sub

    ''' <summary>
    ''' The mode is set before rad_CheckedChanged is called, because that handler exits while
    ''' browsing. With the new mode it reloads the lookup for the checked radio and clears the
    ''' object fields.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        '------Chuyen sang che do them
        hndPo = g.ax(736421666)

        rad_CheckedChanged(sender, e)
        SetStatusForControl(hndPo)
        ' Clearing comes before the number is built, so the number uses the default date for the
        ' working month.
        SetControlWhenClear()
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
        End If
        dtpDate.Focus()
        mSetCaptionForButton(Me.btnEdit, strBtnEdit_Caption, strBtnEdit_Des)
        mSetIconButton(Me.btnEdit, 2)
        ' The adding branch of SetStatusForControl leaves btnEdit alone, and here the button
        ' becomes save, so it is enabled explicitly.
        btnEdit.Enabled = True
        mSetCaptionForButton(Me.btnExit, strBtnUnDelete_Caption, strBtnUnDelete_Des)
        mSetIconButton(Me.btnExit, 2)
        ' Voucher number: prefix, then the store sign and a separator when a sign exists, then the
        ' voucher date formatted with one substring removed, then the next sequence for the
        ' working month, year and store.
        txtNumber.Text = strStartCode & IIf(strStoreSign = String.Empty, String.Empty, strStoreSign & g.ax(736421853)) & dtpDate.Value.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & PaymentBus.GetNewNumberPayment(month, year, mStoreID)
    End Sub
    ''' <summary>
    ''' Works as start-edit while browsing and as save while adding or editing.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If hndPo = g.ax(736423642) Then
            If lsv.Items.Count = 0 Then Exit Sub
            ' The check uses dtpDate, which holds the selected voucher's date, not the month
            ' picker.
            Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If objCloseDateEntity IsNot Nothing Then
                If objCloseDateEntity.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objCloseDateEntity.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            If strID <> String.Empty Then
                ' A voucher of another store cannot be edited; a voucher without a store can be.
                ' Example: with mStoreID "A", a voucher of "B" is blocked, and one with an empty
                ' store passes.
                If Not (PaymentBus.GetItemByKey(strID).StoreID & String.Empty = mStoreID) And Not (PaymentBus.GetItemByKey(strID).StoreID & String.Empty = String.Empty) Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421458), mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            ' A voucher already apportioned to purchases is not edited: the user is told why.
            If Payment_impdtBus.IsExistPayment(strID) Then
                mShowMessage(String.Empty, String.Empty, g.ax(736427902), mStrCaptionMessage)
                Exit Sub
            End If
            hndPo = g.ax(736421660)
            SetStatusForControl(hndPo)
            mSetCaptionForButton(Me.btnEdit, strBtnEdit_Caption, strBtnEdit_Des)
            mSetIconButton(Me.btnEdit, 2)
            mSetCaptionForButton(Me.btnExit, strBtnUnDelete_Caption, strBtnUnDelete_Des)
            mSetIconButton(Me.btnExit, 2)
            dtpDate.Focus()
        ElseIf (hndPo = g.ax(736421666) Or hndPo = g.ax(736421660)) AndAlso CheckOnAdd() Then
            ' UpdateInfo shows its own exceptions and does not rethrow them, so the form returns
            ' to browsing even when saving failed.
            UpdateInfo()
            hndPo = g.ax(736423642)
            SetStatusForControl(hndPo)
            mSetCaptionForButton(Me.btnEdit, strBtnAdd_Caption, strBtnAdd_Des)
            mSetIconButton(Me.btnEdit, 1)
            mSetCaptionForButton(Me.btnExit, strBtnDelete_Caption, strBtnDelete_Des)
            mSetIconButton(Me.btnExit, 1)
        End If
    End Sub
    ''' <summary>
    ''' While browsing, this button closes the form. Otherwise it cancels the entry: the typed
    ''' values are discarded and the voucher still held in strID is reloaded.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If hndPo.ToUpper = g.ax(736423642) Then
            Me.Close()
            Exit Sub
        End If
        ' The mode is set back to browsing before LoadInfo runs, so radio changes made there do
        ' not clear the fields again.
        hndPo = g.ax(736423642)
        SetControlWhenClear()
        SetStatusForControl(hndPo)
        LoadInfo(strID)
        mSetCaptionForButton(Me.btnEdit, strBtnAdd_Caption, strBtnAdd_Des)
        mSetIconButton(Me.btnEdit, 1)
        mSetCaptionForButton(Me.btnExit, strBtnDelete_Caption, strBtnDelete_Des)
        mSetIconButton(Me.btnExit, 1)
    End Sub
    ''' <summary>
    ''' Checks the closing date, then store ownership in the same way as edit, and then asks for
    ''' confirmation. The voucher is not removed from storage; its status is changed to deleted and
    ''' the row is dropped from the list.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then Exit Sub
        Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If objCloseDateEntity IsNot Nothing Then
            If objCloseDateEntity.IsClosed Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objCloseDateEntity.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                Exit Sub
            End If
        End If
        If Not (strID = String.Empty) Then
            If Not (PaymentBus.GetItemByKey(strID).StoreID & String.Empty = mStoreID) And Not (PaymentBus.GetItemByKey(strID).StoreID & String.Empty = String.Empty) Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421595), mStrCaptionMessage)
                Exit Sub
            End If
        End If
        Dim r As DialogResult = mShowMessage(g.ax(736420196), g.ax(736420190), g.ax(736420170) & txtNumber.Text & g.ax(736420345), mStrCaptionMessage)
        If r = DialogResult.Yes Then
            SetControlWhenClear()
            PaymentBus.UpdateStatus(strID, LEntityStatus.DA_XOA)
            ' The stored row index may be stale; it is used only while it is still inside the
            ' list.
            If intDongLTC < lsv.Items.Count Then
                lsv.Items.RemoveAt(intDongLTC)
            End If
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                ' Selecting the new first row reloads the detail fields and resets strID and
                ' intDongLTC through SelectedIndexChanged.
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & g.ax(736421655)
            Me.Refresh()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If strID <> String.Empty Then
            PrintBill()
        End If
    End Sub
    ''' <summary>
    ''' Opens the general print form as a child of this form's MDI parent. It passes the same value
    ''' as path and name, together with the current voucher ID and date.
    ''' </summary>
    Private Sub PrintBill()
        Dim str As String = g.ax(736403302)
        Dim strPath As String = g.ax(736403302)

        Dim frmDetail As New frmPrintGeneral(strPath, strID, str, dtpDate.Value.Date)
        frmDetail.MdiParent = Me.ParentForm
        mShowForm(frmDetail)
    End Sub

    ''' <summary>
    ''' Runs before each save, in a fixed order. A closed date, a missing expense or a date outside
    ''' the picker's month blocks the save. A duplicate number is replaced but does not block. An
    ''' empty amount is filled with a fixed default.
    ''' </summary>
    Private Function CheckOnAdd() As Boolean
        Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If objCloseDateEntity IsNot Nothing Then
            If objCloseDateEntity.IsClosed Then
                mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objCloseDateEntity.Date.ToString(g.ax(736422815)) & g.ax(736420335), mStrCaptionMessage)
                Return False
            End If
        End If

        ' Appending String.Empty makes a Nothing SelectedValue count as empty, so no expense
        ' selected is caught here.
        If radExpense.Checked And cboExpense.SelectedValue & String.Empty = String.Empty Then
            mShowMessage(g.ax(736420196), g.ax(736419948), g.ax(736384377), mStrCaptionMessage)
            cboExpense.Focus()
            Return False
        End If
        ' Example: the month picker on month 3 and a voucher dated in month 4 of the same year is
        ' rejected. So is the same month in a different year.
        If dtpDate.Value.Month <> dtpThang.Value.Month Or dtpDate.Value.Year <> dtpThang.Value.Year Then
            mShowMessage(g.ax(736420196), g.ax(736420445), g.ax(736427363), mStrCaptionMessage)
            dtpDate.Focus()
            Return False
        End If
        ' This check is made only when adding. After the message a fresh number is built and the
        ' function goes on, so the save proceeds with the new number.
        If hndPo = g.ax(736421666) AndAlso PaymentBus.IsExistNumber(txtNumber.Text, month, year, mStoreID) Then
            mShowMessage(g.ax(736419960), g.ax(736419948), g.ax(736419943) & txtNumber.Text & g.ax(736419910), mStrCaptionMessage)
            txtNumber.Text = strStartCode & IIf(strStoreSign = String.Empty, String.Empty, strStoreSign & g.ax(736421853)) & dtpDate.Value.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & PaymentBus.GetNewNumberPayment(month, year, mStoreID)
        End If
        If txtAmount.Text = String.Empty Then
            txtAmount.Text = g.ax(736420043)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Adding builds a new entity, saves it and puts its row at the top of the list. Editing does
    ''' not overwrite: the old record is marked as history and a copy with a new ID and the edited
    ''' values is added, keeping its RootID and StoreID.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            If hndPo.ToUpper = g.ax(736421666) Then
                Dim objPaymentEntity As New PaymentEntity
                With objPaymentEntity
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = txtDescription.Text
                    .Doccument = txtDoccument.Text
                    .Number = txtNumber.Text
                    ' A new voucher is the root of its own chain. Edits keep this RootID, so every
                    ' version of a voucher shares it.
                    .RootID = .ID
                    .Status = 1
                    ' The update time comes from the server clock, not the local machine.
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .VendorID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    ' Mirrors the type mapping in LoadInfo. The first checked radio in this order
                    ' wins. The contractor branch leaves IsExpense at the entity's default.
                    If radVendor.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentType = 1
                    ElseIf radExpense.Checked Then
                        .IsExpense = True
                        .ExpenseID = cboExpense.SelectedValue & String.Empty
                        .PaymentType = 3
                    ElseIf radCustomer.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentType = 2
                    ElseIf radEmployee.Checked Then
                        .IsExpense = True
                        .ExpenseID = cboExpense.SelectedValue & String.Empty
                        .PaymentType = 4
                    ElseIf radContractor.Checked Then
                        .ExpenseID = cboExpense.SelectedValue & String.Empty
                        .PaymentType = 5
                    End If
                    ' A new voucher belongs to the current store, while an edited one keeps its
                    ' original store.
                    .StoreID = mStoreID
                End With
                PaymentBus.AddNew(objPaymentEntity)
                ' Reading the saved record back fills column 6 from the stored addCol.
                objPaymentEntity = PaymentBus.GetItemByKey(objPaymentEntity.ID)
                Dim subitem(7) As String
                strID = objPaymentEntity.ID
                subitem(0) = strID
                subitem(1) = txtNumber.Text
                ' The date and amount use the controls' text rather than the formatting
                ' LoadInfoList applies, so this row can look different until the list is reloaded.
                subitem(2) = dtpDate.Text
                subitem(3) = txtObjectName.Text
                subitem(4) = txtDescription.Text
                subitem(5) = txtAmount.Text
                subitem(6) = objPaymentEntity.addCol
                Dim lvItem As New ListViewItem(subitem)
                ' The row is inserted at index 0 and intDongLTC is set to 0, so the stored index
                ' still points at the new row.
                lsv.Items.Insert(0, lvItem)
                intDongLTC = 0
                lblCount.Text = lsv.Items.Count & g.ax(736421655)
            ElseIf hndPo.ToUpper = g.ax(736421660) Then
                ' The loaded entity is changed in place and given a new ID, then saved as a new
                ' record. strID still holds the old ID until it is reassigned after the save.
                Dim objPaymentEntity_Old As PaymentEntity = PaymentBus.GetItemByKey(strID)
                With objPaymentEntity_Old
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
                    If radVendor.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentType = 1
                    ElseIf radExpense.Checked Then
                        .IsExpense = True
                        .ExpenseID = cboExpense.SelectedValue & String.Empty
                        .PaymentType = 3
                    ElseIf radCustomer.Checked Then
                        .IsExpense = False
                        .ExpenseID = String.Empty
                        .PaymentType = 2
                    ElseIf radEmployee.Checked Then
                        .IsExpense = True
                        .ExpenseID = cboExpense.SelectedValue & String.Empty
                        .PaymentType = 4
                    ElseIf radContractor.Checked Then
                        .ExpenseID = cboExpense.SelectedValue & String.Empty
                        .PaymentType = 5
                    End If
                    .StoreID = .StoreID & String.Empty
                End With
                ' The old ID is marked as history before the copy is added and strID is switched
                ' to the new ID.
                PaymentBus.UpdateStatus(strID, LEntityStatus.LICH_SU)
                PaymentBus.AddNew(objPaymentEntity_Old)
                strID = objPaymentEntity_Old.ID
                Dim lvItem As ListViewItem
                ' The existing row is updated in place, and column 0 takes the new ID so later
                ' selections load the current version.
                If intDongLTC < lsv.Items.Count Then
                    lvItem = lsv.Items.Item(intDongLTC)
                    lvItem.SubItems(0).Text = objPaymentEntity_Old.ID
                    lvItem.SubItems(1).Text = txtNumber.Text
                    lvItem.SubItems(2).Text = dtpDate.Text
                    lvItem.SubItems(3).Text = txtObjectName.Text
                    lvItem.SubItems(4).Text = txtDescription.Text
                    lvItem.SubItems(5).Text = txtAmount.Text
                    lvItem.SubItems(6).Text = objPaymentEntity_Old.addCol
                End If
            End If
        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward. Unlike the text boxes, Up is not handled here.
    ''' </summary>
    Private Sub dtp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDate.KeyDown, dtpThang.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Only dtpThang is wired here. Changing the month resets the detail fields and strID, adopts
    ''' the picker's month and year as the working period, and reloads the list for the store chosen
    ''' in the combo.
    ''' </summary>
    Private Sub dtp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpThang.ValueChanged
        Dim _storeID As String
        ' Index 0 is the all-stores entry added by LoadCbxStore, so it maps to an empty filter.
        If cboStore.SelectedIndex = 0 Then
            _storeID = String.Empty
        Else
            _storeID = cboStore.SelectedValue & String.Empty
        End If
        '--------
        SetStatusForControl(hndPo)
        strID = String.Empty
        SetControlWhenClear()
        month = dtpThang.Value.Month
        year = dtpThang.Value.Year
        LoadInfoList(dtpThang.Value.Month, dtpThang.Value.Year, _storeID)
    End Sub

    ''' <summary>
    ''' Binds txtObjectID's suggestion list to the current user's vendors, with each item showing
    ''' the ID, the separator and the name. The customer, employee and contractor loaders follow the
    ''' same pattern, and the most recent call decides which list the box offers.
    ''' </summary>
    Private Sub LoadVendorList()
        Dim objVendorList As ArrayList
        Dim objEnt As VendorEntity
        Dim objVendor As ObjectForListBox
        Dim objList As ArrayList
        Dim arrSource As ArrayList
        Try
            objVendorList = VendorBus.GetListArrByUserID(mUserID)
            objList = New ArrayList
            arrSource = New ArrayList
            For Each objEnt In objVendorList
                objVendor = New ObjectForListBox(objEnt.ID, objEnt.ID & strSeparate & objEnt.Name)
                arrSource.Add(objVendor)
            Next
            txtObjectID.ValueMember = g.ax(736420035)
            txtObjectID.DisplayMember = g.ax(736420021)
            txtObjectID.SetArrSoucre = arrSource
        Catch ex As System.Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same binding as LoadVendorList, but over every customer rather than per user.
    ''' </summary>
    Private Sub LoadCustomerList()
        Dim objVendorList As ArrayList
        Dim objEnt As CustomerEntity
        Dim objVendor As ObjectForListBox
        Dim objList As ArrayList
        Dim arrSource As ArrayList
        Try
            objVendorList = CustomerBus.GetListArr
            objList = New ArrayList
            arrSource = New ArrayList
            For Each objEnt In objVendorList
                objVendor = New ObjectForListBox(objEnt.ID, objEnt.ID & strSeparate & objEnt.Name)
                arrSource.Add(objVendor)
            Next
            txtObjectID.ValueMember = g.ax(736420035)
            txtObjectID.DisplayMember = g.ax(736420021)
            txtObjectID.SetArrSoucre = arrSource
        Catch ex As System.Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same binding over every employee. It is used for both the expense and employee radios.
    ''' </summary>
    Private Sub LoadEmployeeList()
        Dim objVendorList As ArrayList
        Dim objEnt As EmployeeEntity
        Dim objVendor As ObjectForListBox
        Dim objList As ArrayList
        Dim arrSource As ArrayList
        Try
            objVendorList = EmployeeBus.GetListArr
            objList = New ArrayList
            arrSource = New ArrayList
            For Each objEnt In objVendorList
                objVendor = New ObjectForListBox(objEnt.ID, objEnt.ID & strSeparate & objEnt.Name)
                arrSource.Add(objVendor)
            Next
            txtObjectID.ValueMember = g.ax(736420035)
            txtObjectID.DisplayMember = g.ax(736420021)
            txtObjectID.SetArrSoucre = arrSource
        Catch ex As System.Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Up and Down move focus only while the suggestion list is closed; otherwise they move within
    ''' the list. F4 and F5 do nothing while browsing.
    ''' </summary>
    Private Sub txtObjectID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObjectID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtObjectID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If hndPo = g.ax(736423642) Then Exit Sub
            ' The vendor list form is looked up through its menu entry to get the item ID it
            ' needs. After the dialog closes, the vendor lookup is reloaded so new vendors can be
            ' entered at once.
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(g.ax(736427627))
            Dim Vendor As New frmVendorList(objMenu.itemID)

            mShowFromDialog(Vendor)
            LoadVendorList()
        ElseIf e.KeyCode = Keys.F5 Then
            If hndPo = g.ax(736423642) Then Exit Sub
            LoadVendorList()
        End If
    End Sub

    ''' <summary>
    ''' Skipped while the suggestion list is open or while browsing. The typed ID is checked against
    ''' the table of the checked radio; expense uses the employee table, like its lookup list.
    ''' Afterwards the previous balance is recalculated for vendors and customers.
    ''' </summary>
    Private Sub txtObjectID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.Validated
        Try
            If txtObjectID.blnShowList Then Exit Sub
            If hndPo = g.ax(736423642) Then
                Exit Sub
            End If
            Dim strObject As String = txtObjectID.Text
            '-----
            If radVendor.Checked Then
                radVendor_Validate(strObject)
            ElseIf radCustomer.Checked Then
                radCustomer_Validate(strObject)
            ElseIf radEmployee.Checked Then
                radEmployee_Validate(strObject)
            ElseIf radExpense.Checked Then
                radEmployee_Validate(strObject)
            ElseIf radContractor.Checked Then
                radContractor_Validate(strObject)
            End If

            If radVendor.Checked Or radCustomer.Checked Then CheckDebitOld()
        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A known ID fills the name and address. An unknown ID is cleared, which leaves the name and
    ''' address as typed.
    ''' </summary>
    Private Sub radVendor_Validate(ByVal _strID As String)
        Dim objObject As VendorEntity = VendorBus.GetItemByKey(_strID)
        If objObject IsNot Nothing Then
            txtObjectName.Text = objObject.Name
            txtObjectAddress.Text = objObject.Address
        Else
            txtObjectID.Text = String.Empty
        End If
    End Sub
    Private Sub radCustomer_Validate(ByVal _strID As String)
        Dim objObject As CustomerEntity = CustomerBus.GetItemByKey(_strID)
        If objObject IsNot Nothing Then
            txtObjectName.Text = objObject.Name
            txtObjectAddress.Text = objObject.Address
        Else
            txtObjectID.Text = String.Empty
        End If
    End Sub
    Private Sub radEmployee_Validate(ByVal _strID As String)
        Dim objObject As EmployeeEntity = EmployeeBus.GetItemByKey(_strID)
        If objObject IsNot Nothing Then
            txtObjectName.Text = objObject.Name
            txtObjectAddress.Text = objObject.Address
        Else
            txtObjectID.Text = String.Empty
        End If
    End Sub
    Private Sub radContractor_Validate(ByVal _strID As String)
        Dim objObject As ContractorEntity = ContractorBus.GetItemByKey(_strID)
        If objObject IsNot Nothing Then
            txtObjectName.Text = objObject.Name
            txtObjectAddress.Text = objObject.Address
        Else
            txtObjectID.Text = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Binds the expense combo only when expenses exist. SelectedIndex -1 leaves nothing chosen, so
    ''' CheckOnAdd can demand a choice.
    ''' </summary>
    Private Sub LoadExpense()
        Dim objExpenseList As ArrayList = ExpenseBus.GetListArr
        If objExpenseList.Count > 0 Then
            Me.cboExpense.DataSource = objExpenseList
            Me.cboExpense.DisplayMember = g.ax(736427615)
            Me.cboExpense.ValueMember = g.ax(736422635)
            Me.cboExpense.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Raised for the radio being unchecked and for the one being checked, so it runs twice per
    ''' switch. Each run reads the current Checked states, so both runs give the same result.
    ''' radCustomer is not in the Handles list; its branch runs when this is called from
    ''' btnAdd_Click, or from another radio's event while radCustomer is checked.
    ''' </summary>
    Private Sub rad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radExpense.CheckedChanged, radVendor.CheckedChanged, radEmployee.CheckedChanged, radContractor.CheckedChanged
        If hndPo = g.ax(736423642) Then
            Exit Sub
        End If
        If radVendor.Checked Then
            LoadVendorList()
            Me.txtObjectID.ReadOnly = False
            Me.txtObjectName.ReadOnly = False
            Me.txtObjectAddress.ReadOnly = False

            Me.txtObjectID.BackColor = colorDisable
            Me.txtObjectName.BackColor = colorDisable
            Me.txtObjectAddress.BackColor = colorDisable

            Me.txtObjectID.Text = String.Empty
            Me.txtObjectName.Text = String.Empty
            Me.txtObjectAddress.Text = String.Empty

            ' Vendor and customer vouchers carry no expense, so the combo is disabled and cleared.
            ' The expense, employee and contractor branches enable it.
            Me.cboExpense.Enabled = False
            Me.cboExpense.SelectedIndex = -1
        ElseIf radExpense.Checked Then
            LoadEmployeeList()
            Me.txtObjectID.Text = String.Empty
            Me.txtObjectName.Text = String.Empty
            Me.txtObjectAddress.Text = String.Empty

            Me.txtObjectID.ReadOnly = False
            Me.txtObjectName.ReadOnly = False
            Me.txtObjectAddress.ReadOnly = False

            Me.txtObjectID.BackColor = colorDisable
            Me.txtObjectName.BackColor = colorDisable
            Me.txtObjectAddress.BackColor = colorDisable

            cboExpense.Enabled = True
        ElseIf radCustomer.Checked Then
            LoadCustomerList()

            Me.txtObjectID.ReadOnly = False
            Me.txtObjectName.ReadOnly = False
            Me.txtObjectAddress.ReadOnly = False

            Me.txtObjectID.BackColor = colorDisable
            Me.txtObjectName.BackColor = colorDisable
            Me.txtObjectAddress.BackColor = colorDisable

            Me.txtObjectID.Text = String.Empty
            Me.txtObjectName.Text = String.Empty
            Me.txtObjectAddress.Text = String.Empty

            Me.cboExpense.Enabled = False
            Me.cboExpense.SelectedIndex = -1
        ElseIf radEmployee.Checked Then
            LoadEmployeeList()
            Me.txtObjectID.Text = String.Empty
            Me.txtObjectName.Text = String.Empty
            Me.txtObjectAddress.Text = String.Empty

            Me.txtObjectID.ReadOnly = False
            Me.txtObjectName.ReadOnly = False
            Me.txtObjectAddress.ReadOnly = False

            Me.txtObjectID.BackColor = colorDisable
            Me.txtObjectName.BackColor = colorDisable
            Me.txtObjectAddress.BackColor = colorDisable

            cboExpense.Enabled = True
        ElseIf radContractor.Checked Then
            LoadContractorList()

            Me.txtObjectID.ReadOnly = False
            Me.txtObjectName.ReadOnly = False
            Me.txtObjectAddress.ReadOnly = False

            Me.txtObjectID.BackColor = colorDisable
            Me.txtObjectName.BackColor = colorDisable
            Me.txtObjectAddress.BackColor = colorDisable

            Me.txtObjectID.Text = String.Empty
            Me.txtObjectName.Text = String.Empty
            Me.txtObjectAddress.Text = String.Empty

            Me.cboExpense.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each shortcut repeats the mode and button checks, so it obeys the same rules as its button.
    ''' Add, edit, delete, print and exit work only while browsing; save and cancel work only in an
    ''' entry mode.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If Me.hndPo = g.ax(736423642) And Me.btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If Me.hndPo = g.ax(736423642) And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If Me.hndPo = g.ax(736423642) And Me.btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If Me.hndPo = g.ax(736423642) And Me.btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Save goes through btnEdit_Click, which saves when not browsing.
    ''' </summary>
    Private Sub mnuShortKey_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Me.hndPo <> g.ax(736423642) And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Cancel goes through btnExit_Click, which discards the entry when not browsing.
    ''' </summary>
    Private Sub mnuShortKey_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Me.hndPo <> g.ax(736423642) And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If Me.hndPo = g.ax(736423642) And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub cboExpense_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboExpense.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Applies only while adding. A closed date moves the picker one day forward and keeps focus
    ''' there, and a later validation repeats this if that day is closed too. The number is then
    ''' rebuilt from the date now in the picker.
    ''' </summary>
    Private Sub dtpDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Validated
        If hndPo = g.ax(736421666) Then
            Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If objCloseDateEntity IsNot Nothing Then
                If objCloseDateEntity.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objCloseDateEntity.Date.ToString(g.ax(736422815)) & g.ax(736419983), mStrCaptionMessage)
                    ' Example: if day D is closed, the picker moves to D plus one.
                    dtpDate.Value = dtpDate.Value.AddDays(1)
                    dtpDate.Focus()
                End If
            End If
            '--------------
            txtNumber.Text = strStartCode & IIf(strStoreSign = String.Empty, String.Empty, strStoreSign & g.ax(736421853)) & dtpDate.Value.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & PaymentBus.GetNewNumberPayment(month, year, mStoreID)
        End If
    End Sub

    ''' <summary>
    ''' Reachable only in edit mode, where SetStatusForControl enables this button. The dialog gets
    ''' the current amount and voucher ID, and when it closes the row at intDongLTC is refreshed
    ''' from the stored voucher.
    ''' </summary>
    Private Sub btnApportion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApportion.Click
        Dim frmApportion As New frmApportionFromPayment(mGetNumberDouble(txtAmount.Text), strID, 1, String.Empty)
        mShowFromDialog(frmApportion)
        '-----Reload lại số dư ở từng phiếu mà đã được phân bổ
        Dim objEnt As PaymentEntity = PaymentBus.GetItemByKey(strID)
        If intDongLTC < lsv.Items.Count Then
            Dim lvItem As ListViewItem
            lvItem = lsv.Items.Item(intDongLTC)
            lvItem.SubItems(0).Text = objEnt.ID
            lvItem.SubItems(1).Text = txtNumber.Text
            lvItem.SubItems(2).Text = dtpDate.Text
            lvItem.SubItems(3).Text = txtObjectName.Text
            lvItem.SubItems(4).Text = txtDescription.Text
            lvItem.SubItems(5).Text = txtAmount.Text
            lvItem.SubItems(6).Text = objEnt.addCol
        End If
    End Sub
    ''' <summary>
    ''' Puts a synthetic entry at index 0 that stands for all stores, then the user's stores. Going
    ''' to -1 and then 0 forces a selection change. The current store is then selected when one is
    ''' set.
    ''' </summary>
    Private Sub LoadCbxStore()
        Dim objList As ArrayList = StoreBus.ListByUserID(mUserID)
        Dim objEnt As New StoreEntity
        objEnt.ID = g.ax(736420043)
        objEnt.Name = g.ax(736404356)
        objEnt.Name2 = g.ax(736404067)
        objList.Insert(0, objEnt)
        mLoadComboBox(Me.cboStore, objList, g.ax(736422635), g.ax(736427615), g.ax(736404051))
        cboStore.SelectedIndex = -1
        cboStore.SelectedIndex = 0
        If cboStore.Items.Count > 0 AndAlso mStoreID <> String.Empty Then
            cboStore.SelectedValue = mStoreID
        End If
    End Sub
    ''' <summary>
    ''' Ignored during the initial fill. Afterwards it reloads the working month with index 0
    ''' meaning every store.
    ''' </summary>
    Private Sub cboStore_SelectedValuedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.SelectedValueChanged
        If blnInitComplete = False Then Exit Sub
        Dim _storeID As String
        If cboStore.SelectedIndex = 0 Then
            _storeID = String.Empty
        Else
            _storeID = cboStore.SelectedValue & String.Empty
        End If
        '------------
        LoadInfoList(month, year, _storeID)
    End Sub
    ''' <summary>
    ''' Computes the balance shown in lblDebitOld_value from the closing balance as of dtpDate. It
    ''' is called only for vendor and customer vouchers.
    ''' </summary>
    Private Sub CheckDebitOld()
        '----Cong them phan so du truoc, neu la chua ghi phieu hien tai
        Try
            Dim dbColDebitOld As Double = 0
            Dim dbTotalColDebit As Double
            Dim dbAmount As Double = 0
            Dim dbClosePayable As Double = 0
            Dim dbClosePayableWithoutCurrentValue As Double = 0
            Dim dbSumAmountAfterCurrentTime As Double = 0
            Dim strNumberPayment As String = Microsoft.VisualBasic.Strings.Right(txtNumber.Text, 4)


            ' The amount is read before the adding branch may overwrite txtAmount, so the sums
            ' below use the value that was typed.
            dbAmount = mGetNumberDouble(txtAmount.Text)
            ' With no object ID nothing is computed, and the label keeps its previous text.
            If txtObjectID.Text <> String.Empty Then
                If radVendor.Checked = True Then
                    dbClosePayable = GlobalBus.GetClosePayableObject(txtObjectID.Text, dtpDate.Value)
                ElseIf radCustomer.Checked = True Then
                    dbClosePayable = GlobalBus.GetCloseReceivableObject(txtObjectID.Text, dtpDate.Value)
                ElseIf radEmployee.Checked = True Then
                    dbClosePayable = GlobalBus.GetCloseEmpolyee(txtObjectID.Text, dtpDate.Value)
                End If
                '-------------
                If hndPo = g.ax(736421660) Then '---Da bam hieu chinh
                    If radVendor.Checked Then
                        dbSumAmountAfterCurrentTime = GlobalBus.GetSumAmountPaymentAfter(strID)
                    ElseIf radCustomer.Checked Then
                        dbSumAmountAfterCurrentTime = GlobalBus.GetSumAmountReceiptAfter(strID)
                    ElseIf radEmployee.Checked Then
                        dbSumAmountAfterCurrentTime = 0
                    End If
                    dbClosePayable = dbClosePayable - dbSumAmountAfterCurrentTime
                ElseIf hndPo = g.ax(736421666) Then '---Ghi moi
                    If radVendor.Checked Or radEmployee.Checked Then
                        txtAmount.Text = dbClosePayable
                    End If
                    '----Hien thi no du truoc----
                    lblDebitOld_value.Text = mFormatNumber(dbClosePayable, 0)
                    dbSumAmountAfterCurrentTime = 0
                    dbClosePayable = dbClosePayable - dbSumAmountAfterCurrentTime - dbAmount
                Else
                    If strID <> String.Empty Then
                        If radVendor.Checked Then
                            dbSumAmountAfterCurrentTime = GlobalBus.GetSumAmountPaymentAfter(strID)
                        ElseIf radCustomer.Checked Then
                            dbSumAmountAfterCurrentTime = GlobalBus.GetSumAmountReceiptAfter(strID)
                        ElseIf radEmployee.Checked Then
                            dbSumAmountAfterCurrentTime = 0
                        End If
                    End If
                    dbClosePayable = dbClosePayable + dbSumAmountAfterCurrentTime
                End If
                ' Every branch ends here, adding the voucher's amount back to the balance that
                ' excludes it.
                dbClosePayableWithoutCurrentValue = dbClosePayable + dbAmount
                lblDebitOld_value.Text = mFormatNumber(dbClosePayableWithoutCurrentValue, 0)
            End If
            If hndPo.ToUpper = g.ax(736423642) Or hndPo.ToUpper = g.ax(736397586) Then Exit Sub
        Catch ex As System.Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lets another form jump to a voucher. Setting dtpThang to its date raises ValueChanged when
    ''' the date differs, which reloads that month. Every row whose ID matches is then selected, and
    ''' selecting it loads the voucher while browsing.
    ''' </summary>
    Public Sub SelectListViewItem(ByVal ID As String)
        Dim objEntity As PaymentEntity = PaymentBus.GetItemByKey(ID)
        If objEntity IsNot Nothing Then
            dtpThang.Value = objEntity.Date
        End If
        strID = ID
        For Each itemListView As ListViewItem In lsv.Items
            If itemListView.SubItems.Item(0).Text = ID Then
                lsv.Focus()
                itemListView.Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same binding over every contractor, used when the contractor radio is checked.
    ''' </summary>
    Private Sub LoadContractorList()
        Dim objVendorList As ArrayList
        Dim objEnt As ContractorEntity
        Dim objVendor As ObjectForListBox
        Dim objList As ArrayList
        Dim arrSource As ArrayList
        Try
            objVendorList = ContractorBus.GetListArr
            objList = New ArrayList
            arrSource = New ArrayList
            For Each objEnt In objVendorList
                objVendor = New ObjectForListBox(objEnt.ID, objEnt.ID & strSeparate & objEnt.Name)
                arrSource.Add(objVendor)
            Next
            txtObjectID.ValueMember = g.ax(736420035)
            txtObjectID.DisplayMember = g.ax(736420021)
            txtObjectID.SetArrSoucre = arrSource
        Catch ex As System.Exception
            mShowException(ex)
        End Try

    End Sub
End Class
