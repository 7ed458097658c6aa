' Loads vendor orders into the form and switches its controls between view-only, edit and add-new
' states. On load the form shows the store name and reads an optional store sign. It then fills
' the vendor pick-list and sets the month picker to the first day of the current month. LoadInfo
' fetches one order by ID and fills the header boxes. It then finds the order's index in
' _mListOrderVendor, which drives SetStateButton and SetStateBox, and binds the order's detail
' rows to dgDetail. _mListOrderVendor is read directly by LoadInfo and SetStateButton, so it must
' be assigned before either runs.
Option Strict Off
Option Explicit On

Imports EntityTier
Imports BussinessTier
Imports SMmodule
Imports UserCtr

Partial Public Class frmOrderVendor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The state that LoadInfo hands to SetStateBox; it starts as "VIEW" and is upper-cased before
    ''' it is matched against the SMmodule state constants.
    ''' </summary>
    Dim mTypeNumber As String = "VIEW"
    ''' <summary>
    ''' Holds the bare Number of the order last shown by LoadInfo, without the sign, prefix or date
    ''' that txtNumber adds.
    ''' </summary>
    Dim mNumber As String
    ''' <summary>
    ''' Index of the shown order in _mListOrderVendor; SetStateButton compares it with 0 and Count -
    ''' 1 to decide which of btnPre and btnNext are enabled.
    ''' </summary>
    Dim mPosition As Integer
    ''' <summary>
    ''' Set during load to the store's Sign only when the config value for mPrefixSign equals
    ''' mPrefixSign itself; otherwise it is empty.
    ''' </summary>
    Dim mTypeNumber2 As String
    ''' <summary>
    ''' Order entities that navigation works over; LoadInfo searches it by ID and SetStateButton
    ''' reads its Count.
    ''' </summary>
    Dim _mListOrderVendor As ArrayList
    ''' <summary>
    ''' Placed between ID and Name in list display text; with separator " - ", ID "V01" and name
    ''' "Supplier" give "V01 - Supplier".
    ''' </summary>
    Dim mstrFindListSeparator As String
    ''' <summary>
    ''' Passed with panDetail to mSetButtonContainerEnableChanged after every state change in
    ''' SetStateBox.
    ''' </summary>
    Dim mstrResourceGroupFUNX004 As String

    Private Sub frmOrderVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SMmodule.mFillTitleControl(Me, mStrLang)
        ' Store name and sign are read only when a store is selected; otherwise the label and
        ' mTypeNumber2 keep their current values.
        If mStoreID <> String.Empty Then
            Dim objEnStore As StoreEntity = StoreBus.GetItemByKey(mStoreID)
            lblStoreName_value.Text = objEnStore.Name

            Dim objEnConfig As ConfigEntity = ConfigBus.GetItemByKey(SMmodule.mPrefixSign)
            ' Appending String.Empty turns a Nothing config value into "", so the comparison still
            ' works when the config value is missing.
            If objEnConfig.Value & String.Empty = SMmodule.mPrefixSign Then
                mTypeNumber2 = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                mTypeNumber2 = String.Empty
            End If
        End If
        Call mLoadVendorToListbox()
        Call LoadEmployeeToListbox()
        ' Day 1 of the current month and year, so a picker opened in any month starts at that
        ' month's first day.
        dtpMonth.Value = New Date(Now.Year, Now.Month, 1)
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        ' The menu is attached to the form, but with Visible off and Opacity 0 it does not show;
        ' SetStateBox and SetStateButton still enable and disable its items.
        cMenuShortKey.Opacity = 0

        Call addItems(DataCollection, DataCollectionByName)
    End Sub
    ''' <summary>
    ''' Any input that matches no case leaves the text boxes and grid unchanged, but the panel,
    ''' history and hide-price steps below still run. The local mTypeNumber hides the field of the
    ''' same name, so the field is not changed here.
    ''' </summary>
    Private Sub SetStateBox(ByVal intStateStore As String)
        Dim mTypeNumber As String = intStateStore.ToUpper
        Select Case mTypeNumber
            ' View-only greys every text box and locks the grid. It turns the navigation and
            ' editing commands on, and then SetStateButton narrows them by list size and position.
            ' Only this branch calls SetStateButton.
            Case SMmodule.mstrOrderVendorStateViewOnly
                txtAddress.ReadOnly = True
                txtContent.ReadOnly = True
                txtReceiver.ReadOnly = True
                txtDocument.ReadOnly = True
                txtNumber.ReadOnly = True
                txtObjectName.ReadOnly = True
                txtObjectID.ReadOnly = True
                txtAddress.ReadOnly = True
                txtDat.ReadOnly = True
                txtDeposit.ReadOnly = True
                txtExtras.ReadOnly = True
                txtDeliveryDate.ReadOnly = True
                With dgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                ' The month picker is enabled only in the view-only state; edit and add-new
                ' disable it.
                dtpMonth.Enabled = True
                chkIsDelivery.Enabled = False

                '---BLINK CONTROL---
                txtAddress.BackColor = mColorDisable
                txtContent.BackColor = mColorDisable
                txtReceiver.BackColor = mColorDisable
                txtDocument.BackColor = mColorDisable
                txtNumber.BackColor = mColorDisable
                txtObjectID.BackColor = mColorDisable
                txtObjectName.BackColor = mColorDisable
                txtDat.BackColor = mColorDisable
                txtAddress.BackColor = mColorDisable
                txtDeposit.BackColor = mColorDisable
                txtExtras.BackColor = mColorDisable
                txtDeliveryDate.BackColor = mColorDisable

                txtDeliveryAddress.ReadOnly = True
                txtDeliveryAddress.BackColor = mColorDisable
                txtDeliveryTime.ReadOnly = True
                txtDeliveryTime.BackColor = mColorDisable

                txtReceiverIDAddress.ReadOnly = True
                txtReceiverIDAddress.BackColor = mColorDisable

                txtReceiverIDDate.ReadOnly = True
                txtReceiverIDDate.BackColor = mColorDisable
                txtReceiverIDNumber.ReadOnly = True
                txtReceiverIDNumber.BackColor = mColorDisable
                txtReceverTel.ReadOnly = True
                txtReceverTel.BackColor = mColorDisable

                txtNoteOther.ReadOnly = True
                txtNoteOther.BackColor = mColorDisable

                btnSearch.Enabled = True
                btnCopy.Enabled = True
                btnEdit.Enabled = True
                btnPrint.Enabled = True
                btnDelete.Enabled = True
                mnuShortKey_Edit.Enabled = True
                mnuShortKey_Add.Enabled = True
                btnNext.Enabled = True
                btnPre.Enabled = True
                mnuItem_formula.Enabled = True
                btnAddDetail1.Enabled = False

                Call SetStateButton()

            ' Edit opens the fields for input except txtNumber, which stays read-only and grey.
            ' Search, copy, delete and navigation are turned off while btnEdit and btnPrint stay
            ' on. dgDetail's settings are not touched here, so the grid keeps whatever read-only
            ' state it had before.
            Case SMmodule.mstrOrderVendorStateEdit
                txtAddress.ReadOnly = False
                txtContent.ReadOnly = False
                txtReceiver.ReadOnly = False
                txtDocument.ReadOnly = False
                txtNumber.ReadOnly = True
                txtObjectID.ReadOnly = False
                txtObjectName.ReadOnly = False
                txtDat.ReadOnly = False
                txtAddress.ReadOnly = False

                dtpMonth.Enabled = False
                chkIsDelivery.Enabled = True

                txtDeposit.ReadOnly = False
                txtExtras.ReadOnly = False
                txtDeliveryDate.ReadOnly = False

                txtAddress.BackColor = mColorEnable
                txtContent.BackColor = mColorEnable
                txtReceiver.BackColor = mColorEnable
                txtDocument.BackColor = mColorEnable
                txtNumber.BackColor = mColorDisable
                txtObjectID.BackColor = mColorEnable
                txtObjectName.BackColor = mColorEnable
                txtDat.BackColor = mColorEnable
                txtAddress.BackColor = mColorEnable
                txtDeposit.BackColor = mColorEnable
                txtExtras.BackColor = mColorEnable
                txtDeliveryDate.BackColor = mColorEnable

                txtDeliveryAddress.ReadOnly = False
                txtDeliveryAddress.BackColor = mColorEnable
                txtDeliveryTime.ReadOnly = False
                txtDeliveryTime.BackColor = mColorEnable

                txtReceiverIDAddress.ReadOnly = False
                txtReceiverIDAddress.BackColor = mColorEnable

                txtReceiverIDDate.ReadOnly = False
                txtReceiverIDDate.BackColor = mColorEnable
                txtReceiverIDNumber.ReadOnly = False
                txtReceiverIDNumber.BackColor = mColorEnable
                txtReceverTel.ReadOnly = False
                txtReceverTel.BackColor = mColorEnable

                txtNoteOther.ReadOnly = False
                txtNoteOther.BackColor = mColorEnable

                btnSearch.Enabled = False
                btnCopy.Enabled = False
                btnEdit.Enabled = True
                btnPrint.Enabled = True
                btnDelete.Enabled = False
                mnuShortKey_Edit.Enabled = False
                mnuShortKey_Add.Enabled = False
                btnNext.Enabled = False
                btnPre.Enabled = False
                mnuItem_formula.Enabled = False

                btnAddDetail1.Enabled = True

            ' Add-new assigns exactly the same values as the edit branch.
            Case SMmodule.mstrOrderVendorStateAddNew
                txtAddress.ReadOnly = False
                txtContent.ReadOnly = False
                txtReceiver.ReadOnly = False
                txtDocument.ReadOnly = False
                txtNumber.ReadOnly = True
                txtObjectID.ReadOnly = False
                txtObjectName.ReadOnly = False
                txtDat.ReadOnly = False
                txtAddress.ReadOnly = False

                dtpMonth.Enabled = False
                chkIsDelivery.Enabled = True

                txtDeposit.ReadOnly = False
                txtExtras.ReadOnly = False
                txtDeliveryDate.ReadOnly = False

                txtAddress.BackColor = mColorEnable
                txtContent.BackColor = mColorEnable
                txtReceiver.BackColor = mColorEnable
                txtDocument.BackColor = mColorEnable
                txtNumber.BackColor = mColorDisable
                txtObjectID.BackColor = mColorEnable
                txtObjectName.BackColor = mColorEnable
                txtDat.BackColor = mColorEnable
                txtAddress.BackColor = mColorEnable
                txtDeposit.BackColor = mColorEnable
                txtExtras.BackColor = mColorEnable
                txtDeliveryDate.BackColor = mColorEnable

                txtDeliveryAddress.ReadOnly = False
                txtDeliveryAddress.BackColor = mColorEnable
                txtDeliveryTime.ReadOnly = False
                txtDeliveryTime.BackColor = mColorEnable

                txtReceiverIDAddress.ReadOnly = False
                txtReceiverIDAddress.BackColor = mColorEnable

                txtReceiverIDDate.ReadOnly = False
                txtReceiverIDDate.BackColor = mColorEnable
                txtReceiverIDNumber.ReadOnly = False
                txtReceiverIDNumber.BackColor = mColorEnable
                txtReceverTel.ReadOnly = False
                txtReceverTel.BackColor = mColorEnable

                txtNoteOther.ReadOnly = False
                txtNoteOther.BackColor = mColorEnable

                btnSearch.Enabled = False
                btnCopy.Enabled = False
                btnEdit.Enabled = True
                btnPrint.Enabled = True
                btnDelete.Enabled = False
                mnuShortKey_Edit.Enabled = False
                mnuShortKey_Add.Enabled = False
                btnNext.Enabled = False
                btnPre.Enabled = False
                mnuItem_formula.Enabled = False

                btnAddDetail1.Enabled = True
        End Select
        Call SMmodule.mSetButtonContainerEnableChanged(panDetail, mstrResourceGroupFUNX004)
        ' A non-empty strHistory overrides whatever the Select enabled, leaving btnPrint as the
        ' only enabled command among these and locking the month picker.
        If strHistory <> String.Empty Then
            btnSearch.Enabled = False
            btnCopy.Enabled = False
            btnEdit.Enabled = False
            btnPrint.Enabled = True
            btnDelete.Enabled = False
            mnuShortKey_Edit.Enabled = False
            mnuShortKey_Add.Enabled = False
            btnNext.Enabled = False
            btnPre.Enabled = False
            mnuItem_formula.Enabled = False

            dtpMonth.Enabled = False
        End If
        ' For users with isHidePrice set, both money columns are hidden; this method only hides
        ' them and never makes them visible again.
        Dim objEnUser As UserEntity = UserBus.GetItemByKey(mUserID)
        If Not objEnUser Is Nothing Then
            If objEnUser.isHidePrice Then
                dgDetail.Columns(SMmodule.mintKeyColumnMoney).Visible = False
                dgDetail.Columns(SMmodule.mintKeyColumnIntoMoney).Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the orders for mCurrentMonth and mCurrentYear filtered by mUserID. On any exception
    ''' it shows the error and returns an empty list, so callers get Count 0 rather than Nothing.
    ''' </summary>
    Private Function LoadListOrderVendor() As ArrayList
        Try
            Dim arr As ArrayList = OrderVendorBus.ListByMonth_Year(mCurrentMonth, mCurrentYear, mUserID)
            Return arr
        Catch ex As Exception
            Call SMmodule.mShowException(ex)
            Return New ArrayList
        End Try
    End Function

    ''' <summary>
    ''' Wraps each vendor as an ObjectForListBox whose key is the ID and whose display is ID,
    ''' separator and Name, then hands the list to txtObjectID. On an exception the error is shown
    ''' and txtObjectID keeps its previous source.
    ''' </summary>
    Private Sub mLoadVendorToListbox()
        Dim objVendorEntity As VendorEntity
        Dim objObjectForListBox As ObjectForListBox
        Dim tmpArrTmp As ArrayList
        Try
            Dim arr As ArrayList = VendorBus.GetListArr
            Dim arrTmp As New ArrayList
            tmpArrTmp = New ArrayList
            For Each objVendorEntity In arr
                objObjectForListBox = New ObjectForListBox(objVendorEntity.ID, objVendorEntity.ID & mstrFindListSeparator & objVendorEntity.Name)
                tmpArrTmp.Add(objObjectForListBox)
            Next
            txtObjectID.SetArrSoucre = tmpArrTmp
        Catch ex As Exception
            Call SMmodule.mShowException(ex)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same ID and display pairs for employees that mLoadVendorToListbox builds for
    ''' vendors.
    ''' </summary>
    Private Sub LoadEmployeeToListbox()
        Dim objEmployeeEntity As EmployeeEntity
        Dim objObjectForListBox As ObjectForListBox
        Dim tmpArrTmp As ArrayList
        Try
            Dim arr As ArrayList = EmployeeBus.GetListArr
            Dim arrTmp As New ArrayList
            tmpArrTmp = New ArrayList
            For Each objEmployeeEntity In arr
                objObjectForListBox = New ObjectForListBox(objEmployeeEntity.ID, objEmployeeEntity.ID & mstrFindListSeparator & objEmployeeEntity.Name)
                tmpArrTmp.Add(objObjectForListBox)
            Next
        Catch ex As Exception
            Call SMmodule.mShowException(ex)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' When no order exists for ID, nothing on the form changes. Otherwise the header boxes are
    ''' filled first, then the button and box states are set, and then the detail grid is bound.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim objOrderVendorEntity As OrderVendorEntity = OrderVendorBus.GetItemByKey(ID)
            If objOrderVendorEntity Is Nothing Then
            Else
                With objOrderVendorEntity
                    txtContent.Text = .Note
                    txtReceiver.Text = .Receiver
                    ' Joins Sign, mPrefixNumber, the date text with its mstrSplitCharDay
                    ' characters removed, and Number; with "/" as the split character, a date text
                    ' of "aa/bb/cc" contributes "aabbcc".
                    txtNumber.Text = .Sign & SMmodule.mPrefixNumber & .Date.ToString(SMmodule.mstrShortDateTemp).Replace(SMmodule.mstrSplitCharDay, String.Empty) & .Number

                    txtObjectID.Text = .VendorID
                    txtObjectName.Text = .VendorName

                    txtAddress.Text = .VendorAddress
                    txtDeposit.Text = SMmodule.mFormatNumber(.Deposit, 0)
                    txtExtras.Text = SMmodule.mFormatNumber(.Extras, 0)
                    ' Only a DeliveryStatus of 1 checks the box; every other value leaves it
                    ' unchecked.
                    chkIsDelivery.Checked = IIf(.DeliveryStatus = 1, True, False)
                    txtDat.Text = .Date.ToString(SMmodule.mLongDateFormat)

                    mNumber = .Number
                    mCurrentID = .ID

                    ' A delivery year of 1900 or earlier, such as the default DateTime value, is
                    ' shown as a blank box instead of a date.
                    If .DeliveryDate.Year <= 1900 Then
                        txtDeliveryDate.Text = String.Empty
                    Else
                        txtDeliveryDate.Text = .DeliveryDate.ToString(SMmodule.mLongDateFormat)
                    End If

                    ' The store label is replaced only when the order carries a store ID;
                    ' otherwise it keeps the store shown during load.
                    If .StoreID <> String.Empty Then
                        lblStoreName_value.Text = StoreBus.GetItemByKey(.StoreID).Name
                    End If
                    txtDeliveryTime.Text = .DeliveryTime
                    txtDeliveryAddress.Text = .DeliveryAddress
                    txtReceiverIDAddress.Text = .ReceiverIDAddress
                    txtReceiverIDDate.Text = .ReceiverIDDate
                    txtReceiverIDNumber.Text = .ReceiverIDNumber
                    txtReceverTel.Text = .ReceiverTel

                    txtNoteOther.Text = .NoteOther
                End With
                ' The loop reuses objOrderVendorEntity, which is no longer needed after the With
                ' block. If ID is not in the list, mPosition and the control states keep their
                ' previous values.
                For Each objOrderVendorEntity In _mListOrderVendor
                    If objOrderVendorEntity.ID = ID Then
                        ' IndexOf receives the list item itself, so it returns the position of the
                        ' match found by the loop.
                        mPosition = _mListOrderVendor.IndexOf(objOrderVendorEntity)
                        Call SetStateButton()
                        Call SetStateBox(mTypeNumber)
                        Exit For
                    End If
                Next

                ' With AutoGenerateColumns off, only the columns defined on dgDetail appear. A
                ' Nothing table exits before binding, so the grid keeps the previous order's rows
                ' and DeliveryChangeEnableDS is skipped.
                mTable = OrderVendorDetailBus.ListByOrderVendorID(ID)
                If mTable Is Nothing Then
                    Exit Sub
                Else
                    With dgDetail
                        .AutoGenerateColumns = False
                        .DataSource = mTable
                        .Refresh()
                    End With
                End If
                Call DeliveryChangeEnableDS()
            End If

        Catch ex As Exception
            ' Any failure is shown to the user; boxes filled before the failure keep their new
            ' values.
            Call SMmodule.mShowException(ex)
        End Try
    End Sub

    Private Sub DeliveryChangeEnableDS()
        Try

        Catch ex As Exception
            Call SMmodule.mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Example with 5 orders: position 0 enables only Next, position 4 enables only Pre, and
    ''' positions 1 to 3 enable both. Branches that do not mention a button leave it as SetStateBox
    ''' set it.
    ''' </summary>
    Private Sub SetStateButton()
        If strHistory <> String.Empty Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            Exit Sub
        End If
        ' An empty list turns off navigation and every command that needs a current order.
        If _mListOrderVendor.Count = 0 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnEdit.Enabled = False
            btnCopy.Enabled = False
            mnuShortKey_Add.Enabled = False
            btnDelete.Enabled = False
            mnuItem_formula.Enabled = False
            mnuShortKey_Edit.Enabled = False
        ElseIf _mListOrderVendor.Count = 1 Then
            btnPre.Enabled = False
            btnNext.Enabled = False

            btnDelete.Enabled = True
            mnuItem_formula.Enabled = True
        Else
            ' At the first of several orders only Pre and Next are changed; delete and the formula
            ' item keep their earlier state.
            If mPosition = 0 Then
                btnPre.Enabled = False
                btnNext.Enabled = True
            Else
                If mPosition = _mListOrderVendor.Count - 1 Then
                    btnPre.Enabled = True
                    btnNext.Enabled = False
                    btnDelete.Enabled = True
                    mnuItem_formula.Enabled = True
                Else
                    btnPre.Enabled = True
                    btnNext.Enabled = True
                    btnDelete.Enabled = True
                    mnuItem_formula.Enabled = True
                End If
            End If
        End If
    End Sub
End Class
