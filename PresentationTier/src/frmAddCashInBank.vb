' A Windows form for adding, editing, deleting and printing cash-in-bank records for one month,
' backed by AddCashInBankBus. The month picker dtpThang sets the period held in _month/_year,
' LoadListNhapKho fills lsv, and selecting a row loads its details through ShowOldRecord and
' loadInfo. strType holds the mode (show, add or edit), and mSaveRecord applies that mode to the
' controls. btnEdit enters edit mode from Show mode and saves in Add/Edit mode, while btnExit
' cancels or closes. Edits add a copy with a new ID and mark the old row LICH_SU, deletes set
' DA_XOA, and closed dates, closed months, other stores' vouchers and history mode block changes.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Public Class frmAddCashInBank

    ''' <summary>
    ''' Current mode of the form, compared against ResString.LoadTheShow, LoadTheAdd and
    ''' LoadTheEdit; starts in Show mode.
    ''' </summary>
    Private strType As String = ResString.LoadTheShow
    ''' <summary>
    ''' ID of the record whose details are on screen; empty after a delete or a month change, and
    ''' replaced by the new ID after each edit.
    ''' </summary>
    Private _cashinbankID As String = String.Empty
    Private _rowNo As Integer ' lưu thứ tự được selected trong listview
    ''' <summary>
    ''' Prefix placed at the start of every generated voucher number.
    ''' </summary>
    Private strYearMonth As String = ResString.LoadStrKey
    ''' <summary>
    ''' Store sign inserted into generated numbers; set on load only when the sales-prefix config
    ''' asks for it, otherwise empty so the sign and its separator are left out.
    ''' </summary>
    Private _strStoreSigned As String = String.Empty
    Private _strDeleteCaption As String = ResString.LoadDeleteCaptionKey
    Private _strDeleteDescription As String = ResString.LoadDeleteDescription
    ''' <summary>
    ''' Set by mAddNewUpdate when saving threw, so btnEdit_Click stays in Add/Edit mode instead of
    ''' returning to Show mode.
    ''' </summary>
    Private _saveFailed As Boolean
    Private _strEditCaption As String = ResString.LoadEditCaptionKey
    Private _strEditDescription As String = ResString.LoadEditDescription
    Private _strCancelCaption As String = ResString.LoadNoKey
    Private _strCancelDescription As String = ResString.LoadNodescription
    Private _strCloseCaption As String = ResString.LoadExitCaption
    Private _strCloseDescription As String = ResString.LoadExitDescription
    ''' <summary>
    ''' When non-empty, the form is view-only: the list is never filled and mSaveRecord disables
    ''' every action but Exit.
    ''' </summary>
    Public strHistory As String = String.Empty
    ''' <summary>
    ''' Month and year of the listed period, taken from dtpThang; used for list loading, default
    ''' dates and number generation.
    ''' </summary>
    Private _month As Integer
    Private _year As Integer
    Private _strListTextSeparate As String = ResString.LoadListTextSeparate
    Dim _colorRead As Color = Color.WhiteSmoke   'Đổi màu khi ở chế độ chỉ đọc.
    Dim _colorWrite As Color = Color.White   'Đổi màu khi ở chế dộ cho nhập.
    Dim _strItemID As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SMmodule.mCloseOnEscape(Me)
    End Sub


    ''' <summary>
    ''' Same as the parameterless constructor, but also keeps the menu item ID that mSaveRecord
    ''' passes to the shared button-enabling helper; the other constructor leaves it Nothing.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SMmodule.mCloseOnEscape(Me)
        _strItemID = _itemID
    End Sub

    Private Sub frmAddCashInBank_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)
        'Gắn tên cửa hàng, thêm kí hiệu cửa hàng vào chuỗi
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Appending String.Empty turns a Nothing config value into an empty string, so the
            ' comparison cannot fail on a missing value.
            If (ConfigBus.GetItemByKey(ResString.lblSalesPrefix).Value & String.Empty) = ResString.rdPrefix Then
                _strStoreSigned = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                _strStoreSigned = String.Empty
            End If
        End If
        Call LoadListBank()
        ' _month/_year are read before the picker is reset below; if that reset changes the value,
        ' dtpDateValueChanged runs and overwrites them with the new month before the list is
        ' loaded.
        _month = dtpThang.Value.Month
        _year = dtpThang.Value.Year
        With dtpThang
            .Value = New DateTime(Now.Year, Now.Month, 1)
            ' Loads the list for _month/_year, which already reflect the reset picker if its
            ' ValueChanged handler ran.
            Call LoadListNhapKho(_month, _year)
            ' The short-key context menu is attached to the form but kept invisible; its item
            ' handlers at the end of the class route to the button handlers.
            cMenuShortKey.Visible = False
            Me.ContextMenuStrip = cMenuShortKey
            cMenuShortKey.Opacity = 0
        End With

    End Sub
    ''' <summary>
    ''' Clears the detail fields and sets the date to the default for the listed month, so a new
    ''' entry starts inside the period shown.
    ''' </summary>
    Private Sub ResetControl()
        txtDoccument.Text = String.Empty
        txtDescription.Text = String.Empty
        txtNumber.Text = String.Empty
        txtAmount.Text = String.Empty
        dtpDate.Value = SMmodule.mStrDefaultDateByMonthYear(_month, _year)
        txtBankID.Text = String.Empty
        txtBankName.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Despite its name, this saves nothing: it switches the detail controls and buttons between
    ''' read-only Show mode and writable Add/Edit mode.
    ''' </summary>
    Private Sub mSaveRecord(ByVal e As String)
        If e.ToUpper = ResString.LoadTheShow Then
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
            Me.txtDoccument.BackColor = _colorRead
            Me.txtDescription.BackColor = _colorRead
            Me.txtNumber.BackColor = _colorRead
            Me.txtAmount.BackColor = _colorRead
            Me.txtBankID.ReadOnly = True
            Me.txtBankID.BackColor = _colorRead
            Me.txtBankName.ReadOnly = True
            Me.txtBankName.BackColor = _colorRead
        ElseIf e.ToUpper = ResString.LoadTheAdd Then
            ' Add and Edit modes are identical here; neither touches txtNumber's read-only state
            ' or btnEdit, which the callers re-enable as the save button.
            Me.txtDoccument.ReadOnly = False
            Me.txtDescription.ReadOnly = False
            Me.txtAmount.ReadOnly = False
            Me.dtpDate.Enabled = True
            Me.dtpThang.Enabled = False
            Me.btnPrint.Enabled = False
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.txtDoccument.BackColor = _colorWrite
            Me.txtDescription.BackColor = _colorWrite
            Me.txtAmount.BackColor = _colorWrite
            Me.txtBankID.ReadOnly = False
            Me.txtBankID.BackColor = _colorWrite
            Me.txtBankName.ReadOnly = False
            Me.txtBankName.BackColor = _colorWrite
        ElseIf e.ToUpper = ResString.LoadTheEdit Then
            Me.txtDoccument.ReadOnly = False
            Me.txtDescription.ReadOnly = False
            Me.txtAmount.ReadOnly = False
            Me.dtpDate.Enabled = True
            Me.dtpThang.Enabled = False
            Me.btnPrint.Enabled = False
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.txtDoccument.BackColor = _colorWrite
            Me.txtDescription.BackColor = _colorWrite
            Me.txtAmount.BackColor = _colorWrite
            Me.txtBankID.ReadOnly = False
            Me.txtBankID.BackColor = _colorWrite
            Me.txtBankName.ReadOnly = False
            Me.txtBankName.BackColor = _colorWrite
        End If

        'Đặt chế độ Enable cho Button của form
        SMmodule.mSetButtonContainerEnableChanged(Me.panDetail, _strItemID)
        ' xét ở chế độ xem danh sách
        If strHistory <> String.Empty Then
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnExit.Enabled = True
            Me.btnPrint.Enabled = False
            Me.dtpThang.Enabled = False
            Me.lsv.Items.Clear()
        End If
        ' If the month chosen in dtpThang is marked closed by CloseBookBus, add, delete and edit
        ' stay disabled whatever the mode.
        If CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year) IsNot Nothing AndAlso CloseBookBus.GetItemByKey(dtpThang.Value.Month, dtpThang.Value.Year).Status Then
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnEdit.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down moves focus to the next control and Up moves it back; suppressing the key
    ''' stops the default beep or caret move.
    ''' </summary>
    Private Sub mAddNewByEnterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown, txtDoccument.KeyDown, txtDescription.KeyDown, txtAmount.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Clears the list first, so in history mode it stays empty; otherwise each record of the month
    ''' for the current user becomes one row.
    ''' </summary>
    Private Sub LoadListNhapKho(ByVal month As Integer, ByVal year As Integer)
        Try
            lsv.Items.Clear()

            If strHistory <> String.Empty Then
                Exit Sub
            End If

            Dim _entity As ArrayList = AddCashInBankBus.ListByMonthYear(month, year, mUserID)
            Dim lv As ListViewItem
            Dim i As Integer
            For Each addCashInBank As AddCashInBankEntity In _entity
                ' arr(5) gives six slots, of which indexes 0 to 4 are filled: ID, number, date,
                ' description and formatted amount, matching the columns read back by
                ' ShowOldRecord and mAddNewUpdate.
                Dim arr(5) As String
                arr(0) = addCashInBank.ID
                arr(1) = addCashInBank.Number & String.Empty
                arr(2) = addCashInBank.Date.ToString(ResString.LoadDateTimeFormat)
                arr(3) = addCashInBank.Description
                arr(4) = SMmodule.mFormatNumber(addCashInBank.Amount, 0)
                lv = New ListViewItem(arr)
                lsv.Items.Add(lv)
                ' i starts at 0, so the 2nd, 4th, 6th... rows get the AliceBlue background.
                If i Mod 2 <> 0 Then
                    lv.BackColor = Color.AliceBlue
                End If
                i += 1
            Next
            If Me.lsv.Items.Count > 0 Then
                lsv.Focus()
                ' Selecting the first row raises SelectedIndexChanged, so ShowOldRecord loads its
                ' details when the form is in Show mode.
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & ResString.LoadNumberOfRowsInList
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the stored record into the detail controls; an unknown or empty ID leaves the
    ''' controls as they are.
    ''' </summary>
    Public Sub loadInfo(ByVal id As String)
        Try
            Dim _entity As AddCashInBankEntity
            _entity = AddCashInBankBus.GetItemByKey(id)

            If _entity Is Nothing Then Exit Sub
            txtNumber.Text = _entity.Number
            dtpDate.Value = _entity.Date
            txtDescription.Text = _entity.Description
            txtDoccument.Text = _entity.Doccument
            txtAmount.Text = _entity.Amount
            txtBankID.Text = _entity.BankID
            txtBankName.Text = _entity.BankName
            ' The store name is replaced only when the record has a store; otherwise the label
            ' keeps its current text.
            If _entity.StoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(_entity.StoreID).Name
            End If
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    Private Sub ShowOldRecord(ByVal sender As Object, ByVal e As EventArgs) Handles lsv.SelectedIndexChanged
        ' Selection changes during Add or Edit are ignored, so typed values are not overwritten by
        ' the list.
        If strType <> ResString.LoadTheShow Then Exit Sub
        Dim index As ListView.SelectedListViewItemCollection = lsv.SelectedItems
        Dim strID As String = String.Empty
        ' Only the first selected item is used; its index is remembered so delete and edit can
        ' update the same row.
        For Each lvItem As ListViewItem In index
            strID = lvItem.SubItems(0).Text & String.Empty
            _rowNo = lvItem.Index
            Exit For
        Next

        If strID <> String.Empty Then
            _cashinbankID = strID
            loadInfo(strID)
        Else
            ' No selection means the details are cleared.
            ResetControl()
            txtDescription.Text = String.Empty
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Starts a new entry: switches to Add mode, clears the fields, turns btnEdit into the save
    ''' button and btnExit into cancel, then generates a voucher number.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click

        strType = (ResString.LoadTheAdd)
        mSaveRecord(strType)
        ResetControl()
        txtDescription.Text = ResString.txtDescription
        If SMmodule.mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(SMmodule.mStoreID).Name
        End If

        dtpDate.Focus()
        mSetCaptionForButton(Me.btnEdit, _strEditCaption, _strEditDescription)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True         ' active nút Edit để bắt đầu sủa

        mSetCaptionForButton(btnExit, _strCloseCaption, _strCloseDescription)
        mSetIconButton(btnExit, 2) ' đặt lại Icon cho Cancel
        ' The number is strYearMonth, then the store sign plus separator if any, then dtpDate in
        ' the code format with colons removed, then the next sequence from AddCashInBankBus for
        ' _month/_year and the store; dtpDate.Validated rebuilds it when the date changes.
        txtNumber.Text = strYearMonth & IIf(_strStoreSigned = String.Empty, String.Empty, _strStoreSigned & ResString.LoadSignSeparate) & dtpDate.Value.ToString(ResString.LoadDateTimeFormatForCode).Replace(ResString.FormatColon, String.Empty) & AddCashInBankBus.GetNewNumberAddCashInBank(_month, _year, mStoreID)
    End Sub
    ''' <summary>
    ''' One button with two roles: in Show mode it checks that the record may be changed and enters
    ''' Edit mode; in Add/Edit mode it validates, saves and returns to Show mode.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        If strType = ResString.LoadTheShow Then
            If lsv.Items.Count = 0 Then Exit Sub

            'Nếu ngày đã khóa thì disabled textbox và các nút
            Dim _closeDate As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            ' A record whose date is closed in CloseDateBus cannot be edited.
            If Not _closeDate Is Nothing AndAlso _closeDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, ResString.LoadErrCloseDate1 & _closeDate.Date.ToString(ResString.LoadDateTimeFormat) & ResString.LoadErrCloseDate2_2, SMmodule.mStrCaptionMessage)
                Exit Sub
            End If

            ' kiểm tra tính phi tuyến
            If _cashinbankID <> String.Empty Then
                ' Only a record with a non-empty StoreID different from the current store is
                ' blocked; a record with no store may be edited from any store.
                If (AddCashInBankBus.GetItemByKey(_cashinbankID).StoreID & String.Empty <> mStoreID) And AddCashInBankBus.GetItemByKey(_cashinbankID).StoreID & String.Empty <> String.Empty Then
                    mShowMessage(String.Empty, String.Empty, ResString.VOUCHER_DIFFERENT_STORE, SMmodule.mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            strType = (ResString.LoadTheEdit)
            mSaveRecord(strType)

            mSetCaptionForButton(Me.btnEdit, _strEditCaption, _strEditDescription)
            mSetIconButton(btnEdit, 2)              ' chuyển thành nút điều khiển lưu

            mSetCaptionForButton(btnExit, _strCloseCaption, _strCloseDescription)
            mSetIconButton(btnExit, 2)

            Me.dtpDate.Focus()
        ElseIf strType = ResString.LoadTheAdd Or strType = ResString.LoadTheEdit Then
            ' Validation failures leave the form in Add/Edit mode so the user can correct the
            ' entry.
            If mCheckDateTime() = False Then
                Exit Sub
            End If

            mAddNewUpdate()
            ' A failed save keeps Add/Edit mode so the entered values are not lost.
            If _saveFailed Then Exit Sub

            strType = (ResString.LoadTheShow)
            mSaveRecord(strType)
            ' Restores the Show-mode captions and icons on btnEdit and btnExit.
            mSetCaptionForButton(Me.btnEdit, _strDeleteCaption, _strDeleteDescription)
            mSetIconButton(btnEdit, 1)
            mSetCaptionForButton(btnExit, _strCancelCaption, _strCancelDescription)
            mSetIconButton(btnExit, 1)

        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' In Show mode this closes the form; in Add/Edit it drops the changes and reloads the last
    ''' selected record, which for a cancelled add is the record shown before Add was pressed.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        If strType.ToUpper = ResString.LoadTheShow Then
            Me.Close()
            Exit Sub
        End If
        strType = (ResString.LoadTheShow)
        ResetControl()
        mSaveRecord(strType)
        loadInfo(_cashinbankID)
        mSetCaptionForButton(Me.btnEdit, _strDeleteCaption, _strDeleteDescription)
        mSetIconButton(btnEdit, 1)
        mSetCaptionForButton(btnExit, _strCancelCaption, _strCancelDescription)
        mSetIconButton(btnExit, 1)
    End Sub
    ''' <summary>
    ''' Soft-deletes the selected record after the closed-date and store checks and a Yes
    ''' confirmation.
    ''' </summary>
    Private Sub DeleteAddCashInBank(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then Exit Sub

        'Nếu ngày đã khóa thì disabled textbox và các nút
        Dim _closeDate As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not _closeDate Is Nothing AndAlso _closeDate.IsClosed Then
            mShowMessage(String.Empty, String.Empty, ResString.LoadErrCloseDate1 & _closeDate.Date.ToString(ResString.LoadDateTimeFormat) & ResString.LoadErrCloseDate2_2, SMmodule.mStrCaptionMessage)
            Exit Sub
        End If

        ' kiểm tra tính phi tuyến
        If _cashinbankID <> String.Empty Then
            If (AddCashInBankBus.GetItemByKey(_cashinbankID).StoreID & String.Empty <> mStoreID) And AddCashInBankBus.GetItemByKey(_cashinbankID).StoreID & String.Empty <> String.Empty Then
                mShowMessage(String.Empty, String.Empty, ResString.VOUCHER_YOU_CAN_NOT_DO_IT, SMmodule.mStrCaptionMessage)
                Exit Sub
            End If
        End If

        If mShowMessage(ResString.LoadMessageDelete, ResString.LoadCaptionConfirm, ResString.LoadDeleteNumber & txtNumber.Text & ResString.LoadColon, SMmodule.mStrCaptionMessage) _
            = Windows.Forms.DialogResult.Yes Then

            ' The record is kept with status DA_XOA rather than removed, and the row is dropped
            ' from the list only locally.
            AddCashInBankBus.UpdateStatus(_cashinbankID, LEntityStatus.DA_XOA)
            _cashinbankID = String.Empty
            ' The bounds check guards against a stale _rowNo, e.g. with 3 rows and _rowNo 2 row 2
            ' is removed, but with _rowNo 3 nothing is.
            If _rowNo < lsv.Items.Count Then
                lsv.Items.RemoveAt(_rowNo)
            End If
            If Me.lsv.Items.Count > 0 Then
                lsv.Focus()
                ' Selecting the first remaining row loads it through ShowOldRecord, which also
                ' sets _cashinbankID again.
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & ResString.LoadNumberOfRowsInList
        End If
    End Sub
    ''' <summary>
    ''' Printing needs a record on screen; with no current ID the click does nothing.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        If _cashinbankID <> String.Empty Then
            btnPrint_Click()
        End If
    End Sub
    Private Sub btnPrint_Click()

        Dim _preCode As String = ResString.txtNumber
        Dim strReportCode As String
        strReportCode = ResString.txtNumber
        ' Opens the shared print form for this voucher ID, using ResString.txtNumber as both
        ' report code and prefix and the voucher date.
        Dim frm As New frmPrintGeneral(strReportCode, _cashinbankID, _preCode, dtpDate.Value.Date)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub
    ''' <summary>
    ''' Checks run before saving; it returns False on a closed date or a missing bank, and it may
    ''' change the number and amount as side effects.
    ''' </summary>
    Private Function mCheckDateTime() As Boolean
        ' Nếu ngày đã khóa thì Disable các nút
        Dim _closeDate As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not _closeDate Is Nothing AndAlso _closeDate.IsClosed Then
            mShowMessage(String.Empty, String.Empty, ResString.LoadErrCloseDate1 & _closeDate.Date.ToString(ResString.LoadDateTimeFormat) & ResString.LoadErrCloseDate2_1, SMmodule.mStrCaptionMessage)
            Return False
        End If
        If txtBankID.Text = String.Empty Then
            mShowMessage(ResString.LoadMessageDelete, ResString.LoadErrorCommon, ResString.LoadErrorNumberBank, SMmodule.mStrCaptionMessage)
            txtBankID.Focus()
            Return False
        End If
        If strType = ResString.LoadTheAdd Then
            ' A duplicate number in Add mode is not an error: after the warning a fresh number is
            ' generated and the save goes ahead with it.
            If AddCashInBankBus.IsExistNumber(txtNumber.Text, _month, _year, mStoreID) Then
                mShowMessage(ResString.LoadMessageWarning, ResString.LoadCaptionWarning, ResString.LoadExistNumber1 & txtNumber.Text & ResString.LoadExistNumber2, SMmodule.mStrCaptionMessage)
                txtNumber.Text = strYearMonth & IIf(_strStoreSigned = String.Empty, String.Empty, _strStoreSigned & ResString.LoadSignSeparate) & dtpDate.Value.ToString(ResString.LoadDateTimeFormatForCode).Replace(ResString.FormatColon, String.Empty) & AddCashInBankBus.GetNewNumberAddCashInBank(_month, _year, mStoreID)
            End If
        End If

        ' An empty amount is replaced with ResString.LoadValue so mGetNumBerSQL has text to
        ' convert.
        If txtAmount.Text = String.Empty Then
            txtAmount.Text = ResString.LoadValue
        End If

        Return True
    End Function
    ''' <summary>
    ''' Writes the on-screen values to the store and mirrors them into lsv; any exception is shown
    ''' and sets _saveFailed instead of propagating.
    ''' </summary>
    Private Sub mAddNewUpdate()
        _saveFailed = False
        Try

            If strType.ToUpper = ResString.LoadTheAdd Then    'Kiem tra Add New or Update

                Dim addcash As New AddCashInBankEntity
                With addcash
                    ' A new record is its own root: RootID equals its new ID, and later edits
                    ' carry that RootID forward.
                    .ID = SMmodule.mGetNewID(0)
                    .Amount = SMmodule.mGetNumBerSQL(Me.txtAmount.Text)
                    .Date = Me.dtpDate.Value.Date
                    .Description = Me.txtDescription.Text
                    .Doccument = Me.txtDoccument.Text
                    .Number = Me.txtNumber.Text
                    .BankID = Me.txtBankID.Text
                    .BankName = Me.txtBankName.Text
                    .RootID = .ID
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .StoreID = mStoreID
                End With
                AddCashInBankBus.AddNew(addcash)
                ' The row uses the text as typed (dtpDate.Text, txtAmount.Text), not the formats
                ' LoadListNhapKho applies, until the list is reloaded.
                Dim arr(5) As String
                _cashinbankID = addcash.ID
                arr(0) = _cashinbankID
                arr(1) = txtNumber.Text
                arr(2) = dtpDate.Text
                arr(3) = txtDescription.Text
                arr(4) = txtAmount.Text
                Dim lv As New ListViewItem(arr)
                lsv.Items.Insert(0, lv)
                ' The new row is at the top, so a following edit or delete targets index 0.
                _rowNo = 0
                lblCount.Text = lsv.Items.Count & ResString.LoadNumberOfRowsInList
            ElseIf strType.ToUpper = ResString.LoadTheEdit Then
                ' Edit keeps history: the loaded record gets a new ID but keeps its RootID and
                ' StoreID, the old ID is marked LICH_SU, and the copy is added as the current
                ' version.
                Dim addcash As AddCashInBankEntity = AddCashInBankBus.GetItemByKey(_cashinbankID)

                With addcash
                    .RootID = .RootID
                    .ID = SMmodule.mGetNewID(0)
                    .Amount = SMmodule.mGetNumBerSQL(Me.txtAmount.Text)
                    .Date = Me.dtpDate.Value.Date
                    .Description = Me.txtDescription.Text
                    .Doccument = Me.txtDoccument.Text
                    .Number = Me.txtNumber.Text
                    .BankID = Me.txtBankID.Text
                    .BankName = Me.txtBankName.Text
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .StoreID = addcash.StoreID & String.Empty
                End With
                '1. Cập nhật trạng thái bản ghi cũ.
                AddCashInBankBus.UpdateStatus(_cashinbankID, LEntityStatus.LICH_SU)
                '2. Thêm mới bản ghi.
                AddCashInBankBus.AddNew(addcash)

                ' The list row takes the new ID, so a later selection loads the new version and
                ' not the one now marked as history.
                _cashinbankID = addcash.ID
                If _rowNo < lsv.Items.Count Then
                    Dim lv As ListViewItem = lsv.Items(_rowNo)
                    lv.SubItems(0).Text = addcash.ID
                    lv.SubItems(1).Text = txtNumber.Text
                    lv.SubItems(2).Text = dtpDate.Text
                    lv.SubItems(3).Text = txtDescription.Text
                    lv.SubItems(4).Text = txtAmount.Text
                End If
            End If
        Catch ex As Exception
            _saveFailed = True
            SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles dtpDate.Validated: in Add mode it rejects a closed date and
    ''' regenerates the voucher number from the chosen date.
    ''' </summary>
    Private Sub txtNumber_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.Validated
        If strType = ResString.LoadTheAdd Then

            'Nếu ngày đã khóa thì disabled textbox và các nút
            Dim _closeDate As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not _closeDate Is Nothing AndAlso _closeDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, ResString.LoadErrCloseDate1 & _closeDate.Date.ToString(ResString.LoadDateTimeFormat) & ResString.LoadErrCloseDate2_3, SMmodule.mStrCaptionMessage)
                ' Moves one day forward per validation, e.g. a closed 10th becomes the 11th; focus
                ' returns to the picker, so leaving it again re-checks the new date.
                dtpDate.Value = dtpDate.Value.AddDays(1)
                dtpDate.Focus()
            End If
            ' The date part comes from dtpDate, but the sequence is requested for the listed
            ' period in _month/_year.
            txtNumber.Text = strYearMonth & IIf(_strStoreSigned = String.Empty, String.Empty, _strStoreSigned & ResString.LoadSignSeparate) & dtpDate.Value.ToString(ResString.LoadDateTimeFormatForCode).Replace(ResString.FormatColon, String.Empty) & AddCashInBankBus.GetNewNumberAddCashInBank(_month, _year, mStoreID)
        End If
    End Sub
    ' Load danh sach Banks vao ListTextBox
    Private Sub LoadListBank()
        ' Each bank becomes an item whose value is its ID and whose text is the ID, the separator
        ' and the name; ValueMember and DisplayMember name those two properties.
        Try
            Dim arr As ArrayList = BankBus.GetListArr
            Dim arrTemp As New ArrayList
            Dim arrSource As New ArrayList
            For Each entity As BankEntity In arr
                Dim myTextItem As New UserCtr.ObjectForListBox(entity.ID, entity.ID & _strListTextSeparate & entity.Name)
                arrSource.Add(myTextItem)
            Next
            'Gan gia tri vao Listbox
            txtBankID.ValueMember = "ID"
            txtBankID.DisplayMember = "DisplayMember"
            txtBankID.SetArrSoucre = arrSource
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Arrow keys move focus only while the bank dropdown is closed, so they can move through the
    ''' list when it is open; F4 and F5 work only in Add/Edit mode.
    ''' </summary>
    Private Sub txtBankIDKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBankID.KeyDown, txtBankName.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Me.txtBankID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Me.txtBankID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If strType = ResString.LoadTheShow Then Exit Sub
            ' F4 opens the bank list form under the menu item found for ResString.M06_01, then
            ' reloads the banks so new entries can be picked.
            Dim _menu As MenuEntity = MenuBus.GetItemByCommand(ResString.M06_01)
            Dim frm As New frmBankList(_menu.itemID)
            mShowFromDialog(frm)
            Call LoadListBank()
        ElseIf e.KeyCode = Keys.F5 Then
            If strType = ResString.LoadTheShow Then Exit Sub
            Call LoadListBank()
        End If

    End Sub

    ''' <summary>
    ''' Skipped while the dropdown is open or in Show mode; otherwise it fills the bank name from
    ''' the ID, and an unknown ID clears both fields.
    ''' </summary>
    Private Sub txtBankIDValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankID.Validated
        Try
            If txtBankID.blnShowList = True Then Exit Sub
            If strType = ResString.LoadTheShow Then Exit Sub
            Dim _entity As BankEntity = BankBus.GetItemByKey(txtBankID.Text)
            If _entity IsNot Nothing Then
                Me.txtBankName.Text = _entity.Name
            Else
                Me.txtBankID.Text = String.Empty
                Me.txtBankName.Text = String.Empty
            End If
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles dtpThang: re-applies the current mode, which re-checks the close-book state for the
    ''' new month, then forgets the selection, stores the new period and reloads the list.
    ''' </summary>
    Private Sub dtpDateValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpThang.ValueChanged
        mSaveRecord(strType)
        _cashinbankID = String.Empty
        _month = dtpThang.Value.Month
        _year = dtpThang.Value.Year
        ResetControl()
        Call LoadListNhapKho(dtpThang.Value.Month, dtpThang.Value.Year)
    End Sub

    ''' <summary>
    ''' Date pickers move focus forward on Enter or Down; Up is left to the picker.
    ''' </summary>
    Private Sub Nhap2KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDate.KeyDown, dtpThang.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each short-key handler runs the matching button handler only in the mode and enabled state
    ''' that button allows, so the menu cannot bypass the button rules.
    ''' </summary>
    Private Sub mnuShortKey_AddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If Me.strType = ResString.LoadTheShow And Me.btnAdd.Enabled = True Then
            btnNew_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_SaveZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click

        If Me.strType = ResString.LoadTheShow And Me.btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If Me.strType = ResString.LoadTheShow And Me.btnDelete.Enabled = True Then
            DeleteAddCashInBank(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If Me.strType = ResString.LoadTheShow And Me.btnPrint.Enabled = True Then
            btnSave_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Save and Cancel apply only in Add/Edit mode, where btnEdit saves and btnExit cancels.
    ''' </summary>
    Private Sub mnuShortKey_SaveEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If strType <> ResString.LoadTheShow And Me.btnEdit.Enabled = True Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_DeleteOrCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If strType <> ResString.LoadTheShow And Me.btnExit.Enabled = True Then
            btnCancel_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' In Show mode btnCancel_Click closes the form.
    ''' </summary>
    Private Sub mnuShortKey_AcceptOrExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click

        If strType = ResString.LoadTheShow And Me.btnExit.Enabled = True Then
            btnCancel_Click(sender, e)
        End If
    End Sub
End Class
