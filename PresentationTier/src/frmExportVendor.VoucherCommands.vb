' Drives a vendor export voucher form: it browses a loaded list of vouchers, switches between
' VIEW, ADD and EDIT modes, and validates, saves, prints and soft-deletes the current voucher.
' LoadInfo fills the header controls and the detail grid for one voucher ID, and btnDisable sets
' the navigation buttons from intIndex within arrListExportVendor. The Add, Copy and Edit handlers
' unlock the grid, append a blank row and swap the Exit/Edit buttons to Cancel/Save. The Save
' handler then runs CheckValidate before SaveData. Any edit, delete or copy is refused when the
' voucher's date is closed in the close-date table.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Partial Public Class frmExportVendor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current form mode: "VIEW", "ADD" or "EDIT". The Save and Exit buttons branch on it, and
    ''' CheckValidate compares it case-sensitively, so it must stay upper case.
    ''' </summary>
    Private strMode As String = "VIEW"
    Private strBusinessType As String
    ''' <summary>
    ''' Sequence part of the voucher number, kept apart from txtNumber so IsExistNumber can check it
    ''' on its own.
    ''' </summary>
    Private strNumber As String
    ''' <summary>
    ''' Position of the displayed voucher in arrListExportVendor. It is set to -1 when the list
    ''' becomes empty, and callers test for that before indexing.
    ''' </summary>
    Private intIndex As Integer
    ''' <summary>
    ''' The four caption/icon pairs let btnExit toggle between Erase and Cancel, and btnEdit between
    ''' Edit and Save, as the mode changes.
    ''' </summary>
    Private strCaptionErase As String
    Private strIconErase As String
    Private strCaptionCancel As String
    Private strIconCancel As String
    Private strCaptionEdit As String
    Private strIconEdit As String
    Private strCaptionSave As String
    Private strIconSave As String
    Private intModuleID As Integer
    Private intPeriodAccount As Integer
    Private arrListExportVendor As ArrayList
    Private strSign As String
    ''' <summary>
    ''' Detail rows bound to dgDetail. In edit modes its last row is a blank row appended for entry.
    ''' </summary>
    Private tbl As DataTable

    ''' <summary>
    ''' Shows the voucher with the given ID: header fields first, then the import combo, then the
    ''' list position, then the detail grid. If the key is unknown it returns early and leaves the
    ''' current display unchanged.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim obj As ExportVendorEntity = ExportVendorBus.GetItemByKey(ID)
            If obj Is Nothing Then Return
            Dim oCurrency As ExportVendorEntity = obj

            txtContent.Text = oCurrency.Description
            txtDocument.Text = oCurrency.Doccument
            ' The display number is Sign, "/", the six-digit ddMMyy date, then Number. For
            ' example, Sign "S" and Number "007" give "S/" plus six date digits plus "007".
            txtNumber.Text = oCurrency.Sign & "/" & oCurrency.Date.ToString("ddMMyy").Replace("/", String.Empty) & oCurrency.Number
            txtAddress.Text = oCurrency.ObjectAddress
            txtObjectID.Text = oCurrency.ObjectID
            txtObjectName.Text = oCurrency.ObjectName
            txtDat.Text = oCurrency.Date.ToString("dd/MM/yyyy")
            txtDeliverer.Text = oCurrency.Deliverer
            ' Import orders for this date and vendor are loaded first, so the combo holds the
            ' saved ImportID before it is selected.
            LoadImportOrder(oCurrency.Date, oCurrency.ObjectID)
            If oCurrency.ImportID Is Nothing Then
                cboImport.SelectedIndex = -1
            Else
                cboImport.SelectedValue = oCurrency.ImportID
            End If

            strNumber = oCurrency.Number
            strIDMaster = oCurrency.ID
            If oCurrency.StoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(oCurrency.StoreID).Name
            End If
            oCurrency = Nothing

            ' Reuses obj to locate the voucher in the browse list. Button states and mode controls
            ' are refreshed only when the ID is found there.
            For Each obj In arrListExportVendor
                If obj.ID = ID Then
                    intIndex = arrListExportVendor.IndexOf(obj)
                    btnDisable()
                    SetControlsByMode(strMode)
                    Exit For
                End If
            Next
            ' Detail rows are bound with AutoGenerateColumns off, so only the columns set up by
            ' SetDataGridView appear.
            tbl = ExportVendorDetailBus.ListByExportVendorID(ID)
            If tbl Is Nothing Then Return
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = tbl
            SetDataGridView()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enables Previous/Next from the list size and intIndex. For example, with 3 vouchers and
    ''' intIndex 2, Previous is enabled and Next is disabled. A non-empty strHistory always disables
    ''' navigation, and an empty list also disables Exit, Delete, Print, Search and Copy.
    ''' </summary>
    Private Sub btnDisable()
        If strHistory <> String.Empty Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            Return
        End If
        If arrListExportVendor.Count = 0 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnExit.Enabled = False
            btnDelete.Enabled = False
            btnPrint.Enabled = False
            btnSearch.Enabled = False
            btnCopy.Enabled = False
        ElseIf arrListExportVendor.Count = 1 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
        Else
            If intIndex = 0 Then
                btnPre.Enabled = False
                btnNext.Enabled = True
            ElseIf intIndex = arrListExportVendor.Count - 1 Then
                btnPre.Enabled = True
                btnNext.Enabled = False
            Else
                btnPre.Enabled = True
                btnNext.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the header controls and the detail rows. The date falls back to mStrDefaultDate,
    ''' which later CType(txtDat.Text, Date) calls must be able to parse.
    ''' </summary>
    Private Sub ResetInfo()
        txtAddress.Text = String.Empty
        txtContent.Text = String.Empty
        txtDocument.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtDeliverer.Text = String.Empty
        txtDat.Text = mStrDefaultDate
        cboImport.SelectedValue = -1
        txtNote.Text = "."
        tbl.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Starts a blank voucher. It resets the fields, adds one fresh detail row, and unlocks the
    ''' grid except for the inventory-quantity column. It then asks the business tier for the next
    ''' number for intMonth/intYear and mStoreID.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            strMode = "ADD"
            ResetInfo()
            If mStoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            End If
            tbl.Rows.Clear()
            NewRow()
            With dgDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(colProductName.Name).ReadOnly = False
                .Columns(colQtyInven.Name).ReadOnly = True
            End With
            SetControlsByMode(strMode)
            mSetCaptionForButton(btnExit, strCaptionCancel, strIconCancel)
            mSetIconButton(btnExit, 2)
            btnExit.Enabled = True
            mSetCaptionForButton(btnEdit, strCaptionSave, strIconSave)
            mSetIconButton(btnEdit, 2)

            strNumber = ExportVendorBus.GetNewNumberExportVendor(intMonth, intYear, mStoreID)
            ' New numbers prefix strBusinessType and add strSign plus "/" only when a sign is set.
            ' For example, type "X", no sign and number "001" give "X/" plus six date digits plus
            ' "001".
            txtNumber.Text = strBusinessType & "/" & _
                             IIf(strSign = String.Empty, "", (strSign & "/")) & _
                             CType(txtDat.Text, Date).ToString("ddMMyy").Replace("/", String.Empty) & strNumber
            dgDetail.Refresh()
            txtDat.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Edit button doubles as Save. In VIEW it checks the close date and store ownership, then
    ''' switches to EDIT. In ADD or EDIT it validates and saves, then returns to VIEW.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Select Case strMode.ToUpper
                Case "VIEW"
                    Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CType(txtDat.Text, Date))

                    If Not objCloseDate Is Nothing AndAlso objCloseDate.IsClosed Then
                        mShowMessage(String.Empty, String.Empty, "Ngày " & objCloseDate.Date.ToString("dd/MM/yyyy") & " đã chốt, vật tư này không thể bị loại bỏ", mStrCaptionMessage)
                        Return
                    End If

                    ' Non-admin users, meaning those whose lower-cased user ID does not start with
                    ' "admin", are blocked only when the voucher's StoreID is non-empty and
                    ' differs from mStoreID. Concatenating String.Empty turns a Nothing StoreID
                    ' into "" for both tests.
                    If strIDMaster <> String.Empty And Not Strings.Left(mUserID.ToLower, 5) = "admin" AndAlso (Not ExportVendorBus.GetItemByKey(strIDMaster).StoreID & String.Empty = mStoreID And Not ExportVendorBus.GetItemByKey(strIDMaster).StoreID & String.Empty = String.Empty) Then
                        mShowMessage(String.Empty, String.Empty, "Bạn không được phép sửa phiếu nhập này vì của kho khác hoặc không lưu kho cụ thể nào cả.", mStrCaptionMessage)
                        Return
                    End If

                    With dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(colProductName.Name).ReadOnly = False

                        .Columns(colQtyInven.Name).ReadOnly = True
                    End With
                    ' Appends a blank entry row only when details exist. CheckValidate skips the
                    ' last row for that reason.
                    If tbl.Rows.Count > 0 Then tbl.Rows.Add(tbl.NewRow)
                    strMode = "EDIT"
                    SetControlsByMode(strMode)
                    mSetCaptionForButton(btnExit, strCaptionCancel, strIconCancel)
                    mSetIconButton(btnExit, 2)
                    mSetCaptionForButton(btnEdit, strCaptionSave, strIconSave)
                    mSetIconButton(btnEdit, 2)
                    txtDat.Focus()
                Case "EDIT", "ADD"
                    Try
                        ' The waiting form is created once and reused. DoEvents lets it paint
                        ' before the validation and save work runs on the UI thread.
                        If mFrmWaiting Is Nothing Then
                            mFrmWaiting = New frmWaiting
                            mFrmWaiting.Show()
                        Else
                            mFrmWaiting.Show()
                        End If
                        Application.DoEvents()
                        ' The Return still runs the Finally block, so the waiting form is hidden
                        ' even when validation fails.
                        If Not CheckValidate() Then Return

                        SaveData()

                        strMode = "VIEW"
                        SetControlsByMode(strMode)

                        mSetCaptionForButton(btnExit, strCaptionErase, strIconErase)
                        mSetIconButton(btnExit, 1)
                        mSetCaptionForButton(btnEdit, strCaptionEdit, strIconEdit)
                        mSetIconButton(btnEdit, 1)

                        btnDisable()
                        Application.DoEvents()
                    Catch ex As Exception
                        mShowException(ex)
                    Finally
                        ' Hides the waiting form on every exit path, including exceptions already
                        ' reported by the inner Catch.
                        If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()
                    End Try
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Soft-deletes the current voucher after the close-date check, the store check (which has no
    ''' admin bypass) and a Yes/No confirmation.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CType(txtDat.Text, Date))

            If Not objCloseDate Is Nothing AndAlso objCloseDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, "Ngày " & objCloseDate.Date.ToString("dd/MM/yyyy") & " đã chốt, vật tư này không thể bị loại bỏ", mStrCaptionMessage)
                Return
            End If

            If strIDMaster <> String.Empty AndAlso (Not ExportVendorBus.GetItemByKey(strIDMaster).StoreID & String.Empty = mStoreID And Not ExportVendorBus.GetItemByKey(strIDMaster).StoreID & String.Empty = String.Empty) Then
                mShowMessage(String.Empty, String.Empty, "Bạn không được phép xóa phiếu nhập này vì của kho khác hoặc không lưu kho cụ thể nào cả.", mStrCaptionMessage)
                Return
            End If

            If mShowMessage("Bạn chắc chắn muốn xóa thông tin này!", mCONST_YESNO, "DeleteOrNot", mStrCaptionMessage) = DialogResult.Yes Then
                ' Sets the voucher's status to 0 through the business tier, then drops it from the
                ' in-memory list.
                ExportVendorBus.UpdateStatus(strIDMaster, 0)
                arrListExportVendor.RemoveAt(intIndex)
                ' Keeps the cursor near the removed item. With 3 items, deleting index 2 moves to
                ' index 1, while deleting index 0 stays at 0, which now holds the former second
                ' voucher. An empty list gives -1 and cleared fields.
                If arrListExportVendor.Count > 0 Then
                    If intIndex > 0 Then
                        intIndex -= 1
                    Else
                        intIndex = 0
                    End If
                Else
                    intIndex = -1
                    ResetInfo()
                End If
                If intIndex >= 0 Then
                    LoadInfo(CType(arrListExportVendor.Item(intIndex), ExportVendorEntity).ID)
                End If

                btnDisable()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Exit button doubles as Cancel. In VIEW it closes the form. In ADD or EDIT it discards
    ''' the edits by clearing the fields and reloading the voucher at intIndex, if there is one.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case strMode.ToUpper
            Case "VIEW"
                Me.Close()
            Case "EDIT", "ADD"
                strMode = "VIEW"
                SetControlsByMode(strMode)

                mSetCaptionForButton(btnExit, strCaptionErase, strIconErase)
                mSetCaptionForButton(btnEdit, strCaptionEdit, strIconEdit)
                ResetInfo()
                If intIndex >= 0 Then
                    LoadInfo(CType(arrListExportVendor.Item(intIndex), ExportVendorEntity).ID)
                End If
                btnDisable()
        End Select
    End Sub

    ''' <summary>
    ''' Moves back one voucher if possible. The button state is always recomputed, even when already
    ''' at the start.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        If intIndex > 0 Then
            intIndex -= 1
            LoadInfo(CType(arrListExportVendor.Item(intIndex), ExportVendorEntity).ID)
        End If
        btnDisable()
    End Sub

    ''' <summary>
    ''' Moves forward one voucher while intIndex is below the last position.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If intIndex < arrListExportVendor.Count - 1 Then
            intIndex += 1
            LoadInfo(CType(arrListExportVendor.Item(intIndex), ExportVendorEntity).ID)
        End If
        btnDisable()
    End Sub

    ''' <summary>
    ''' Wired to the Copy button. It enters ADD mode without clearing the loaded header or detail
    ''' rows, so they carry over into a new voucher with a freshly generated number. It is refused
    ''' when the current voucher's date is closed.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CType(txtDat.Text, Date))

        If Not objCloseDate Is Nothing AndAlso objCloseDate.IsClosed Then
            mShowMessage(String.Empty, String.Empty, "Ngày " & objCloseDate.Date.ToString("dd/MM/yyyy") & " đã được chốt. Sửa lại phiếu nhập không thành công.", mStrCaptionMessage)
            Return
        End If

        strMode = "ADD"
        SetControlsByMode(strMode)
        With dgDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(colProductName.Name).ReadOnly = False

            .Columns(colQtyInven.Name).ReadOnly = True
        End With
        If tbl.Rows.Count > 0 Then tbl.Rows.Add(tbl.NewRow)
        mSetCaptionForButton(btnExit, strCaptionCancel, strIconCancel)
        mSetIconButton(btnExit, 2)
        btnExit.Enabled = True
        mSetCaptionForButton(btnEdit, strCaptionSave, strIconSave)
        mSetIconButton(btnEdit, 2)

        strNumber = ExportVendorBus.GetNewNumberExportVendor(intMonth, intYear, mStoreID)
        txtNumber.Text = strBusinessType & "/" & _
                         IIf(strSign = String.Empty, "", (strSign & "/")) & _
                         CType(txtDat.Text, Date).ToString("ddMMyy").Replace("/", String.Empty) & strNumber
        txtDat.Focus()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintExportVendor()
    End Sub

    ''' <summary>
    ''' Opens the shared print form for the "ExportVendor" report, passing the master ID and date,
    ''' as an MDI child of this form's parent.
    ''' </summary>
    Private Sub PrintExportVendor()
        Dim strPrintTitle As String = "ExportVendor"
        Dim strReportName As String = "ExportVendor"

        Dim frm As New frmPrintGeneral(strReportName, strIDMaster, strPrintTitle, CType(txtDat.Text, Date))
        frm.MdiParent = Me.ParentForm

        mShowForm(frm)

    End Sub

    ''' <summary>
    ''' The parameter is a vendor key. A known vendor fills the name and address and locks them with
    ''' the disabled colour. An unknown key clears the ID and unlocks both fields for manual entry.
    ''' </summary>
    Private Sub cboVendor_SelectedIndexChanged(ByVal e As String)
        Dim oVendor As VendorEntity = VendorBus.GetItemByKey(e)
        If oVendor IsNot Nothing Then
            txtObjectName.Text = oVendor.Name
            txtAddress.Text = oVendor.Address
            txtObjectName.ReadOnly = True
            txtAddress.ReadOnly = True
            txtObjectName.BackColor = mColorDisable
            txtAddress.BackColor = mColorDisable
        Else
            txtObjectID.Text = String.Empty
            txtObjectName.ReadOnly = False
            txtAddress.ReadOnly = False
            txtObjectName.BackColor = mColorEnable
            txtAddress.BackColor = mColorEnable
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves to the next control in tab order and Up to the previous one.
    ''' SuppressKeyPress stops the key reaching the control itself.
    ''' </summary>
    Private Sub txtPhieuNhapKho_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDat.KeyDown, txtObjectID.KeyDown, txtObjectName.KeyDown, txtAddress.KeyDown, txtDeliverer.KeyDown, txtContent.KeyDown, txtDocument.KeyDown, cboImport.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Inside the grid, Enter or Down keeps focus on the grid instead of leaving it, while Up moves
    ''' to the previous control.
    ''' </summary>
    Private Sub grdDetail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgDetail.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns False when the date is closed. In ADD or EDIT mode it also returns False when a
    ''' described detail row lacks a quantity or no import order is chosen. Otherwise it returns
    ''' True, after refreshing the number in ADD mode if it is already taken.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        Dim oCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CType(txtDat.Text, Date))


        If Not oCloseDate Is Nothing AndAlso oCloseDate.IsClosed Then
            mShowMessage(String.Empty, String.Empty, "Ngày " & oCloseDate.Date.ToString("dd/MM/yyyy") & " đã được chốt. Sửa lại phiếu nhập không thành công.", mStrCaptionMessage)
            Return False

        ElseIf strMode = "ADD" Or strMode = "EDIT" Then
            Dim check As DataRow
            ' Stops at Count - 2 so the trailing blank entry row is not checked. A table with only
            ' one row therefore has no rows checked.
            For i As Integer = 0 To tbl.Rows.Count - 2
                check = tbl.Rows(i)

                ' Concatenating String.Empty makes DBNull and Nothing compare as "", so only rows
                ' with a description need a quantity.
                If (check.Item("Description") & String.Empty) <> String.Empty Then
                    If (check.Item("Quantity") & String.Empty) = String.Empty Then
                        mShowMessage("Số lượng", "Vui lòng không để trống số lượng.", "ArisingInvalid,Param1,Param2", mStrCaptionMessage)
                        dgDetail.Focus()
                        ' Focuses the first cell of the offending row. The row index in the table
                        ' is used as the grid row index, which assumes the grid shows rows in
                        ' table order.
                        dgDetail.CurrentCell = dgDetail.Rows(tbl.Rows.IndexOf(check)).Cells(0)
                        Return False
                    End If
                End If
            Next

            If cboImport.SelectedValue & String.Empty = String.Empty Then
                mShowMessage(String.Empty, "Vui lòng không để trống số lượng.", "ArisingInvalid,Param1,Param2", mStrCaptionMessage)
                cboImport.Focus()
                Return False
            End If
        End If
        ' In ADD mode a number taken since it was generated is replaced with a new one. The user
        ' is told, and True is still returned, so the save continues with the new strNumber.
        If strMode = "ADD" AndAlso ExportVendorBus.IsExistNumber(strNumber, intMonth, intYear, mStoreID) Then
            mShowMessage("Lỗi", "kiểm tra số phiếu", "Số phiếu này " & txtNumber.Text & " đã tồn tại, Bạn vui lòng lưu lại để tạo số phiếu mới.", mStrCaptionMessage)

            strNumber = ExportVendorBus.GetNewNumberExportVendor(intMonth, intYear, mStoreID)
            txtNumber.Text = strBusinessType & "/" & _
                             IIf(strSign = String.Empty, "", (strSign & "/")) & _
                             CType(txtDat.Text, Date).ToString("ddMMyy").Replace("/", String.Empty) & strNumber
        End If


        Return True
    End Function

End Class
