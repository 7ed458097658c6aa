Option Strict Off
Option Explicit On

Imports EntityTier
Imports BussinessTier
Imports SMmodule
Imports UserCtr

Partial Public Class frmOrderVendor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The current mode; SetStateBox is called with it after an order loads.
    ''' </summary>
    Dim strState As String
    Dim strOrderVendorNumber As String
    ''' <summary>
    ''' Zero-based index of the shown order in mcolForListOrderVendor.
    ''' </summary>
    Dim mIntCurrOrderVendor As Integer
    Dim intYear As Integer
    Dim intMonth As Integer
    Dim strSign As String
    Dim mcolForListOrderVendor As ArrayList
    Dim mstrFindListSeparator As String
    Dim dsDetail As DataTable
    Dim mstrResourceGroupFUNX004 As String

    Private Sub frmOrderVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SMmodule.mFillTitleControl(Me, mStrLang)
        ' With no current store, the store name is not filled and strSign stays Nothing.
        If mStoreID <> String.Empty Then
            Dim objEnStore As StoreEntity = StoreBus.GetItemByKey(mStoreID)
            txtStoreName.Text = objEnStore.Name

            Dim objEnConfig As ConfigEntity = ConfigBus.GetItemByKey(SMmodule.mPrefixSign)
            ' The store's sign is used as the prefix only when the config value equals the
            ' mPrefixSign key itself. Appending String.Empty turns a Nothing value into "" before
            ' comparing.
            If objEnConfig.Value & String.Empty = SMmodule.mPrefixSign Then
                ' Appending String.Empty turns a Nothing sign into "".
                strSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                strSign = String.Empty
            End If
        End If
        Call mLoadVendorToListbox()
        Call LoadEmployeeToListbox()
        ' The search date starts at the first day of the current month. For example, any day in a
        ' month gives day 1 of that month.
        dtpSearch.Value = New Date(Now.Year, Now.Month, 1)
        ctrlDS.Visible = False
        Me.ContextMenuStrip = ctrlDS
        ctrlDS.Opacity = 0

        Call addItems(DataCollection, DataCollectionByName)
    End Sub
    ''' <summary>
    ''' The state is upper-cased before matching, so the mode constants must be upper case to match.
    ''' An unknown state skips every case, but the button-container call, the history lock and the
    ''' price rule below still run.
    ''' </summary>
    Private Sub SetStateBox(ByVal intStateStore As String)
        Dim strState As String = intStateStore.ToUpper
        Select Case strState
            Case SMmodule.mstrOrderVendorStateViewOnly
                txtAddress.ReadOnly = True
                txtNote.ReadOnly = True
                txtReceiver.ReadOnly = True
                txtOrderVendorSign.ReadOnly = True
                txtOrderVendorNumber.ReadOnly = True
                txtVendorName.ReadOnly = True
                cbxVendorID.ReadOnly = True
                txtVendorAddress.ReadOnly = True
                txtVendorNoteTotalMoney.ReadOnly = True
                txtDeposit.ReadOnly = True
                txtExtras.ReadOnly = True
                dtpDeliveryDate.ReadOnly = True
                With dtgDetailOrderVendor
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                dtpSearch.Enabled = True
                chkDeliveryStatus.Enabled = False

                '---BLINK CONTROL---
                txtAddress.BackColor = mColorDisable
                txtNote.BackColor = mColorDisable
                txtReceiver.BackColor = mColorDisable
                txtOrderVendorSign.BackColor = mColorDisable
                txtOrderVendorNumber.BackColor = mColorDisable
                cbxVendorID.BackColor = mColorDisable
                txtVendorName.BackColor = mColorDisable
                txtVendorNoteTotalMoney.BackColor = mColorDisable
                txtVendorAddress.BackColor = mColorDisable
                txtDeposit.BackColor = mColorDisable
                txtExtras.BackColor = mColorDisable
                dtpDeliveryDate.BackColor = mColorDisable

                txtDeliveryAddress.ReadOnly = True
                txtDeliveryAddress.BackColor = mColorDisable
                txtDeliveryTime.ReadOnly = True
                txtDeliveryTime.BackColor = mColorDisable

                txtReceiverAddress.ReadOnly = True
                txtReceiverAddress.BackColor = mColorDisable

                txtReceiverIDDate.ReadOnly = True
                txtReceiverIDDate.BackColor = mColorDisable
                txtReceiverIDNumber.ReadOnly = True
                txtReceiverIDNumber.BackColor = mColorDisable
                txtReceiverTel.ReadOnly = True
                txtReceiverTel.BackColor = mColorDisable

                txtNoteOther.ReadOnly = True
                txtNoteOther.BackColor = mColorDisable

                btnTaskPane.Enabled = True
                cmdSave.Enabled = True
                cmdNew.Enabled = True
                btnPrint.Enabled = True
                cmdDelete.Enabled = True
                mnuChangeState.Enabled = True
                mnuAddNew.Enabled = True
                cmdNext.Enabled = True
                cmdPrior.Enabled = True
                mnuPrice.Enabled = True
                btnOpenDS.Enabled = False

                ' Only view mode resets Prior and Next by list position, overriding the True
                ' values set just above.
                Call SetStateButton()

            Case SMmodule.mstrOrderVendorStateEdit
                txtAddress.ReadOnly = False
                txtNote.ReadOnly = False
                txtReceiver.ReadOnly = False
                txtOrderVendorSign.ReadOnly = False
                ' The order number stays read-only in edit and new mode as well.
                txtOrderVendorNumber.ReadOnly = True
                cbxVendorID.ReadOnly = False
                txtVendorName.ReadOnly = False
                txtVendorNoteTotalMoney.ReadOnly = False
                txtVendorAddress.ReadOnly = False

                dtpSearch.Enabled = False
                chkDeliveryStatus.Enabled = True

                txtDeposit.ReadOnly = False
                txtExtras.ReadOnly = False
                dtpDeliveryDate.ReadOnly = False

                txtAddress.BackColor = mColorEnable
                txtNote.BackColor = mColorEnable
                txtReceiver.BackColor = mColorEnable
                txtOrderVendorSign.BackColor = mColorEnable
                txtOrderVendorNumber.BackColor = mColorDisable
                cbxVendorID.BackColor = mColorEnable
                txtVendorName.BackColor = mColorEnable
                txtVendorNoteTotalMoney.BackColor = mColorEnable
                txtVendorAddress.BackColor = mColorEnable
                txtDeposit.BackColor = mColorEnable
                txtExtras.BackColor = mColorEnable
                dtpDeliveryDate.BackColor = mColorEnable

                txtDeliveryAddress.ReadOnly = False
                txtDeliveryAddress.BackColor = mColorEnable
                txtDeliveryTime.ReadOnly = False
                txtDeliveryTime.BackColor = mColorEnable

                txtReceiverAddress.ReadOnly = False
                txtReceiverAddress.BackColor = mColorEnable

                txtReceiverIDDate.ReadOnly = False
                txtReceiverIDDate.BackColor = mColorEnable
                txtReceiverIDNumber.ReadOnly = False
                txtReceiverIDNumber.BackColor = mColorEnable
                txtReceiverTel.ReadOnly = False
                txtReceiverTel.BackColor = mColorEnable

                txtNoteOther.ReadOnly = False
                txtNoteOther.BackColor = mColorEnable

                btnTaskPane.Enabled = False
                cmdSave.Enabled = False
                cmdNew.Enabled = True
                btnPrint.Enabled = True
                cmdDelete.Enabled = False
                mnuChangeState.Enabled = False
                mnuAddNew.Enabled = False
                cmdNext.Enabled = False
                cmdPrior.Enabled = False
                mnuPrice.Enabled = False

                btnOpenDS.Enabled = True

            Case SMmodule.mstrOrderVendorStateAddNew
                txtAddress.ReadOnly = False
                txtNote.ReadOnly = False
                txtReceiver.ReadOnly = False
                txtOrderVendorSign.ReadOnly = False
                txtOrderVendorNumber.ReadOnly = True
                cbxVendorID.ReadOnly = False
                txtVendorName.ReadOnly = False
                txtVendorNoteTotalMoney.ReadOnly = False
                txtVendorAddress.ReadOnly = False

                dtpSearch.Enabled = False
                chkDeliveryStatus.Enabled = True

                txtDeposit.ReadOnly = False
                txtExtras.ReadOnly = False
                dtpDeliveryDate.ReadOnly = False

                txtAddress.BackColor = mColorEnable
                txtNote.BackColor = mColorEnable
                txtReceiver.BackColor = mColorEnable
                txtOrderVendorSign.BackColor = mColorEnable
                txtOrderVendorNumber.BackColor = mColorDisable
                cbxVendorID.BackColor = mColorEnable
                txtVendorName.BackColor = mColorEnable
                txtVendorNoteTotalMoney.BackColor = mColorEnable
                txtVendorAddress.BackColor = mColorEnable
                txtDeposit.BackColor = mColorEnable
                txtExtras.BackColor = mColorEnable
                dtpDeliveryDate.BackColor = mColorEnable

                txtDeliveryAddress.ReadOnly = False
                txtDeliveryAddress.BackColor = mColorEnable
                txtDeliveryTime.ReadOnly = False
                txtDeliveryTime.BackColor = mColorEnable

                txtReceiverAddress.ReadOnly = False
                txtReceiverAddress.BackColor = mColorEnable

                txtReceiverIDDate.ReadOnly = False
                txtReceiverIDDate.BackColor = mColorEnable
                txtReceiverIDNumber.ReadOnly = False
                txtReceiverIDNumber.BackColor = mColorEnable
                txtReceiverTel.ReadOnly = False
                txtReceiverTel.BackColor = mColorEnable

                txtNoteOther.ReadOnly = False
                txtNoteOther.BackColor = mColorEnable

                btnTaskPane.Enabled = False
                cmdSave.Enabled = False
                cmdNew.Enabled = True
                btnPrint.Enabled = True
                cmdDelete.Enabled = False
                mnuChangeState.Enabled = False
                mnuAddNew.Enabled = False
                cmdNext.Enabled = False
                cmdPrior.Enabled = False
                mnuPrice.Enabled = False

                btnOpenDS.Enabled = True
        End Select
        ' The history lock comes after this call, so in history mode it decides the final button
        ' state.
        Call SMmodule.mSetButtonContainerEnableChanged(ctrlButtonContainer, mstrResourceGroupFUNX004)
        ' In history mode every action except Print is off, whatever the mode. Fields and grid
        ' keep the read-only state the mode gave them.
        If strHistory <> String.Empty Then
            btnTaskPane.Enabled = False
            cmdSave.Enabled = False
            cmdNew.Enabled = False
            btnPrint.Enabled = True
            cmdDelete.Enabled = False
            mnuChangeState.Enabled = False
            mnuAddNew.Enabled = False
            cmdNext.Enabled = False
            cmdPrior.Enabled = False
            mnuPrice.Enabled = False

            dtpSearch.Enabled = False
        End If
        ' This only ever hides the two price columns for a user with isHidePrice. It never makes
        ' them visible again.
        Dim objEnUser As UserEntity = UserBus.GetItemByKey(mUserID)
        If Not objEnUser Is Nothing Then
            If objEnUser.isHidePrice Then
                dtgDetailOrderVendor.Columns(SMmodule.mintKeyColumnMoney).Visible = False
                dtgDetailOrderVendor.Columns(SMmodule.mintKeyColumnIntoMoney).Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' On failure the error is shown and an empty list is returned, so callers get Count = 0 rather
    ''' than Nothing.
    ''' </summary>
    Private Function LoadListOrderVendor() As ArrayList
        Try
            Dim arr As ArrayList = OrderVendorBus.ListByMonth_Year(intMonth, intYear, mUserID)
            Return arr
        Catch ex As Exception
            Call SMmodule.mShowException(ex)
            Return New ArrayList
        End Try
    End Function

    Private Sub mLoadVendorToListbox()
        Dim objVendorEntity As VendorEntity
        Dim objObjectForListBox As ObjectForListBox
        Dim tmpArrTmp As ArrayList
        Try
            Dim arr As ArrayList = VendorBus.GetListArr
            Dim arrTmp As New ArrayList
            tmpArrTmp = New ArrayList
            For Each objVendorEntity In arr
                ' The value is the vendor ID; the shown text is the ID, the separator, then the
                ' name. For example, ID "V01" and name "North" show as "V01" & separator &
                ' "North".
                objObjectForListBox = New ObjectForListBox(objVendorEntity.ID, objVendorEntity.ID & mstrFindListSeparator & objVendorEntity.Name)
                tmpArrTmp.Add(objObjectForListBox)
            Next
            ' The list is assigned only after the loop finishes, so an error partway through
            ' leaves the previous list.
            cbxVendorID.SetArrSoucre = tmpArrTmp
        Catch ex As Exception
            Call SMmodule.mShowException(ex)
            Exit Sub
        End Try

    End Sub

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
    ''' Fills the form from the order with this ID. An unknown ID leaves every control as it was.
    ''' Any exception is shown and the rest of the load is skipped.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim objOrderVendorEntity As OrderVendorEntity = OrderVendorBus.GetItemByKey(ID)
            If objOrderVendorEntity Is Nothing Then
            Else
                With objOrderVendorEntity
                    txtNote.Text = .Note
                    txtReceiver.Text = .Receiver
                    ' The order number is Sign, then mPrefixNumber, then the order date with every
                    ' split character removed, then Number. The date part is only digits, so the
                    ' pieces join with no separator.
                    txtOrderVendorNumber.Text = .Sign & SMmodule.mPrefixNumber & .Date.ToString(SMmodule.mstrShortDateTemp).Replace(SMmodule.mstrSplitCharDay, String.Empty) & .Number

                    cbxVendorID.Text = .VendorID
                    txtVendorName.Text = .VendorName

                    txtAddress.Text = .VendorAddress
                    txtDeposit.Text = SMmodule.mFormatNumber(.Deposit, 0)
                    txtExtras.Text = SMmodule.mFormatNumber(.Extras, 0)
                    ' Only a DeliveryStatus of exactly 1 checks the box; any other value leaves it
                    ' unchecked.
                    chkDeliveryStatus.Checked = IIf(.DeliveryStatus = 1, True, False)
                    ' This box receives the order date in long format.
                    txtVendorNoteTotalMoney.Text = .Date.ToString(SMmodule.mLongDateFormat)

                    strOrderVendorNumber = .Number
                    strOrderVendorID = .ID

                    ' Any year up to 1900 counts as "no delivery date" and blanks the picker,
                    ' including an unset DateTime (year 1).
                    If .DeliveryDate.Year <= 1900 Then
                        dtpDeliveryDate.Text = String.Empty
                    Else
                        dtpDeliveryDate.Text = .DeliveryDate.ToString(SMmodule.mLongDateFormat)
                    End If

                    ' Without a store on the order, the store name set on load stays.
                    If .StoreID <> String.Empty Then
                        txtStoreName.Text = StoreBus.GetItemByKey(.StoreID).Name
                    End If
                    txtDeliveryTime.Text = .DeliveryTime
                    txtDeliveryAddress.Text = .DeliveryAddress
                    txtReceiverAddress.Text = .ReceiverIDAddress
                    txtReceiverIDDate.Text = .ReceiverIDDate
                    txtReceiverIDNumber.Text = .ReceiverIDNumber
                    txtReceiverTel.Text = .ReceiverTel

                    txtNoteOther.Text = .NoteOther
                End With
                ' This loop reuses the entity variable; the order's fields have already been
                ' copied to the controls. If the ID is not in the list, mIntCurrOrderVendor keeps
                ' its old value, and neither the buttons nor the boxes are reset.
                For Each objOrderVendorEntity In mcolForListOrderVendor
                    If objOrderVendorEntity.ID = ID Then
                        mIntCurrOrderVendor = mcolForListOrderVendor.IndexOf(objOrderVendorEntity)
                        Call SetStateButton()
                        Call SetStateBox(strState)
                        Exit For
                    End If
                Next

                ' When no detail table comes back, the grid keeps its previous rows and
                ' UpdateDeliveryState is not called.
                dsDetail = OrderVendorDetailBus.ListByOrderVendorID(ID)
                If dsDetail Is Nothing Then
                    Exit Sub
                Else
                    With dtgDetailOrderVendor
                        ' With generated columns off, only the designer's columns show. Their data
                        ' property names must match the detail table's column names.
                        .AutoGenerateColumns = False
                        .DataSource = dsDetail
                        .Refresh()
                    End With
                End If
                Call UpdateDeliveryState()
            End If

        Catch ex As Exception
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
    ''' Enables Prior and Next from the position of mIntCurrOrderVendor in the list. History mode
    ''' turns off only these two and returns.
    ''' </summary>
    Private Sub SetStateButton()
        If strHistory <> String.Empty Then
            cmdPrior.Enabled = False
            cmdNext.Enabled = False
            Exit Sub
        End If
        ' An empty list turns off every action that needs a current order. The list must not be
        ' Nothing here.
        If mcolForListOrderVendor.Count = 0 Then
            cmdPrior.Enabled = False
            cmdNext.Enabled = False
            cmdNew.Enabled = False
            cmdSave.Enabled = False
            mnuAddNew.Enabled = False
            cmdDelete.Enabled = False
            mnuPrice.Enabled = False
            mnuChangeState.Enabled = False
        ElseIf mcolForListOrderVendor.Count = 1 Then
            cmdPrior.Enabled = False
            cmdNext.Enabled = False

            cmdDelete.Enabled = True
            mnuPrice.Enabled = True
        Else
            ' On the first of several orders, only Prior and Next change; Delete and Price keep
            ' their current state.
            If mIntCurrOrderVendor = 0 Then
                cmdPrior.Enabled = False
                cmdNext.Enabled = True
            Else
                If mIntCurrOrderVendor = mcolForListOrderVendor.Count - 1 Then
                    cmdPrior.Enabled = True
                    cmdNext.Enabled = False
                    cmdDelete.Enabled = True
                    mnuPrice.Enabled = True
                Else
                    cmdPrior.Enabled = True
                    cmdNext.Enabled = True
                    cmdDelete.Enabled = True
                    mnuPrice.Enabled = True
                End If
            End If
        End If
    End Sub
End Class
