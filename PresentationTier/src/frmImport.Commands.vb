' Handles the toolbar commands of frmImport: switching between viewing, editing and adding an
' import record, saving, deleting, cancelling, navigating and printing. The form-level action
' field drives a small state machine. In view mode btnEdit enters edit mode; in edit or add mode
' it validates through DataProvider and saves. btnExit either closes the form or cancels back to
' view mode. Edit, add, delete and save all first refuse dates whose CloseDateEntity is closed.
' Records are browsed through lst and recordIndex, and LoadInfo reloads the record at recordIndex
' after delete, cancel or navigation.
Imports EntityTier
Imports BussinessTier
Imports SMmodule

Partial Public Class frmImport
    Inherits System.Windows.Forms.Form

#Region "variables"

    ''' <summary>
    ''' These caption and label pairs are swapped onto btnEdit and btnExit: the edit and cancel
    ''' pairs in view mode, the add and delete pairs while editing or adding.
    ''' </summary>
    Private editCaption As String
    Private editLabel As String
    Private cancelCaption As String
    Private cancelLabel As String
    Private addCaption As String
    Private addLabel As String
    Private deleteCaption As String
    Private deleteLabel As String
    ''' <summary>
    ''' Set True only while DataProvider calls dgDetail.Refresh.
    ''' </summary>
    Private isDtBinding As Boolean

#End Region

#Region "Event"

    ''' <summary>
    ''' Runs on btnEdit. In view mode it checks that the record may be edited and unlocks the grid;
    ''' in edit or add mode it validates and saves, then returns to view mode.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles btnEdit.Click
        Try
            Select Case action.ToUpper
                Case ACTION_VIEW
                    Dim dateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(txtDat.Text)
                    If Not (dateEntity Is Nothing) AndAlso dateEntity.IsClosed Then
                        mShowMessage(String.Empty, String.Empty, MSG_DATE_IS_CLOSED & dateEntity.Date.ToString(FORMAT_MMYYYY) & ".", mStrCaptionMessage)
                        Exit Sub
                    End If
                    ' Users whose ID does not start with admin, ignoring case, cannot edit an
                    ' import belonging to another store; a record with an empty StoreID is not
                    ' treated as another store's.
                    If strIDMaster <> String.Empty And Strings.Left(mUserID.ToLower, 5) <> "admin" Then
                        If ImportBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> mStoreID And ImportBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> String.Empty Then
                            mShowMessage(String.Empty, String.Empty, MSG_CANNOT_FIX_NHAP_STORE, mStrCaptionMessage)
                            Exit Sub
                        End If
                    End If
                    ' An import linked to an export vendor record is refused here with a message,
                    ' and the form stays in view mode.
                    If ImportBus.GetExportVendorID(strIDMaster) <> String.Empty Then
                        mShowMessage(String.Empty, "Bạn vào phiếu xuất chuyển kho để chỉnh sửa thông tin", "Không thể chỉnh sửa !", String.Empty)
                        Exit Sub
                    End If
                    ' Product ID, quantity, note and unit become editable; product name and unit
                    ' price stay locked while editing an existing import.
                    With dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(colProductID.Name).ReadOnly = False
                        .Columns(colQuantity.Name).ReadOnly = False
                        .Columns(colProductName.Name).ReadOnly = True
                        .Columns(colUnitPrice.Name).ReadOnly = True
                        .Columns(colNote.Name).ReadOnly = False
                        .Columns(colUnit.Name).ReadOnly = False
                    End With
                    ' An empty row is appended only when the table already has rows; DataProvider
                    ' never checks the last row.
                    If dtb.Rows.Count > 0 Then dtb.Rows.Add(dtb.NewRow)
                    action = ACTION_EDIT
                    SetStatusButton(action)
                    ' From here btnEdit shows the add caption and acts as save, and btnExit shows
                    ' the delete caption and acts as cancel.
                    mSetCaptionForButton(btnEdit, addCaption, addLabel)
                    mSetIconButton(btnEdit, 2)
                    mSetCaptionForButton(btnExit, deleteCaption, deleteLabel)
                    mSetIconButton(btnExit, 2)
                    txtAddress.Focus()
                Case ACTION_EDIT, ACTION_ADD
                    Try
                        ' The waiting form is created once and reused; DoEvents lets it paint
                        ' before validation and saving block the UI.
                        If mFrmWaiting Is Nothing Then
                            mFrmWaiting = New frmWaiting
                            mFrmWaiting.Show()
                        Else
                            mFrmWaiting.Show()
                        End If
                        Application.DoEvents()
                        ' When validation fails, Exit Sub still runs the Finally block, so the
                        ' waiting form is hidden and the form stays in edit or add mode.
                        If DataProvider() = False Then Exit Sub
                        mAddNew()
                        action = ACTION_VIEW
                        SetStatusButton(action)
                        mSetCaptionForButton(btnEdit, editCaption, editLabel)
                        mSetIconButton(btnEdit, 1)
                        mSetCaptionForButton(btnExit, cancelCaption, cancelLabel)
                        mSetIconButton(btnExit, 1)
                        SetButtonStatus()
                        Application.DoEvents()
                    Catch ex As Exception
                        mShowException(ex)
                    Finally
                        If mFrmWaiting Is Nothing = False Then
                            mFrmWaiting.Hide()
                        End If
                    End Try
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, sets the current import's status to 0 through ImportBus.UpdateStatus,
    ''' then removes it from lst and moves to a neighbouring record.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles btnDelete.Click

        Try
            Dim dateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(txtDat.Text)
            If Not (dateEntity Is Nothing) AndAlso dateEntity.IsClosed Then
                mShowMessage(String.Empty, String.Empty, MSG_DATE_IS_CLOSED & dateEntity.Date.ToString(FORMAT_MMYYYY) & ".", mStrCaptionMessage)
                Exit Sub
            End If
            ' Unlike editing, this store check also applies to admin users; a record with an empty
            ' StoreID passes.
            If strIDMaster <> String.Empty Then
                If ImportBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> mStoreID And ImportBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> String.Empty Then
                    mShowMessage(String.Empty, String.Empty, MSG_CANNOT_DELETE_IMPORT_OF_ANOTHER_STORE, mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            ' An import created from an export vendor record must be removed by deleting that
            ' export, and the message names its Sign and Number.
            If ImportBus.GetExportVendorID(strIDMaster) <> String.Empty Then
                Dim objVender As ExportVendorEntity = ExportVendorBus.GetItemByKey(ImportBus.GetExportVendorID(strIDMaster))
                mShowMessage(String.Empty, "Nhà cung cấp là kho chi nhánh. ", "Không thể xóa phiếu nhập này. Bạn hãy xóa phiếu xuất " & objVender.Sign & "-" & objVender.Number & " của chi nhánh ", String.Empty)
                Exit Sub
            End If
            If mShowMessage("Bạn có muốn xóa phiếu nhập kho này ?", mCONST_YESNO, "Phiếu xuất nhập kho số: " & txtNumber.Text, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                ImportBus.UpdateStatus(strIDMaster, 0)
                lst.RemoveAt(recordIndex)
                ' Keeps the index in range after removal: deleting index 2 of three records moves
                ' to index 1, deleting index 0 stays at 0 and shows the record that moved up, and
                ' deleting the only record sets -1 and clears the inputs.
                If lst.Count > 0 Then
                    If recordIndex > 0 Then
                        recordIndex -= 1
                    Else
                        recordIndex = 0
                    End If
                Else
                    recordIndex = -1
                    ClearDataMasterInput()
                End If
                If recordIndex >= 0 Then
                    LoadInfo((CType(lst(recordIndex), ImportEntity)).ID)
                End If
                SetButtonStatus()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on btnExit: in view mode it closes the form; in edit or add mode it cancels, restoring
    ''' the view captions and reloading the record at recordIndex.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles btnExit.Click
        Select Case action.ToUpper
            Case ACTION_VIEW
                Me.Close()
            Case ACTION_EDIT, ACTION_ADD
                action = ACTION_VIEW
                SetStatusButton(action)
                mSetCaptionForButton(btnEdit, editCaption, editLabel)
                mSetIconButton(btnEdit, 1)
                mSetCaptionForButton(btnExit, cancelCaption, cancelLabel)
                mSetIconButton(btnExit, 1)
                ' Inputs are cleared first so that, with no current record (recordIndex -1), the
                ' form is left empty instead of keeping the cancelled entries.
                ClearDataMasterInput()
                If recordIndex >= 0 Then
                    LoadInfo((CType(lst(recordIndex), ImportEntity)).ID)
                End If
                SetButtonStatus()
        End Select
    End Sub

    ''' <summary>
    ''' Moves back one record unless already at the first; SetButtonStatus runs either way.
    ''' </summary>
    Private Sub cmdPrev_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles btnPre.Click
        If recordIndex > 0 Then
            recordIndex -= 1
            LoadInfo((CType(lst(recordIndex), ImportEntity)).ID)
        End If
        SetButtonStatus()
    End Sub

    ''' <summary>
    ''' Moves forward only while recordIndex is below the last index of lst.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles btnNext.Click
        If recordIndex < lst.Count - 1 Then
            recordIndex += 1
            LoadInfo((CType(lst(recordIndex), ImportEntity)).ID)
        End If
        SetButtonStatus()
    End Sub

    ''' <summary>
    ''' Runs on btnCopy. Starts add mode on the current inputs, also unlocking unit price, and
    ''' builds a new import number.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles btnCopy.Click

        Dim dateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(txtDat.text)
        If Not (dateEntity Is Nothing) AndAlso dateEntity.IsClosed Then
            mShowMessage(String.Empty, String.Empty, MSG_DATE_IS_CLOSED & dateEntity.Date.ToString(FORMAT_MMYYYY) & ".", mStrCaptionMessage)
            Exit Sub
        End If
        action = ACTION_ADD
        With dgDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(colProductID.Name).ReadOnly = False
            .Columns(colQuantity.Name).ReadOnly = False
            .Columns(colUnitPrice.Name).ReadOnly = False
            .Columns(colNote.Name).ReadOnly = False
            .Columns(colProductName.Name).ReadOnly = True
            .Columns(colUnit.Name).ReadOnly = False

        End With
        ' As in edit mode, an empty row is appended only when dtb already has rows.
        If dtb.Rows.Count > 0 Then dtb.Rows.Add(dtb.NewRow)
        SetStatusButton(action)
        mSetCaptionForButton(btnEdit, addCaption, addLabel)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, deleteCaption, deleteLabel)
        mSetIconButton(btnExit, 2)
        Dim importType As ImportTypeEntity = ImportTypeBus.GetItemByKey(currentImportID)
        ' Takes the next number for this import type, month, year and store.
        importNumber = ImportBus.GetNewNumberImport(currentImportID, month, year, mStoreID)
        ' The displayed number joins the import type name, then the prefix and its separator only
        ' when currentImportPrefix is non-empty, then the date in FORMAT_DDMM with VARIOUS_SYMBOLS
        ' removed, then importNumber; with an empty prefix that whole segment disappears.
        txtNumber.Text = importType.Name & VARIOUS_SYMBOLS & IIf(currentImportPrefix = String.Empty, String.Empty, currentImportPrefix & VARIOUS_SYMBOLS) & CDate(txtDat.Text).ToString(FORMAT_DDMM).Replace(VARIOUS_SYMBOLS, String.Empty) & importNumber
        txtDat.Focus()

    End Sub

    Private Sub cmdPrintDocument_Click(ByVal e As Object, ByVal s As System.EventArgs) Handles btnPrint.Click
        hdnPrint()
    End Sub

    Private Sub hdnPrint()
        ' Opens the print form as an MDI child of this form's parent, passing the current master
        ' ID and the date from txtDat.
        Dim frm As New frmPrintGeneral(RPT_IMPORT_DETAIL, strIDMaster, DialogAction.PrintDocument, CDate(txtDat.Text))
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub

    ''' <summary>
    ''' Opens, as a dialog, the vendor list found through the vendor configuration menu command,
    ''' then reloads the combo boxes so vendors added there can be chosen.
    ''' </summary>
    Private Sub cmdNewVendor_Click(ByVal e As Object, ByVal s As System.EventArgs)
        Try
            Dim menuItem As MenuEntity = MenuBus.GetItemByCommand(COMMAND_VENDOR_CONFIG)
            Dim vendor As New frmVendorList(menuItem.itemID)
            mShowFromDialog(vendor)
            LoadComboBoxInput()
            txtObjectID.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the vendor's name, address and tax code into the inputs; an unknown vendorID leaves
    ''' them unchanged.
    ''' </summary>
    Private Sub ShowVendorInfo(ByVal vendorID As String)
        Dim objVendor As VendorEntity = VendorBus.GetItemByKey(vendorID)
        If Not objVendor Is Nothing Then
            txtObjectName.Text = objVendor.Name
            txtAddress.Text = objVendor.Address
            txtTaxCode.Text = objVendor.TaxCode
            If txtObjectName.Text = String.Empty Then
                txtObjectName.Text = objVendor.Name
            End If
        End If
    End Sub

    Private Sub txtBookDate_GotFocus(ByVal e As Object, ByVal s As System.EventArgs) Handles txtDat.GotFocus
        ' Selects the first two characters of the date so that typing replaces them.
        txtDat.Select(0, 2)
    End Sub
#End Region

#Region "Control Key down Event"
    ''' <summary>
    ''' Enter and Down move focus to the next control and Up to the previous one; SuppressKeyPress
    ''' keeps the key from also reaching the focused control.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If

    End Sub
    ''' <summary>
    ''' Enter or Down hands focus to the detail grid instead of the next control; Up behaves as in
    ''' Control_KeyDown.
    ''' </summary>
    Private Sub ControlToGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub LastControl_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
#End Region

#Region "Function"
    ''' <summary>
    ''' Validates the inputs before a save, returning False at the first failure after showing a
    ''' message and focusing the offending control. The checks run in order: closed date, a date
    ''' outside the month in dtpMonth (which the user may accept), purchase order status, detail
    ''' quantities, and in add mode a duplicate number.
    ''' </summary>
    Private Function DataProvider() As Boolean
        isDtBinding = True
        dgDetail.Refresh()
        isDtBinding = False
        Dim row As DataRow
        Dim i As Int32
        'Check close date
        Dim dateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(txtDat.Text)
        If Not (dateEntity Is Nothing) AndAlso dateEntity.IsClosed Then
            mShowMessage(String.Empty, String.Empty, MSG_DATE_IS_CLOSED & dateEntity.Date.ToString(FORMAT_MMYYYY) & ".", mStrCaptionMessage)
            Return False
        End If
        ' For example, a date in March while dtpMonth shows April asks for confirmation, and
        ' answering No returns False with focus on the date.
        If CDate(txtDat.Text).Month <> dtpMonth.Value.Month Or Not CDate(txtDat.Text).Year = dtpMonth.Value.Year Then
            If mShowMessage(MSG_ASK_DATE_DIFFER_SELECTED_MONTH, MSG_CAPTION_ASK, "Bạn có muốn tiếp tục ?", mStrCaptionMessage) = Windows.Forms.DialogResult.No Then
                txtDat.Focus()
                Return False
            End If

        End If
        If cboOrderVendor.SelectedValue & String.Empty <> String.Empty Then
            Dim objVendor As OrderVendorEntity = OrderVendorBus.GetItemByKey(CStr(cboOrderVendor.SelectedValue & String.Empty))
            If Not objVendor Is Nothing Then
                ' Only an order vendor with Status 1 is accepted; any other status clears the
                ' selection and fails.
                If objVendor.Status <> 1 Then
                    cboOrderVendor.SelectedValue = String.Empty
                    mShowMessage(String.Empty, "Đơn hàng mua chưa duyệt.", OBJECT_NOT_ACTIVED, mStrCaptionMessage)
                    cboOrderVendor.Focus()
                    Return False
                End If
            End If

        End If
        If action = ACTION_ADD Or action = ACTION_EDIT Then
            ' The loop stops at Count - 2, so the last row is never checked, and rows without a
            ' Vietnamese product name are skipped.
            For i = 0 To dtb.Rows.Count - 2
                row = dtb.Rows(i)
                If row(COLUMN_PRODUCT_NAME_VN) & String.Empty = String.Empty Then
                    Continue For
                End If
                ' A missing quantity moves the cursor to the code cell of that row on the first
                ' tab.
                If row(COLUMN_QUANTITY_GRID) & String.Empty = String.Empty Then
                    mShowMessage(OBJECT_NOT_NULL & "Số lượng phiếu nhập", TAB_IMPORT_PRODUCT, "Bạn cần nhập số lượng phiếu nhập", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    Dim cl As DataGridViewCell = dgDetail.Rows.Item(i).Cells(colCode.Name)
                    dgDetail.CurrentCell = cl
                    Return False
                End If
                ' A missing actual quantity moves the cursor to the quantity cell of that row.
                If row(COLUMN_COMPLETED_GRID) & String.Empty = String.Empty Then
                    mShowMessage(OBJECT_NOT_NULL & "Số lượng thực tế", TAB_IMPORT_PRODUCT, "Bạn cần nhập số lượng thực tế", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    Dim cl As DataGridViewCell = dgDetail.Rows.Item(i).Cells(colQuantity.Name)
                    dgDetail.CurrentCell = cl
                    Return False
                End If
            Next
        End If
        'check number of import existed ?
        If action = ACTION_ADD Then
            ' A duplicate number does not fail validation: the number is regenerated and True is
            ' still returned, so the save goes ahead under the new number.
            If ImportBus.IsExistNumber(currentImportID, importNumber, month, year, mStoreID) Then
                mShowMessage(MSG_EXIST_INFO, MSG_CAPTION_ERROR, "Số phiếu nhập " & txtNumber.Text & " đã tồn tại", mStrCaptionMessage)
                Dim importType As ImportTypeEntity = ImportTypeBus.GetItemByKey(currentImportID)
                importNumber = ImportBus.GetNewNumberImport(currentImportID, month, year, mStoreID)
                ' This rebuilt number follows the same format as the one built in cmdNew_Click.
                txtNumber.Text = importType.Name & VARIOUS_SYMBOLS & IIf(currentImportPrefix = String.Empty, String.Empty, currentImportPrefix & VARIOUS_SYMBOLS) & CDate(txtDat.Text).ToString(FORMAT_DDMM).Replace(VARIOUS_SYMBOLS, String.Empty) & importNumber
            End If
        End If

        Return True

    End Function
#End Region

End Class
