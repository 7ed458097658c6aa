' Runs a Windows form for entering, editing, deleting and printing income vouchers for a month
' chosen in dtpThang. The form switches between browse, add and edit modes through strFormMode,
' and SetEnableText sets which fields and buttons are usable in each mode. Picking a month reloads
' the voucher list, and selecting a row loads that voucher into the detail fields. The Edit button
' first enters edit mode, then saves through CheckInput and AddEdit. An edit never overwrites a
' voucher: the old record is marked as history and a new record with a new ID is added. Closed
' days and closed months block changes.
#Region "Using"
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

#End Region



Public Class frmIncomeVoucher

#Region "Define"


#Region "Constant"

    ''' <summary>
    ''' Current mode, compared against g_BROWSE, g_ADD and g_EDIT by every handler; most buttons and
    ''' shortcut items act differently depending on it.
    ''' </summary>
    Private strFormMode As String = g_BROWSE
    ''' <summary>
    ''' Despite its name, this holds the ID of the voucher currently shown in the detail fields, or
    ''' empty when none is selected; delete, print, cancel and edit all act on it.
    ''' </summary>
    Private strCustomerID As String = String.Empty
    ''' <summary>
    ''' First part of every new voucher number built in btnAdd_Click and CheckInput.
    ''' </summary>
    Private strPrefixNumber As String = "PT"
    ''' <summary>
    ''' Set at load from the store's Sign when the voucher-number config value is "ID"; when not
    ''' empty it is inserted after the prefix, followed by a dash.
    ''' </summary>
    Private strSeparatorNumber As String = String.Empty

    ''' <summary>
    ''' Each Cap pair is passed together to mSetCaptionForButton, which chooses the caption; the
    ''' Save and Cancel pairs are shown while editing and the Edit and Close pairs while browsing.
    ''' </summary>
    Private strCapEdit As String = "Sửa"
    Private strCapEdit2 As String = "Edit"
    Private strCapSave As String = "Lưu"
    Private strCapSave2 As String = "Save"
    Private strCapExit As String = "Đóng"
    Private strCapExit2 As String = "Close"
    Private strCapCancel As String = "Bỏ qua"
    Private strCapCancel2 As String = "Cancel"
    ''' <summary>
    ''' When not empty, the form loads no vouchers and keeps the add, edit, delete and print buttons
    ''' disabled; only Close stays usable.
    ''' </summary>
    Public strHistory As String = String.Empty

#End Region
    ''' <summary>
    ''' Row index of the voucher last selected in lsv; delete removes this row and an edit rewrites
    ''' it, each after checking it is still within the item count.
    ''' </summary>
    Private intSelectedIndexListView As Integer
    ''' <summary>
    ''' Month and year picked in dtpThang; used for the default date, new voucher numbers and the
    ''' duplicate-number check.
    ''' </summary>
    Private intMonthPiking As Integer
    Private intYearPiking As Integer
    ''' <summary>
    ''' Joins ID and name in the display text of the customer and income pick lists, giving "ID -
    ''' Name".
    ''' </summary>
    Private strSeparatorObjectName As String = " - "

    ''' <summary>
    ''' Field back color used in browse mode; the EnableDisable color is used while the fields are
    ''' editable.
    ''' </summary>
    Private mBackColorEnable As System.Drawing.Color = System.Drawing.Color.WhiteSmoke
    Private mBackColorEnableDisable As System.Drawing.Color = System.Drawing.Color.White

#End Region

    ''' <summary>
    ''' Passed to mSetButtonContainerEnableChanged each time the mode changes.
    ''' </summary>
    Private mstrTitleID As String
    ''' <summary>
    ''' Set by AddEdit when the save throws, so btnEdit_Click keeps the form in add or edit mode
    ''' instead of returning to browse.
    ''' </summary>
    Private blnSaveFailed As Boolean


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
    End Sub

    ''' <summary>
    ''' Same as the default constructor, but also keeps the given ID in mstrTitleID for the
    ''' button-enabling call in SetEnableText.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mCloseOnEscape(Me)
        mstrTitleID = _itemID
    End Sub

#Region "Form Event"

    ''' <summary>
    ''' Fills captions, works out the number separator from the current store, loads both pick lists
    ''' and then the voucher list for the month shown in dtpThang.
    ''' </summary>
    Private Sub frmIncomeVoucher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            ' Only the config value "ID" makes the store's Sign part of new voucher numbers; any
            ' other value leaves the separator empty.
            If ConfigBus.GetItemByKey("Số phiếu thu").Value & String.Empty = "ID" Then
                Me.strSeparatorNumber = (StoreBus.GetItemByKey(mStoreID).Sign & String.Empty)
            Else
                Me.strSeparatorNumber = String.Empty
            End If

        End If
        Me.LoadCustomer()
        Me.LoadIncome()

        ' The month and year are read before the day is forced to 1. Because the month and year do
        ' not change, the grid loads the same month the picker shows.
        Me.intMonthPiking = dtpThang.Value.Month
        Me.intYearPiking = dtpThang.Value.Year
        dtpThang.Value = New Date(Now.Year, Now.Month, 1)
        loadGridByMonthYear(Me.intMonthPiking, Me.intYearPiking)

        'For menu short key
        Me.cMenuShortKey.Visible = False
        ' The menu is attached but kept invisible, so its item handlers act as keyboard shortcuts
        ' for the buttons without the menu ever being seen.
        Me.ContextMenuStrip = Me.cMenuShortKey
        Me.cMenuShortKey.Opacity = 0

    End Sub

#End Region

#Region "Procedure"

    ''' <summary>
    ''' Clears every detail field and resets the voucher date to the default date for the picked
    ''' month and year, so a new voucher starts inside the ledger month that CheckInput requires.
    ''' </summary>
    Private Sub cleanText()
        Me.txtNumber.Text = String.Empty
        Me.txtObjectID.Text = String.Empty
        Me.txtObjectName.Text = String.Empty
        Me.txtObjectAddress.Text = String.Empty
        Me.txtDescription.Text = String.Empty
        Me.txtDoccument.Text = String.Empty
        Me.txtAmount.Text = String.Empty
        Me.txtIncomeID.Text = String.Empty
        Me.txtIncomeName.Text = String.Empty
        Me.dtpDate.Value = CDate(mStrDefaultDateByMonthYear(intMonthPiking, intYearPiking))
    End Sub

    ''' <summary>
    ''' Sets read-only state, colors and button states for the given mode, then applies two
    ''' overrides in order: history mode, then a closed month. Because the overrides run last, they
    ''' win over the mode settings.
    ''' </summary>
    Private Sub SetEnableText(ByVal strMode As String)

        If strMode.ToUpper = g_BROWSE Then

            txtObjectAddress.ReadOnly = True
            txtObjectID.ReadOnly = True
            txtObjectName.ReadOnly = True
            txtDoccument.ReadOnly = True
            txtDescription.ReadOnly = True
            ' Browse is the only mode that locks txtNumber; add and edit leave its ReadOnly state
            ' as it was.
            txtNumber.ReadOnly = True
            txtAmount.ReadOnly = True
            txtIncomeID.ReadOnly = True
            txtIncomeName.ReadOnly = True
            txtIncomeID.BackColor = mBackColorEnable
            txtIncomeName.BackColor = mBackColorEnable

            dtpDate.Enabled = False
            ' The month picker is usable only while browsing, so the ledger month cannot change in
            ' the middle of an add or edit.
            dtpThang.Enabled = True

            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnPrint.Enabled = True

            txtObjectAddress.BackColor = mBackColorEnable
            txtObjectID.BackColor = mBackColorEnable
            txtObjectName.BackColor = mBackColorEnable
            txtDoccument.BackColor = mBackColorEnable
            txtDescription.BackColor = mBackColorEnable
            txtNumber.BackColor = mBackColorEnable
            txtAmount.BackColor = mBackColorEnable
        ElseIf strMode.ToUpper = g_ADD Then
            txtObjectAddress.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtIncomeID.ReadOnly = False
            txtIncomeName.ReadOnly = False
            txtAmount.ReadOnly = False

            txtIncomeID.BackColor = mBackColorEnableDisable
            txtIncomeName.BackColor = mBackColorEnableDisable
            dtpDate.Enabled = True
            dtpThang.Enabled = False

            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = False

            txtObjectAddress.BackColor = mBackColorEnableDisable
            txtObjectID.BackColor = mBackColorEnableDisable
            txtObjectName.BackColor = mBackColorEnableDisable
            txtDoccument.BackColor = mBackColorEnableDisable
            txtDescription.BackColor = mBackColorEnableDisable
            txtAmount.BackColor = mBackColorEnableDisable
        ElseIf strMode.ToUpper = g_EDIT Then
            txtObjectAddress.ReadOnly = False
            txtObjectID.ReadOnly = False
            txtObjectName.ReadOnly = False
            txtDoccument.ReadOnly = False
            txtDescription.ReadOnly = False
            txtAmount.ReadOnly = False
            dtpDate.Enabled = True
            dtpThang.Enabled = False
            txtIncomeID.ReadOnly = False
            txtIncomeName.ReadOnly = False
            txtIncomeID.BackColor = mBackColorEnableDisable
            txtIncomeName.BackColor = mBackColorEnableDisable
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = False
            txtObjectAddress.BackColor = mBackColorEnableDisable
            txtObjectID.BackColor = mBackColorEnableDisable
            txtObjectName.BackColor = mBackColorEnableDisable
            txtDoccument.BackColor = mBackColorEnableDisable
            txtDescription.BackColor = mBackColorEnableDisable
            txtAmount.BackColor = mBackColorEnableDisable
        End If

        ' Runs after the mode settings but before the overrides below, so history mode and a
        ' closed month still disable buttons whatever this call enables.
        mSetButtonContainerEnableChanged(panDetail, mstrTitleID)

        '--------------------------------------------------
        If strHistory <> String.Empty Then
            btnAdd.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = False
            btnExit.Enabled = True
            dtpThang.Enabled = False
            lsv.Items.Clear()
        End If
        '--------------------------------------------------
        'xu ly tra phiet
        Dim dtTmp As Date
        dtTmp = dtpThang.Value
        Dim objClsDt As CloseBookEntity
        ' Looks up the close record for the picked month and year; a record with Status True
        ' disables add, edit and delete for the whole month.
        objClsDt = CloseBookBus.GetItemByKey(dtTmp.Month, dtpThang.Value.Year)
        If Not IsNothing(objClsDt) Then

            dtTmp = dtpThang.Value
            If CloseBookBus.GetItemByKey(dtTmp.Month, dtpThang.Value.Year).Status = True Then
                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move focus to the next field and Up to the previous one; SuppressKeyPress
    ''' keeps the key from also reaching the text box.
    ''' </summary>
    Private Sub KMFormMoveNext(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown, txtDoccument.KeyDown, txtDescription.KeyDown, txtObjectAddress.KeyDown, txtObjectName.KeyDown, txtAmount.KeyDown, txtIncomeName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds lsv from the business layer for one month. Columns are ID, number, date, object
    ''' name, description and formatted amount, and alternate rows are shaded.
    ''' </summary>
    Private Sub loadGridByMonthYear(ByVal intMonth As Integer, ByVal intYear As Integer)
        Dim lvi As ListViewItem
        Dim objValue As IncomeVoucherEntity
        Dim arrChild As ArrayList
        Dim strArr() As String
        Dim y As Integer
        Try
            lsv.Items.Clear()

            ' In history mode the list stays empty and the count label keeps its previous text,
            ' because the method exits before updating it.
            If strHistory <> String.Empty Then
                Exit Sub
            End If
            arrChild = IncomeVoucherBus.ListByMonthYear(intMonth, intYear)

            For Each objValue In arrChild
                ' ReDim strArr(6) gives seven slots; only six are filled, so the seventh column
                ' stays empty.
                ReDim strArr(6)
                strArr(0) = objValue.ID
                strArr(1) = objValue.Number & String.Empty
                strArr(2) = objValue.Date.ToString("dd/MM/yyyy")
                strArr(3) = objValue.ObjectName
                strArr(4) = objValue.Description
                strArr(5) = mFormatNumber(CDbl(objValue.Amount), 0)

                lvi = New ListViewItem(strArr)
                lsv.Items.Add(lvi)
                ' y starts at 0, so rows 1, 3, 5 and so on are shaded AliceBlue and rows 0, 2, 4
                ' keep the default color.
                If (y Mod 2) <> 0 Then
                    lvi.BackColor = System.Drawing.Color.AliceBlue
                End If
                y += 1
            Next

            If lsv.Items.Count > 0 Then
                lsv.Focus()
                ' Selecting the first row raises SelectedIndexChanged, which loads that voucher
                ' into the detail fields through LoadDetail.
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & " dòng"
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the detail fields from the stored voucher with the given ID. It does nothing when the
    ''' voucher is not found, so the fields keep whatever they held before.
    ''' </summary>
    Public Sub loadInfo(ByVal id As String)
        Try
            Dim objValue As IncomeVoucherEntity = IncomeVoucherBus.GetItemByKey(id)

            If IsNothing(objValue) Then
                Exit Sub
            End If

            If objValue.StoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(objValue.StoreID).Name
            End If

            txtNumber.Text = objValue.Number
            dtpDate.Value = objValue.Date
            txtObjectName.Text = objValue.ObjectName
            txtObjectAddress.Text = objValue.ObjectAddress
            txtDescription.Text = objValue.Description
            txtDoccument.Text = objValue.Doccument
            txtAmount.Text = CStr(objValue.Amount)
            txtObjectID.Text = objValue.ObjectID
            txtIncomeID.Text = objValue.IncomeID
            txtIncomeName.Text = objValue.IncomeName

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only in browse mode, so selection changes during add or edit do not overwrite the
    ''' fields being typed. It takes the first selected row; column 0 holds the voucher ID.
    ''' </summary>
    Private Sub LoadDetail(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsv.SelectedIndexChanged
        Dim lvi As ListViewItem

        If Me.strFormMode = g_BROWSE Then

            Dim lvsc As ListView.SelectedListViewItemCollection = lsv.SelectedItems()
            Dim strID As String = String.Empty

            For Each lvi In lvsc
                strID = lvi.SubItems(0).Text & String.Empty
                intSelectedIndexListView = lvi.Index
                Exit For
            Next

            If strID <> String.Empty Then
                Me.strCustomerID = strID
                Me.loadInfo(strID)
            End If


        End If
    End Sub


    ''' <summary>
    ''' Switches to add mode, clears the fields and turns Edit into Save and Close into Cancel, then
    ''' proposes a voucher number.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.strFormMode = g_ADD
        Me.SetEnableText(Me.strFormMode)
        Me.cleanText()
        If mStoreID <> String.Empty Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
        End If

        dtpDate.Focus()

        mSetCaptionForButton(btnEdit, strCapSave, strCapSave2)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, strCapCancel, strCapCancel2)
        mSetIconButton(btnExit, 2)

        ' For example, with separator S1, voucher date day 5 of month 3 and next number 012, the
        ' result is PTS1-0503012; with no separator it is PT0503012. The date part comes from
        ' dtpDate after cleanText has reset it, and the running number is requested for the picked
        ' month, year and store.
        txtNumber.Text = Me.strPrefixNumber & IIf(Me.strSeparatorNumber = String.Empty, String.Empty, Me.strSeparatorNumber & "-") _
                         & Me.dtpDate.Value.ToString("ddMM").Replace("/", String.Empty) _
                         & IncomeVoucherBus.GetNewNumberIncomeVoucher(Me.intMonthPiking, Me.intYearPiking, mStoreID)
    End Sub


    ''' <summary>
    ''' Serves as both Edit and Save. In browse mode it enters edit mode, unless the list is empty
    ''' or the voucher's day is closed. In add or edit mode it saves only when CheckInput passes,
    ''' and returns to browse only if AddEdit reports no failure.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Me.strFormMode = g_BROWSE Then

            If lsv.Items.Count = 0 Then
                Exit Sub
            End If

            Dim objClsDt As CloseDateEntity
            'xu ly tra phiet
            objClsDt = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
            If Not IsNothing(objClsDt) Then
                If objClsDt.IsClosed = True Then

                    mShowMessage(String.Empty, String.Empty, "Đã tra phiết sổ quỹ, không cho phép xóa phiếu." & vbCrLf & _
                                                             "Để xóa phiếu này. " & vbCrLf & _
                                                             "Bạn vui lòng bỏ tra phiết ngày " & objClsDt.Date.ToString("dd/MM/yyyy") & " hiện tại!", _
                                 mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            Me.strFormMode = g_EDIT
            Me.SetEnableText(Me.strFormMode)
            mSetCaptionForButton(btnEdit, strCapSave, strCapSave2)
            mSetIconButton(btnEdit, 2)
            mSetCaptionForButton(btnExit, strCapCancel, strCapCancel2)
            mSetIconButton(btnExit, 2)

            dtpDate.Focus()

        ElseIf (Me.strFormMode = g_ADD Or Me.strFormMode = g_EDIT) AndAlso Me.CheckInput() Then
            Me.AddEdit()
            If Me.blnSaveFailed Then
                Exit Sub
            End If
            Me.strFormMode = g_BROWSE
            Me.SetEnableText(Me.strFormMode)
            mSetCaptionForButton(btnEdit, strCapEdit, strCapEdit2)
            mSetIconButton(btnEdit, 1)
            mSetCaptionForButton(btnExit, strCapExit, strCapExit2)
            mSetIconButton(btnExit, 1)
        End If
    End Sub

    ''' <summary>
    ''' In browse mode this closes the form. Otherwise it cancels: fields are cleared and the
    ''' selected voucher is reloaded from storage, so unsaved typing is thrown away. After a
    ''' cancelled add nothing is reloaded, because the ID is empty or still the previous voucher's.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If Me.strFormMode.ToUpper = g_BROWSE Then
            Me.Close()
        Else
            Me.strFormMode = g_BROWSE
            Me.cleanText()
            Me.SetEnableText(Me.strFormMode)
            Me.loadInfo(Me.strCustomerID)
            mSetCaptionForButton(btnEdit, strCapEdit, strCapEdit2)
            mSetIconButton(btnEdit, 1)
            mSetCaptionForButton(btnExit, strCapExit, strCapExit2)
            mSetIconButton(btnExit, 1)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected voucher by setting its status to DA_XOA rather than removing the
    ''' record, after the closed-day check and a Yes/No confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lsv.Items.Count = 0 Then
            Exit Sub
        End If

        Dim objClsDt As CloseDateEntity = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not IsNothing(objClsDt) Then
            If objClsDt.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, "Đã tra phiết sổ quỹ, không cho phép xóa phiếu." & vbCrLf & _
                                                         "Để xóa phiếu này. " & vbCrLf & _
                                                         "Bạn vui lòng bỏ tra phiết ngày " & objClsDt.Date.ToString("dd/MM/yyyy") & " hiện tại!", _
                             mStrCaptionMessage)
                Exit Sub
            End If
        End If

        If mShowMessage(g_TITLE_ERR, mCONST_YESNO, _
                        "Bạn có chắc muốn xóa phiếu " & txtNumber.Text & " không?", _
                        mStrCaptionMessage) = DialogResult.Yes Then
            IncomeVoucherBus.UpdateStatus(Me.strCustomerID, LEntityStatus.DA_XOA)
            ' Removes the row at the last selected index; the check keeps RemoveAt from throwing
            ' if the list has shrunk since that row was picked.
            If intSelectedIndexListView < lsv.Items.Count Then
                lsv.Items.RemoveAt(intSelectedIndexListView)
            End If
            If lsv.Items.Count > 0 Then
                lsv.Focus()
                lsv.Items(0).Selected = True
            End If
            lblCount.Text = lsv.Items.Count & " dòng"
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Prints only when a voucher is selected.
        If Me.strCustomerID <> String.Empty Then
            Me.PrintVoucher()
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared print form for the IncomeVoucherLetter report with the voucher ID and date,
    ''' as an MDI child of this form's parent.
    ''' </summary>
    Private Sub PrintVoucher()
        Dim strReportName As String
        Dim frm As frmPrintGeneral
        Dim strTitle As String = "IncomeVoucherLetter"
        strReportName = "IncomeVoucherLetter"
        frm = New frmPrintGeneral(strReportName, Me.strCustomerID, strTitle, dtpDate.Value.Date)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub


    ''' <summary>
    ''' Validates before a save, in this order: the voucher's day must not be closed, a customer ID
    ''' must be present, and the voucher date must be in the ledger month. In add mode the number
    ''' must also be unused. An empty amount becomes 0. Each failed check shows a message and
    ''' returns False; a duplicate number is replaced rather than rejected.
    ''' </summary>
    Private Function CheckInput() As Boolean

        Dim objClsDt As CloseDateEntity
        objClsDt = CloseDateBus.GetItemByKey(dtpDate.Value.Date)
        If Not IsNothing(objClsDt) Then
            If objClsDt.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, "Đã tra phiết sổ quỹ, không cho phép xóa phiếu." & vbCrLf & _
                                                         "Để xóa phiếu này. " & vbCrLf & _
                                                         "Bạn vui lòng bỏ tra phiết ngày " & objClsDt.Date.ToString("dd/MM/yyyy") & " hiện tại!", _
                             mStrCaptionMessage)
                Return False
            End If
        End If

        ' txtObjectID_Validated empties this field when the typed ID matches no customer, so an
        ' unknown customer is also caught here.
        If Me.txtObjectID.Text = String.Empty Then
            mShowMessage(g_TITLE_ERR, g_HEADER_MSG_ERR, g_MSG_HEADER_NO_GROUP_ID, mStrCaptionMessage)
            Me.txtObjectID.Focus()
            Return False
        End If

        Dim dtpDay As Date = Me.dtpDate.Value

        ' Month and year must both match dtpThang. For example, with the ledger on month 3, a
        ' voucher dated in month 4 is rejected, and so is one in month 3 of the previous year.
        If Not (dtpDay.Month = Me.dtpThang.Value.Month) Or Not (Me.dtpDate.Value.Year = Me.dtpThang.Value.Year) Then
            mShowMessage(g_TITLE_ERR, g_HEADER_MSG_ERR, _
                         "Tháng phiếu phải bằng tháng trong sổ.", mStrCaptionMessage)
            Me.dtpDate.Focus()
            Return False
        End If

        If Me.strFormMode = g_ADD Then
            ' The duplicate check covers only the picked month and year and runs only in add mode;
            ' an edit keeps its number without checking it.
            If IncomeVoucherBus.IsExistNumber(Me.txtNumber.Text, Me.intMonthPiking, Me.intYearPiking) = True Then
                mShowMessage(g_TITLE_ERR_NOT_FIX, g_HEADER_MSG_ERR_NOT_FIX, _
                             "Trùng số phiếu " & Me.txtNumber.Text & "." & Chr(13) & " Hệ thống tự sinh số mới.", _
                             mStrCaptionMessage)
                ' On a duplicate, the number is rebuilt from the prefix, the separator, ddMM of the
                ' voucher date and the next number. The save then goes on without asking
                ' again.
                Me.txtNumber.Text = Me.strPrefixNumber & IIf(Me.strSeparatorNumber = String.Empty, String.Empty, Me.strSeparatorNumber & "-") _
                                    & Me.dtpDate.Value.ToString("ddMM").Replace("/", String.Empty) _
                                    & IncomeVoucherBus.GetNewNumberIncomeVoucher(Me.intMonthPiking, Me.intYearPiking, mStoreID)
            End If

        End If

        If Me.txtAmount.Text = String.Empty Then
            Me.txtAmount.Text = "0"
        End If

        Return True
    End Function

    ''' <summary>
    ''' Saves the detail fields and updates the list row to match. It sets blnSaveFailed instead of
    ''' passing an error up to its caller.
    ''' </summary>
    Private Sub AddEdit()
        Dim strArr() As String
        Dim lvi As ListViewItem
        Dim objD As IncomeVoucherEntity
        Dim objInfo As IncomeVoucherEntity
        Dim lvid As ListViewItem
        Me.blnSaveFailed = False
        Try


            ' A new voucher gets a fresh ID, uses that same ID as its RootID and is inserted at
            ' the top of the list, where it becomes the selected index.
            If Me.strFormMode.ToUpper = g_ADD Then
                objD = New IncomeVoucherEntity
                With objD
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(Me.txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = Me.txtDescription.Text
                    .Doccument = Me.txtDoccument.Text
                    .Number = Me.txtNumber.Text
                    .RootID = .ID
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .ObjectID = Me.txtObjectID.Text
                    .ObjectName = Me.txtObjectName.Text
                    .ObjectAddress = Me.txtObjectAddress.Text
                    .IncomeID = Me.txtIncomeID.Text
                    .IncomeName = Me.txtIncomeName.Text
                    .StoreID = mStoreID

                End With

                IncomeVoucherBus.AddNew(objD)
                ReDim strArr(6)
                Me.strCustomerID = objD.ID
                strArr(0) = Me.strCustomerID
                ' The row shows the date and amount as the controls display them, not in the
                ' dd/MM/yyyy and formatted-number style loadGridByMonthYear uses, until the month
                ' is reloaded.
                strArr(1) = txtNumber.Text
                strArr(2) = dtpDate.Text
                strArr(3) = txtObjectName.Text
                strArr(4) = txtDescription.Text
                strArr(5) = txtAmount.Text

                lvi = New ListViewItem(strArr)
                lsv.Items.Insert(0, lvi)
                intSelectedIndexListView = 0
                lblCount.Text = lsv.Items.Count & " dòng"

            ElseIf Me.strFormMode.ToUpper = g_EDIT Then
                ' An edit loads the stored voucher and keeps its RootID but gives it a new ID, so
                ' every version of a voucher shares one RootID.
                objInfo = IncomeVoucherBus.GetItemByKey(Me.strCustomerID)

                With objInfo
                    objInfo.RootID = objInfo.RootID
                    .ID = mGetNewID(0)
                    .Amount = mGetNumBerSQL(Me.txtAmount.Text)
                    .Date = dtpDate.Value.Date
                    .Description = Me.txtDescription.Text
                    .Doccument = Me.txtDoccument.Text
                    .Number = Me.txtNumber.Text
                    .Status = 1
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .ObjectID = Me.txtObjectID.Text
                    .ObjectName = Me.txtObjectName.Text
                    .ObjectAddress = Me.txtObjectAddress.Text
                    .IncomeID = Me.txtIncomeID.Text
                    .IncomeName = Me.txtIncomeName.Text
                    .StoreID = mStoreID
                End With

                ' The old record is marked LICH_SU before the new version is added. If adding
                ' fails, the old record is set back to DANG_SU_DUNG, so it stays the active one.
                ' The error is then rethrown to the outer Catch, which sets blnSaveFailed.
                IncomeVoucherBus.UpdateStatus(Me.strCustomerID, LEntityStatus.LICH_SU)
                Try
                    IncomeVoucherBus.AddNew(objInfo)
                Catch
                    IncomeVoucherBus.UpdateStatus(Me.strCustomerID, LEntityStatus.DANG_SU_DUNG)
                    Throw
                End Try

                ' From here on, the form refers to the new version, so a later delete or print
                ' acts on it and not on the history record.
                Me.strCustomerID = objInfo.ID

                If intSelectedIndexListView < lsv.Items.Count Then
                    lvid = lsv.Items(intSelectedIndexListView)
                    lvid.SubItems(0).Text = objInfo.ID
                    lvid.SubItems(1).Text = txtNumber.Text
                    lvid.SubItems(2).Text = dtpDate.Text
                    lvid.SubItems(3).Text = txtObjectName.Text
                    lvid.SubItems(4).Text = txtDescription.Text
                    lvid.SubItems(5).Text = txtAmount.Text


                End If

            End If

        Catch ex As Exception
            Me.blnSaveFailed = True
            mShowException(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward from either date picker; Up is left to the picker, where
    ''' it changes the date.
    ''' </summary>
    Private Sub ShortKeyFormMoveNext(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDate.KeyDown, dtpThang.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Changing the ledger month re-applies the mode settings, so the closed-month check runs again
    ''' for the new month. It then drops the selection, stores the new month and year, clears the
    ''' fields and reloads the list.
    ''' </summary>
    Private Sub dtpThang_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpThang.ValueChanged
        SetEnableText(Me.strFormMode)
        Me.strCustomerID = String.Empty

        Me.intMonthPiking = dtpThang.Value.Month
        Me.intYearPiking = dtpThang.Value.Year

        Me.cleanText()


        loadGridByMonthYear(dtpThang.Value.Month, dtpThang.Value.Year)
    End Sub

#End Region

    ''' <summary>
    ''' Builds the customer pick list for txtObjectID from all customers; each entry keeps the ID as
    ''' its value and shows "ID - Name".
    ''' </summary>
    Private Sub LoadCustomer()
        Dim arrValue As ArrayList
        Dim arrChildObj As ArrayList
        Dim objValue As CustomerEntity
        Dim objChildObj As UserCtr.ObjectForListBox
        Try
            arrValue = CustomerBus.GetListArr
            arrChildObj = New ArrayList
            arrChildObj = New ArrayList
            For Each objValue In arrValue
                objChildObj = New UserCtr.ObjectForListBox(objValue.ID(), objValue.ID() & strSeparatorObjectName & objValue.Name)
                arrChildObj.Add(objChildObj)
            Next
            txtObjectID.ValueMember = "ID"
            txtObjectID.DisplayMember = "Name"
            txtObjectID.SetArrSoucre = arrChildObj


        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Enter moves on. Up and Down move focus only while the drop-down list is closed, so they can
    ''' step through the list when it is open. F4 opens the customer list and F5 reloads it, both
    ''' only in add or edit mode.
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
            Dim mnu As MenuEntity
            Dim frm As frmCustomerList
            If Me.strFormMode = g_BROWSE Then
                Exit Sub
            End If
            mnu = MenuBus.GetItemByCommand("frmCustomerList")
            frm = New frmCustomerList(mnu.itemID)
            mShowFromDialog(frm)
            ' Reloading after the dialog closes makes customers added there available at once.
            Me.LoadCustomer()
        ElseIf e.KeyCode = Keys.F5 Then
            If Me.strFormMode = g_BROWSE Then
                Exit Sub
            End If
            Me.LoadCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Fills the customer name and address when focus leaves the ID field. It is skipped while the
    ''' drop-down is open or in browse mode, so browsing never overwrites a loaded voucher's fields.
    ''' </summary>
    Private Sub txtObjectID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObjectID.Validated
        Try
            If txtObjectID.blnShowList Then
                Exit Sub
            End If
            If Me.strFormMode = g_BROWSE Then
                Exit Sub
            End If

            Dim strID As String = Me.txtObjectID.Text

            LoadCustomerInfo(strID)


        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A known ID fills name and address; an unknown ID only clears the ID field, leaving any name
    ''' and address already typed.
    ''' </summary>
    Private Sub LoadCustomerInfo(ByVal ID As String)
        Dim objValue As CustomerEntity = CustomerBus.GetItemByKey(ID)

        If Not IsNothing(objValue) Then
            Me.txtObjectName.Text = objValue.Name
            Me.txtObjectAddress.Text = objValue.Address

        Else
            Me.txtObjectID.Text = String.Empty
        End If
    End Sub

#Region "Shortkey"

    ''' <summary>
    ''' Each shortcut item calls its button's handler only when the mode matches and the button is
    ''' enabled, so shortcuts obey the same disabling that SetEnableText applies.
    ''' </summary>
    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If Me.strFormMode = g_BROWSE And btnEdit.Enabled Then
            btnEdit_Click(CObj(sender), CType(e, System.EventArgs))
        End If

    End Sub

    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click

        If Me.strFormMode = g_BROWSE And btnAdd.Enabled Then
            btnAdd_Click(CObj(sender), CType(e, System.EventArgs))
        End If

    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click
        If Me.strFormMode = g_BROWSE And btnDelete.Enabled Then
            btnDelete_Click(CObj(sender), CType(e, System.EventArgs))

        End If
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If Me.strFormMode = g_BROWSE And btnPrint.Enabled Then
            btnPrint_Click(CObj(sender), CType(e, System.EventArgs))
        End If

    End Sub

    ''' <summary>
    ''' Save and Cancel shortcuts act only outside browse mode, where Edit and Close have become
    ''' Save and Cancel.
    ''' </summary>
    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        If Not (Me.strFormMode = g_BROWSE) And btnEdit.Enabled Then
            btnEdit_Click(CObj(sender), CType(e, System.EventArgs))
        End If

    End Sub


    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        If Not (Me.strFormMode = g_BROWSE) And btnExit.Enabled Then
            btnExit_Click(CObj(sender), CType(e, System.EventArgs))
        End If

    End Sub

    ''' <summary>
    ''' The Exit shortcut works only in browse mode, so it closes the form and never acts as Cancel.
    ''' </summary>
    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If Me.strFormMode = g_BROWSE And btnExit.Enabled Then
            btnExit_Click(CObj(sender), CType(e, System.EventArgs))
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Builds the income pick list for txtIncomeID the same way LoadCustomer builds the customer
    ''' list.
    ''' </summary>
    Private Sub LoadIncome()
        Dim arrValue As ArrayList
        Dim arrChildObj As ArrayList
        Dim objValue As IncomeEntity
        Dim objChildObj As UserCtr.ObjectForListBox
        Try
            arrValue = IncomeBus.GetListArr
            arrChildObj = New ArrayList
            arrChildObj = New ArrayList
            For Each objValue In arrValue
                objChildObj = New UserCtr.ObjectForListBox(objValue.ID(), objValue.ID() & strSeparatorObjectName & objValue.Name)
                arrChildObj.Add(objChildObj)
            Next
            txtIncomeID.ValueMember = "ID"
            txtIncomeID.DisplayMember = "Name"
            txtIncomeID.SetArrSoucre = arrChildObj
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same keys as the customer field. F4 opens the income list and reloads it afterwards; F5 only
    ''' reloads it; both work only in add or edit mode.
    ''' </summary>
    Private Sub txtIncomeID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIncomeID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And txtIncomeID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And txtIncomeID.blnShowList = False Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            Dim mnu As MenuEntity
            Dim frm As frmIncomeList
            If Me.strFormMode = g_BROWSE Then
                Exit Sub
            End If
            mnu = MenuBus.GetItemByCommand("frmIncomeList")
            frm = New frmIncomeList(mnu.itemID)
            mShowFromDialog(frm)
            Me.LoadIncome()
        ElseIf e.KeyCode = Keys.F5 Then
            If Me.strFormMode = g_BROWSE Then
                Exit Sub
            End If
            Me.LoadIncome()
        End If
    End Sub

    ''' <summary>
    ''' Fills the income name from the typed ID, skipped while the drop-down is open or in browse
    ''' mode. An unknown ID clears only the name and keeps the ID.
    ''' </summary>
    Private Sub txtIncomeID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeID.Validated
        Try
            If txtIncomeID.blnShowList Then
                Exit Sub
            End If
            If Me.strFormMode = g_BROWSE Then
                Exit Sub
            End If

            Dim strID As String = Me.txtIncomeID.Text

            Dim objValue As IncomeEntity = IncomeBus.GetItemByKey(strID)

            If Not IsNothing(objValue) Then
                Me.txtIncomeName.Text = objValue.Name

            Else
                Me.txtIncomeName.Text = String.Empty
            End If


        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

End Class
