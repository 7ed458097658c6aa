' Lets the user add, edit, delete and print customer debit vouchers for one month, stored through
' AddDebitCustomerBus. The month picker dtpThang drives the list: a change clears the detail
' fields and reloads lsv through loadDebtCustomer, and selecting a row fills the fields through
' loadInfo. strTabChange holds the mode (VIEW, ADD or EDIT). SetEnableChange switches the controls
' for that mode, and outside VIEW btnEdit and btnExit act as Save and Cancel. An edit does not
' change a record in place: the old ID is set to status LICH_SU and a copy with a new ID is added,
' and a delete only sets status DA_XOA. Closed days from CloseDateBus and closed months from
' CloseBookBus block changes.
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule


Public Class frmAddDebitCustomer
    ''' <summary>
    ''' Fixed prefix that starts every generated voucher number. See the number built in
    ''' btnAdd_Click.
    ''' </summary>
    Private strCurData As String = "GN"
    ''' <summary>
    ''' Store sign placed inside generated voucher numbers. The Load handler sets it only when
    ''' config SMSETCURY equals "ADDNO4". When it is empty, the number has neither a sign nor a
    ''' dash.
    ''' </summary>
    Private strCurSignByInput As String = String.Empty
    ''' <summary>
    ''' ID of the record shown in the detail panel, which edit, delete, cancel and print act on. It
    ''' is cleared on a month change and after a delete, and moved to the new ID after each save.
    ''' </summary>
    Private strCurrentID As String = String.Empty
    ''' <summary>
    ''' List position of the selected row. Delete and edit use it to change lsv without a reload. It
    ''' is set to 0 after an insert because new rows go to the top.
    ''' </summary>
    Private intRowIndex As Integer
    ''' <summary>
    ''' Mode string. Most checks compare it case-sensitively, so it must stay uppercase.
    ''' </summary>
    Private strTabChange As String = "VIEW"
    ''' <summary>
    ''' Vietnamese and English caption pairs, passed together to mSetCaptionForButton when the
    ''' buttons switch between Edit/Save and Exit/Cancel.
    ''' </summary>
    Private strEdit As String = "&Sửa"
    Private strEditEn As String = "&Edit"
    Private strSave As String = "&Ghi"
    Private strSaveEn As String = "&Save"
    Private strExit As String = "Thoát"
    Private strExitEn As String = "Exit"
    Private strCancel As String = "&Hủy"
    Private strCancelEn As String = "&Cancel"
    ''' <summary>
    ''' Despite the str prefix these are colours: read-only fields get WhiteSmoke and editable
    ''' fields get White.
    ''' </summary>
    Private strBackColorControlSelect As Color = Color.WhiteSmoke
    Private strBackColorControlUnSelect As Color = Color.White
    ''' <summary>
    ''' When this is not empty the form is read-only. SetEnableChange disables every action button
    ''' except Exit, and loadDebtCustomer empties the list and returns.
    ''' </summary>
    Public strHistory As String = String.Empty
    ''' <summary>
    ''' Start from mDateWorking and then follow dtpThang after each month change. They feed the
    ''' number suffix and the duplicate-number check, while the MMyy part of the number comes from
    ''' dtpDate.
    ''' </summary>
    Public year As Integer = mDateWorking.Year
    Public month As Integer = mDateWorking.Month
    ''' <summary>
    ''' Separator between a customer ID and its name in the lookup list, giving display text such as
    ''' "ID - Name".
    ''' </summary>
    Private mstrNewLineString As String = " - "
    ''' <summary>
    ''' Set only by the second constructor; the parameterless one leaves it Nothing. SetEnableChange
    ''' passes it to mSetButtonContainerEnableChanged with panDetail.
    ''' </summary>
    Private _CustumerID As String
    ''' <summary>
    ''' Set by the catch in UpdateDebitCustomer. It makes btnEdit_Click stay in ADD or EDIT mode so
    ''' the user can correct the input and save again.
    ''' </summary>
    Private blnSaveFailed As Boolean
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub
    ''' <summary>
    ''' Same setup as the parameterless constructor, but it also keeps the given ID for the button
    ''' rules applied in SetEnableChange.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        Me._CustumerID = _itemID
    End Sub
#Region "FORM EVENT"
    ''' <summary>
    ''' Loads the store name and sign, then the customer lookup, and then sets dtpThang to the first
    ''' day of the working month. When that assignment changes the value, dtpThang_ValueChanged
    ''' applies the mode and fills the list.
    ''' </summary>
    Private Sub frmAddDebitCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mFillTitleControl(Me, mStrLang)
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Concatenating String.Empty turns a Nothing config value into an empty string before
            ' the comparison.
            If ConfigBus.GetItemByKey("SMSETCURY").Value & String.Empty = "ADDNO4" Then
                strCurSignByInput = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                strCurSignByInput = String.Empty
            End If
        End If
        loadCustomer()
        dtpThang.Value = New Date(year, month, 1)
        'Load Context Menu
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0
    End Sub
    ''' <summary>
    ''' Clears the detail fields and resets dtpDate to the default date that
    ''' mStrDefaultDateByMonthYear gives for the current month and year fields. It runs before an
    ''' add, on cancel, on delete and on a month change.
    ''' </summary>
    Private Sub initControl()
        txtObjectAddress.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtDoccument.Text = String.Empty
        txtDescription.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtAmount.Text = String.Empty
        dtpDate.Value = CDate(mStrDefaultDateByMonthYear(month, year))
    End Sub
    ''' <summary>
    ''' VIEW locks the fields and enables the list actions. ADD and EDIT unlock the fields and
    ''' disable the month picker, print, add and delete. txtNumber is never unlocked, so voucher
    ''' numbers only come from the generator. btnEdit is left alone in ADD and EDIT because it
    ''' serves as Save there.
    ''' </summary>
    Private Sub SetEnableChange(ByVal strCurState As String)

        If strCurState.ToUpper = "VIEW" Then
            'đối tượng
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
            txtObjectAddress.BackColor = strBackColorControlSelect
            txtObjectName.BackColor = strBackColorControlSelect
            txtDoccument.BackColor = strBackColorControlSelect
            txtDescription.BackColor = strBackColorControlSelect
            txtNumber.BackColor = strBackColorControlSelect
            txtAmount.BackColor = strBackColorControlSelect
            txtObjectID.BackColor = strBackColorControlSelect
        ElseIf strCurState.ToUpper = "ADD" Then
            'đối tượng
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
            txtObjectAddress.BackColor = strBackColorControlUnSelect
            txtObjectName.BackColor = strBackColorControlUnSelect
            txtDoccument.BackColor = strBackColorControlUnSelect
            txtDescription.BackColor = strBackColorControlUnSelect
            txtAmount.BackColor = strBackColorControlUnSelect
            txtObjectID.BackColor = strBackColorControlUnSelect

        ElseIf strCurState.ToUpper = "EDIT" Then
            'đối tượng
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
            txtObjectAddress.BackColor = strBackColorControlUnSelect
            txtObjectName.BackColor = strBackColorControlUnSelect
            txtDoccument.BackColor = strBackColorControlUnSelect
            txtDescription.BackColor = strBackColorControlUnSelect
            txtAmount.BackColor = strBackColorControlUnSelect
            txtObjectID.BackColor = strBackColorControlUnSelect

        End If

        ' Runs after the mode branch. The history check and the closed-month check below still
        ' have the last word on the buttons.
        mSetButtonContainerEnableChanged(Me.panDetail, _CustumerID)
        If strHistory <> String.Empty Then
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnEdit.Enabled = False
            btnExit.Enabled = True
            btnPrint.Enabled = False
            dtpThang.Enabled = False
            lsv.Items.Clear()
        End If
        ' When the CloseBook record for the month in dtpThang has Status True, add, delete and
        ' edit are turned off in every mode. That includes ADD and EDIT, where btnEdit is the Save
        ' button.
        If CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year) IsNot Nothing Then
            If CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year).Status = True Then
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = False
            End If
        End If
    End Sub
#End Region


#Region "CONTROL EVENT"

    ''' <summary>
    ''' Enter or Down moves focus to the next control and Up moves it back. SuppressKeyPress stops
    ''' the text box from also handling the key.
    ''' </summary>
    Private Sub keyEnterNextFocus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown, txtDoccument.KeyDown, txtDescription.KeyDown, txtObjectAddress.KeyDown, txtObjectName.KeyDown, txtAmount.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds lsv from ListByMonthYear for the current user. The columns are ID, number, date as
    ''' dd/MM/yyyy, object name, description, and amount formatted with no decimals. Any exception
    ''' is shown, which can leave the list only partly filled.
    ''' </summary>
    Private Sub loadDebtCustomer(ByVal month As Integer, ByVal year As Integer)
        Try
            lsv.Items.Clear()
            ' The list is cleared before this check, so history mode shows an empty list.
            If strHistory <> String.Empty Then
                Exit Sub
            End If
            Dim item As ListViewItem
            Dim orderNo As Integer
            Dim allItems As ArrayList = AddDebitCustomerBus.ListByMonthYear(month, year, mUserID)

            For Each objEntity As AddDebitCustomerEntity In allItems
                ' Seven slots, indices 0 to 6. Only 0 to 5 are filled, so the seventh stays
                ' Nothing.
                Dim strRow(6) As String
                strRow(0) = objEntity.ID
                strRow(1) = objEntity.Number & String.Empty
                strRow(2) = objEntity.Date.ToString("dd/MM/yyyy")
                strRow(3) = objEntity.ObjectName
                strRow(4) = objEntity.Description
                strRow(5) = mFormatNumber(CDbl(objEntity.Amount), 0)

                item = New ListViewItem(strRow)
                lsv.Items.Add(item)
                ' orderNo starts at 0, so the first row stays white, the second (orderNo 1) is
                ' AliceBlue, and the shading alternates from there.
                If orderNo Mod 2 <> 0 Then
                    item.BackColor = Color.AliceBlue
                End If
                orderNo += 1
            Next
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                ' Selecting the first row raises lsv_SelectedIndexChanged, which loads that record
                ' into the fields when in VIEW mode.
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & " phiếu."
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#Region "Special Method"
    ''' <summary>
    ''' Copies one record into the detail fields. When no record matches the ID, the fields keep
    ''' whatever they held, for example the cleared values after initControl. The store label
    ''' changes only when the record has a StoreID, so otherwise it keeps the previous name.
    ''' </summary>
    Public Sub loadInfo(ByVal id As String)
        Try
            Dim objEntity As AddDebitCustomerEntity = AddDebitCustomerBus.GetItemByKey(id)
            If objEntity Is Nothing Then
                Exit Sub
            End If
            txtNumber.Text = objEntity.Number
            dtpDate.Value = objEntity.Date
            txtObjectName.Text = objEntity.ObjectName
            txtObjectAddress.Text = objEntity.ObjectAddress
            txtDescription.Text = objEntity.Description
            txtDoccument.Text = objEntity.Doccument
            ' CStr shows the raw amount, unlike the no-decimal format used in the list column.
            txtAmount.Text = CStr(objEntity.Amount)
            txtObjectID.Text = objEntity.CustomerID
            If objEntity.StoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(objEntity.StoreID).Name
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Ignored outside VIEW so that clicking the list during an add or edit cannot overwrite the
    ''' fields being typed. Only the first selected item is used, and its index is kept for later
    ''' row updates.
    ''' </summary>
    Private Sub lsv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        If strTabChange <> "VIEW" Then
            Exit Sub
        End If
        Dim lstItem As System.Windows.Forms.ListView.SelectedListViewItemCollection = lsv.SelectedItems
        Dim strID As String
        Dim lvItem As ListViewItem
        strID = String.Empty
        For Each lvItem In lstItem
            strID = lvItem.SubItems(0).Text & String.Empty
            intRowIndex = lvItem.Index

            Exit For
        Next
        If strID <> String.Empty Then
            strCurrentID = strID
            loadInfo(strID)
        End If
    End Sub


    ''' <summary>
    ''' Switches to ADD, clears the fields and relabels Edit as Save and Exit as Cancel. The voucher
    ''' number is built as prefix, then the optional sign with a dash, then dtpDate as MMyy, then
    ''' the suffix from GetNewNumberAddDebitCustomer. For example, with sign "S1" it starts "GNS1-"
    ''' followed by four month-year digits.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        strTabChange = "ADD"
        SetEnableChange(strTabChange)
        initControl()
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
        End If
        dtpDate.Focus()
        mSetCaptionForButton(btnEdit, strSave, strSaveEn)
        mSetIconButton(btnEdit, 2)
        ' Forced on because btnEdit now acts as the Save button.
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, strCancel, strCancelEn)
        mSetIconButton(btnExit, 2)
        txtNumber.Text = strCurData & IIf(strCurSignByInput = String.Empty, String.Empty, strCurSignByInput & "-") & dtpDate.Value.ToString("MMyy").Replace("/", String.Empty) & AddDebitCustomerBus.GetNewNumberAddDebitCustomer(month, year, mStoreID)
    End Sub

    ''' <summary>
    ''' Has two roles. In VIEW it enters EDIT after the closed-day and store checks. In ADD or EDIT
    ''' it saves after validDetail and returns to VIEW only when the save did not fail.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If strTabChange = "VIEW" Then
            If lsv.Items.Count = 0 Then
                Exit Sub
            End If
            ' dtpDate holds the selected record's date after loadInfo, so this checks whether that
            ' record's day is closed.
            Dim iDCE As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not iDCE Is Nothing Then
                If iDCE.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, "Đã chốt ngày " & iDCE.Date.ToString("dd/MM/yyyy") & ".Bạn không thể sửa phiếu này.", mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            If strCurrentID <> String.Empty Then
                ' Blocks the edit when the record belongs to a store other than mStoreID. A record
                ' with an empty StoreID passes from any store. Appending String.Empty maps a
                ' Nothing StoreID to an empty string.
                If AddDebitCustomerBus.GetItemByKey(strCurrentID).StoreID & String.Empty <> mStoreID And AddDebitCustomerBus.GetItemByKey(strCurrentID).StoreID & String.Empty <> String.Empty Then
                    mShowMessage(String.Empty, String.Empty, "Bạn không thể sửa phiếu này.Click buton thêm mới để chuyển sang cửa hàng khác .", mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            strTabChange = "EDIT"
            SetEnableChange(strTabChange)
            mSetCaptionForButton(btnEdit, strSave, strSaveEn)
            mSetIconButton(btnEdit, 2)
            mSetCaptionForButton(btnExit, strCancel, strCancelEn)
            mSetIconButton(btnExit, 2)
            dtpDate.Focus()
        ElseIf (strTabChange = "ADD" Or strTabChange = "EDIT") AndAlso validDetail() Then
            UpdateDebitCustomer()
            If blnSaveFailed Then Exit Sub
            strTabChange = "VIEW"
            SetEnableChange(strTabChange)
            mSetCaptionForButton(btnEdit, strEdit, strEditEn)
            mSetIconButton(btnEdit, 1)
            mSetCaptionForButton(btnExit, strExit, strExitEn)
            mSetIconButton(btnExit, 1)
        End If
    End Sub
    ''' <summary>
    ''' In VIEW this closes the form. Otherwise it cancels: the fields are cleared and strCurrentID
    ''' is reloaded. After a cancelled add this shows the previously selected record again, or
    ''' leaves the fields empty if none matches.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If strTabChange.ToUpper = "VIEW" Then
            Me.Close()
        Else
            strTabChange = "VIEW"
            initControl()
            SetEnableChange(strTabChange)
            loadInfo(strCurrentID)
            mSetCaptionForButton(btnEdit, strEdit, strEditEn)
            mSetIconButton(btnEdit, 1)
            mSetCaptionForButton(btnExit, strExit, strExitEn)
            mSetIconButton(btnExit, 1)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same closed-day and store checks as edit and then asks for confirmation. The
    ''' record is only given status DA_XOA, its row is removed, and the first remaining row is
    ''' selected.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then
            Exit Sub
        End If
        Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not objCloseDateEntity Is Nothing Then
            If objCloseDateEntity.IsClosed Then
                mShowMessage(String.Empty, String.Empty, "Đã chốt ngày " & objCloseDateEntity.Date.ToString("dd/MM/yyyy") & ".Bạn không thể sửa phiếu này.", mStrCaptionMessage)
                Exit Sub
            End If
        End If
        If strCurrentID <> String.Empty Then
            If AddDebitCustomerBus.GetItemByKey(strCurrentID).StoreID & String.Empty <> mStoreID And AddDebitCustomerBus.GetItemByKey(strCurrentID).StoreID & String.Empty <> String.Empty Then
                mShowMessage(String.Empty, String.Empty, "Bạn không thể xóa phiếu này.Click buton thêm mới để chuyển sang cửa hàng khác .", mStrCaptionMessage)
                Exit Sub
            End If
        End If
        If mShowMessage("Thông báo", mCONST_YESNO, "Bạn có chắc chắn muốn xóa phiếu " & txtNumber.Text & " không?", mStrCaptionMessage) = DialogResult.Yes Then
            initControl()
            AddDebitCustomerBus.UpdateStatus(strCurrentID, LEntityStatus.DA_XOA)
            strCurrentID = String.Empty
            ' Guards against a stale index that is past the end of the list.
            If intRowIndex < lsv.Items.Count Then
                lsv.Items.RemoveAt(intRowIndex)
            End If
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                ' Selecting the first row reloads its details. If no rows are left, the fields
                ' stay cleared.
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & " phiếu."
        End If
    End Sub

    ''' <summary>
    ''' Printing needs a current record. strCurrentID is empty after a month change or a delete
    ''' until a row is selected.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If strCurrentID <> String.Empty Then
            printcase1()
        End If
    End Sub
#Region "Private Method"

#Region "Printcase1"
    ''' <summary>
    ''' Opens frmPrintGeneral as an MDI child of this form's parent. It passes "AddDebitCustomer" as
    ''' both the title and the date-key arguments, together with the record ID and the voucher date.
    ''' </summary>
    Private Sub printcase1()
        Dim strDate As String = "AddDebitCustomer"
        Dim strTitle As String = "AddDebitCustomer"
        Dim formPrintDailyTransaction As New frmPrintGeneral(strTitle, strCurrentID, strDate, dtpDate.Value.Date)
        formPrintDailyTransaction.MdiParent = Me.ParentForm
        mShowForm(formPrintDailyTransaction)
    End Sub

#End Region

#Region "ValidDetail"
    ''' <summary>
    ''' Checks run in this order: closed day, then a required customer ID, then the voucher date
    ''' lying in the month shown in dtpThang. After that, ADD regenerates a duplicate number, and an
    ''' empty amount is defaulted. The first failure shows a message, focuses the field and returns
    ''' False.
    ''' </summary>
    Private Function validDetail() As Boolean
        Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not objCloseDateEntity Is Nothing Then
            If objCloseDateEntity.IsClosed Then
                Dim title As String = String.Empty
                Dim msg As String = String.Empty
                mShowMessage(title, msg, "Đã chốt ngày " & objCloseDateEntity.Date.ToString("dd/MM/yyyy") & ".Bạn không thể thêm mới/sửa phiếu này", mStrCaptionMessage)
                Return False
            End If
        End If

        If txtObjectID.Text = String.Empty Then
            mShowMessage("Thông báo", "Lỗi nhập liệu", "Mã khách hàng không được để trống.", mStrCaptionMessage)
            txtObjectID.Focus()
            Return False
        End If
        ' Month and year must both match. For example, a voucher dated in month 5 fails while
        ' dtpThang shows month 4, even when the year is the same.
        If dtpDate.Value.Month <> dtpThang.Value.Month Or dtpDate.Value.Year <> dtpThang.Value.Year Then
            mShowMessage("Thông báo", "Lỗi nhập liệu", "Bạn cần kiểm tra tháng lập phải bằng tháng trên lưới.", mStrCaptionMessage)
            dtpDate.Focus()
            Return False
        End If

        If strTabChange = "ADD" Then
            ' A duplicate number in ADD does not stop the save. A fresh number replaces it and the
            ' function still returns True, so saving goes on with the new number.
            If AddDebitCustomerBus.IsExistNumber(txtNumber.Text, month, year, mStoreID) Then
                mShowMessage("Số phiếu đã tồn tại", "Kiểm tra số phiếu", "Số phiếu " & txtNumber.Text & " đã tồn tại. Hệ thống sẽ cấp phát số phiếu mới.", mStrCaptionMessage)
                Dim strDefaultNumber As String = strCurData & IIf(strCurSignByInput = String.Empty, String.Empty, strCurSignByInput & "-") & dtpDate.Value.ToString("MMyy").Replace("/", String.Empty) & AddDebitCustomerBus.GetNewNumberAddDebitCustomer(month, year, mStoreID)
                txtNumber.Text = strDefaultNumber
            End If
        End If
        ' An empty amount becomes "0", so it is saved as zero and shown as 0 in the list.
        If txtAmount.Text = String.Empty Then
            txtAmount.Text = "0"
        End If
        Return True
    End Function
#End Region
#Region "Update DebitCustomer"
    ''' <summary>
    ''' ADD builds a new entity whose RootID is its own new ID, with status 1, the server time and
    ''' the current store, and inserts it at the top of the list. EDIT loads the current record,
    ''' gives it a new ID while keeping RootID and StoreID, retires the old ID to history and adds
    ''' the copy. Any exception sets blnSaveFailed.
    ''' </summary>
    Private Sub UpdateDebitCustomer()
        blnSaveFailed = False
        Try
            If strTabChange.ToUpper = "ADD" Then
                Dim objEntity As New AddDebitCustomerEntity
                With objEntity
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
                    .CustomerID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = mStoreID
                End With

                AddDebitCustomerBus.AddNew(objEntity)
                ' Seven slots like the rows built in loadDebtCustomer. Here the date and amount
                ' come from the control text, so their format can differ from reloaded rows until
                ' the list is refreshed.
                Dim data(6) As String
                strCurrentID = objEntity.ID
                data(0) = strCurrentID
                data(1) = txtNumber.Text
                data(2) = dtpDate.Text
                data(3) = txtObjectName.Text
                data(4) = txtDescription.Text
                data(5) = txtAmount.Text
                Dim itemNew As New ListViewItem(data)
                ' Inserted at the top, and intRowIndex is set to match, so a following edit or
                ' delete acts on this row.
                lsv.Items.Insert(0, itemNew)
                intRowIndex = 0
                lblCount.Text = lsv.Items.Count & " phiếu."
            ElseIf strTabChange.ToUpper = "EDIT" Then
                Dim objEntity As AddDebitCustomerEntity = AddDebitCustomerBus.GetItemByKey(strCurrentID)
                With objEntity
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
                    .CustomerID = txtObjectID.Text
                    .ObjectName = txtObjectName.Text
                    .ObjectAddress = txtObjectAddress.Text
                    .StoreID = objEntity.StoreID & String.Empty
                End With
                ' The old row is retired to history before the replacement is added. strCurrentID
                ' moves to the new ID only after both calls return.
                AddDebitCustomerBus.UpdateStatus(strCurrentID, LEntityStatus.LICH_SU)
                AddDebitCustomerBus.AddNew(objEntity)
                strCurrentID = objEntity.ID

                ' The existing list row is rewritten in place, including its ID column, so that
                ' selecting it again loads the new record rather than the history one.
                If intRowIndex < lsv.Items.Count Then
                    Dim itemX As ListViewItem = lsv.Items.Item(intRowIndex)
                    itemX.SubItems(0).Text = objEntity.ID
                    itemX.SubItems(1).Text = txtNumber.Text
                    itemX.SubItems(2).Text = dtpDate.Text
                    itemX.SubItems(3).Text = txtObjectName.Text
                    itemX.SubItems(4).Text = txtDescription.Text
                    itemX.SubItems(5).Text = txtAmount.Text
                End If

            End If
        Catch ex As Exception
            blnSaveFailed = True
            mShowException(ex)
        End Try
    End Sub
#End Region
#End Region
    ''' <summary>
    ''' Enter or Down on either date picker moves focus forward. Up is not handled here, so it keeps
    ''' its normal effect on the picker.
    ''' </summary>
    Private Sub dtpDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDate.KeyDown, dtpThang.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Only in ADD mode. If the chosen day is closed, the date moves forward one day and focus
    ''' returns, so leaving the picker again checks the new day. The number is then regenerated
    ''' because the MMyy part may have changed.
    ''' </summary>
    Private Sub dtpDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Validated
        If strTabChange = "ADD" Then
            Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not objCloseDateEntity Is Nothing Then
                If objCloseDateEntity.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, "Đã chốt ngày " & objCloseDateEntity.Date.ToString("dd/MM/yyyy") & ".Bạn không thể lập phiếu vào ngày này.", mStrCaptionMessage)
                    dtpDate.Value = dtpDate.Value.AddDays(1)
                    dtpDate.Focus()
                End If
            End If
            txtNumber.Text = strCurData & IIf(strCurSignByInput = String.Empty, String.Empty, strCurSignByInput & "-") & dtpDate.Value.ToString("MMyy").Replace("/", String.Empty) & AddDebitCustomerBus.GetNewNumberAddDebitCustomer(month, year, mStoreID)
        End If
    End Sub
#Region "Case Month and Year Change"
    ''' <summary>
    ''' Reapplies the mode first, so the closed-month check uses the new month. It then clears the
    ''' current record, moves the month and year fields to the new value, clears the fields and
    ''' reloads the list. The picker is disabled in ADD and EDIT, so this normally runs in VIEW or
    ''' from the Load handler.
    ''' </summary>
    Private Sub dtpThang_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpThang.ValueChanged
        SetEnableChange(strTabChange)
        strCurrentID = String.Empty
        month = dtpThang.Value.Month
        year = dtpThang.Value.Year
        initControl()
        loadDebtCustomer(dtpThang.Value.Month, dtpThang.Value.Year)

    End Sub
#End Region
#Region "Load Customer"


    ''' <summary>
    ''' Builds the customer lookup for the current user. Each entry uses the customer ID as its
    ''' value and "ID - Name" as its display text, and the list is handed to txtObjectID through
    ''' SetArrSoucre.
    ''' </summary>
    Private Sub loadCustomer()
        Try
            Dim arrCustomer As ArrayList = CustomerBus.GetListArrByUserID(mUserID)
            Dim arrTemp As New ArrayList
            Dim arrOut As New ArrayList
            For Each customer As CustomerEntity In arrCustomer
                Dim obj As New UserCtr.ObjectForListBox(customer.ID, customer.ID & mstrNewLineString & customer.Name)
                arrOut.Add(obj)
            Next
            txtObjectID.ValueMember = "ID"
            txtObjectID.DisplayMember = "Name"
            txtObjectID.SetArrSoucre = arrOut
        Catch Ex As Exception
            mShowException(Ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Enter always advances focus. Down and Up move focus only while blnShowList is False;
    ''' otherwise they are left to the control. F4 opens the customer list form as a dialog and then
    ''' reloads the lookup, and F5 only reloads it. Both are ignored in VIEW.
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
            If strTabChange = "VIEW" Then
                Exit Sub
            End If
            Dim objMenuEntity As MenuEntity = MenuBus.GetItemByCommand("CUSTOMERLIST")
            ' The customer form gets the itemID of the menu entry whose command is CUSTOMERLIST.
            Dim frmCustomer As New frmCustomerList(objMenuEntity.itemID)
            mShowFromDialog(frmCustomer)
            loadCustomer()
        ElseIf e.KeyCode = Keys.F5 Then
            If strTabChange = "VIEW" Then
                Exit Sub
            End If
            loadCustomer()
        End If
    End Sub


    ''' <summary>
    ''' Skipped while the drop-down list is open and in VIEW. Otherwise it fills the name and
    ''' address from the typed customer ID.
    ''' </summary>
    Private Sub txtObjectID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.Validated
        Try

            If txtObjectID.blnShowList Then
                Exit Sub
            End If
            If strTabChange = "VIEW" Then
                Exit Sub
            End If
            Dim strCustomerID As String = txtObjectID.Text
            updateObjectInfoByCustomerID(strCustomerID)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A known ID copies the customer's name and address. An unknown ID blanks the ID but leaves
    ''' name and address as typed, so validDetail then rejects the empty ID.
    ''' </summary>
    Private Sub updateObjectInfoByCustomerID(ByVal strCustomerID As String)
        Dim objCustomerEntity As CustomerEntity = CustomerBus.GetItemByKey(strCustomerID)
        If Not objCustomerEntity Is Nothing Then
            txtObjectName.Text = objCustomerEntity.Name
            txtObjectAddress.Text = objCustomerEntity.Address
        Else
            txtObjectID.Text = String.Empty
        End If
    End Sub


#Region "ContextMenu"


    ''' <summary>
    ''' The context menu items forward to the buttons only when the mode and the button state agree.
    ''' Add, Edit, Delete, Print and Exit work in VIEW; Save and Cancel work outside it.
    ''' </summary>
    Private Sub cMenuShortKey_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If strTabChange = "VIEW" And btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub cMenuShortKey_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If strTabChange = "VIEW" And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub cMenuShortKey_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If strTabChange = "VIEW" And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub cMenuShortKey_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If strTabChange = "VIEW" And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    Private Sub cMenuShortKey_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Not binds more loosely than =, so this reads as Not (strTabChange = "VIEW") combined
        ' with btnEdit.Enabled.
        If Not strTabChange = "VIEW" And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub cMenuShortKey_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not strTabChange = "VIEW" And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub cMenuShortKey_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        ' In VIEW, btnExit_Click closes the form.
        If strTabChange = "VIEW" And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Makes ID the current record and selects every row whose first column matches it. In VIEW,
    ''' that selection makes lsv_SelectedIndexChanged load the record into the fields.
    ''' </summary>
    Public Sub SelectListViewItem(ByVal ID As String)
        strCurrentID = ID
        Dim item As ListViewItem
        For Each item In lsv.Items
            If item.SubItems(0).Text = ID Then
                lsv.Focus()
                item.Selected = True
            End If
        Next
    End Sub
End Class
