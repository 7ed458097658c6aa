' Runs the export voucher form's buttons, record paging, Enter-key focus movement and the checks
' made before saving. The buttons move the form between view and add-new states through strStatus.
' Each change resets button captions and icons, locks or unlocks grid columns, and reloads the
' record at intCurrenRowIndex in arListObject. Adding a voucher first rejects a closed date, then
' gets the next number from ExportBus and builds txtNo from it. CheckData later checks that date
' again, along with the linked order and every detail row, and takes a new number if the current
' one is already used.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sequence part of the voucher number returned by ExportBus.GetNewNumberExport; CheckData
    ''' passes it to IsExistNumber to test for duplicates.
    ''' </summary>
    Private CurrentCode As String
    ''' <summary>
    ''' Position in arListObject of the record on screen; paging keeps it between 0 and Count - 1,
    ''' and cmdAdd_Click reloads only when it is 0 or more.
    ''' </summary>
    Private intCurrenRowIndex As Integer
#Region " ID language for label, button menu "
    Private captionAdd, captionAddDes As String
    Private captionSave, captionSaveDes As String
    Private captionDelete, captionDeleteDes As String
    Private captionCancel, captionCancelDes As String
#End Region

#Region "Variable"
    ''' <summary>
    ''' Export type key passed to ExportTypeBus and ExportBus when a number is created or checked.
    ''' </summary>
    Private currentTypeID As Integer
    ''' <summary>
    ''' Optional middle segment of the voucher number; when empty, the number has no extra "/"
    ''' segment.
    ''' </summary>
    Private strNoPre As String
    ''' <summary>
    ''' Detail rows behind the grid; its column names match the grid columns' HeaderText, so rows
    ''' are read with dtr(col.HeaderText).
    ''' </summary>
    Private dtbDetail As DataTable
    ''' <summary>
    ''' Set to True only while CheckData refreshes the grid.
    ''' </summary>
    Private isUpdateControl As Boolean
#End Region

#Region "Method Add, Edit, Delete not design on grid"

    ''' <summary>
    ''' In view state this button closes the form. In edit, add-new or review state it goes back to
    ''' view: captions and icons are reset, the grid is rebound and the current record is reloaded.
    ''' No save happens in this method.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal e As System.Object, ByVal e1 As System.EventArgs)
        Select Case strStatus.ToUpper
            Case ConstantClass.cms_statusView
                Close()
            Case ConstantClass.cms_statusEdit, ConstantClass.cms_statusAddNew, ConstantClass.cms_statusReview
                strStatus = ConstantClass.cms_statusView
                LockControlGridColumn(strStatus)
                mSetCaptionForButton(cmdAdd, captionAdd, captionAddDes)
                mSetIconButton(cmdAdd, 1)
                mSetCaptionForButton(cmdDelete, captionDelete, captionDeleteDes)
                mSetIconButton(cmdDelete, 1)
                BindControlGrid()
                If intCurrenRowIndex >= 0 Then
                    LoadInfo(CType(arListObject(intCurrenRowIndex), ExportEntity).ID)
                End If
                UnlockControlGridColumn()
        End Select
    End Sub

    ''' <summary>
    ''' Steps back one record; nothing is loaded when already on the first one (index 0). The grid
    ''' columns are unlocked either way.
    ''' </summary>
    Private Sub cmdAdd_Click2(ByVal e As Object, ByVal e1 As EventArgs)
        If intCurrenRowIndex > 0 Then
            intCurrenRowIndex = intCurrenRowIndex - 1
            LoadInfo(CType(arListObject(intCurrenRowIndex), ExportEntity).ID)
        End If
        UnlockControlGridColumn()
    End Sub

    ''' <summary>
    ''' Steps forward one record; nothing is loaded when already on the last one (index Count - 1).
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal e As Object, ByVal e1 As EventArgs)
        If intCurrenRowIndex < (arListObject.Count - 1) Then
            intCurrenRowIndex = intCurrenRowIndex + 1
            LoadInfo(CType(arListObject(intCurrenRowIndex), ExportEntity).ID)
        End If
        UnlockControlGridColumn()
    End Sub
#Region "Method Add does have grid"
    ''' <summary>
    ''' A date found closed in CloseDateBus stops the add before any state changes. If no close-date
    ''' entry exists, adding is allowed.
    ''' </summary>
    Private Sub cmdNew_Click1(ByVal e As Object, ByVal e1 As EventArgs)
        Dim objExportType As ExportTypeEntity
        Dim objCloseDate As CloseDateEntity
        objCloseDate = CloseDateBus.GetItemByKey(CDate(txtDate.Text))
        If Not objCloseDate Is Nothing Then
            If objCloseDate.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, captionCloseDate + objCloseDate.Date.ToString(ConstantClass.cms_FormatYYYYMMDD) + captionCloseDate_, mStrCaptionMessage)
                Return
            End If
        End If
        strStatus = ConstantClass.cms_statusAddNew
        With grdDetail
            .ReadOnly = False
            ' Users cannot append grid rows themselves; the code adds the single extra row below.
            .AllowUserToAddRows = False
            .Columns(colProductCode.Name).ReadOnly = False
            .Columns(colUnit.Name).ReadOnly = False
            .Columns(colDiscountPercent.Name).ReadOnly = False
            .Columns(colVat.Name).ReadOnly = True
        End With
        ' An empty detail table gets no new row, so the blank trailing row exists only when rows
        ' are already present.
        If dtbDetail.Rows.Count > 0 Then
            dtbDetail.Rows.Add(dtbDetail.NewRow)
        End If
        LockControlGridColumn(strStatus)
        mSetCaptionForButton(cmdAdd, captionSave, captionSaveDes)
        mSetIconButton(cmdAdd, 2)
        cmdAdd.Enabled = True
        mSetCaptionForButton(cmdDelete, captionCancel, captionCancelDes)
        mSetIconButton(cmdDelete, 2)
        objExportType = ExportTypeBus.GetItemByKey(currentTypeID)
        CurrentCode = ExportBus.GetNewNumberExport(currentTypeID, month, year, mstoreID)
        ' The number is the type name, then "/", then strNoPre and "/" when strNoPre is set, then
        ' the date in DDMMYY format with cms_tz removed, then CurrentCode. For example, type "X"
        ' and prefix "A" give "X/A/" + date + code.
        txtNo.Text = objExportType.Name + "/" & IIf(strNoPre = String.Empty, String.Empty, strNoPre + "/") & CDate(txtDate.Text).ToString(ConstantClass.cms_FormatDDMMYY).Replace(ConstantClass.cms_tz, String.Empty) & CurrentCode
        EnableButtonSaveCancel()
        txtDate.Focus()
    End Sub

    Private Sub cmdPrint_Click(ByVal e As Object, ByVal e1 As EventArgs)
        PrintVoucher()
    End Sub
    ''' <summary>
    ''' cms_VatExport is used as both the module code and the grid key for the print form. The form
    ''' opens as an MDI child of this form's parent.
    ''' </summary>
    Private Sub PrintVoucher()
        Dim objForm As frmPrintGeneral
        Dim strModuleCode, strDataGrid As String
        strModuleCode = ConstantClass.cms_VatExport
        strDataGrid = ConstantClass.cms_VatExport
        objForm = New frmPrintGeneral(strDataGrid, strIDMaster, strModuleCode, CDate(txtDate.Text), String.Empty, chkRate.Checked)
        objForm.MdiParent = Me.ParentForm
        mShowForm(objForm)
    End Sub
    ''' <summary>
    ''' The customer list opens modally from the menu entry for cmd_List. The customer combo is
    ''' reloaded after the dialog closes, so its contents match any changes made there.
    ''' </summary>
    Private Sub cmdList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim objFrm As frmCustomerList
            Dim objMenu As MenuEntity
            objMenu = MenuBus.GetItemByCommand(ConstantClass.cmd_List)
            objFrm = New frmCustomerList(objMenu.itemID)
            mShowFromDialog(objFrm)
            LoadComboCustomer()
            txtCustomerCode.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A known customer fills the read-only fields and sets the combo text only when it is blank.
    ''' An unknown ID leaves the old field text in place but makes the fields editable, so the
    ''' details can be typed by hand.
    ''' </summary>
    Private Sub LoadControlCustomer(ByVal CusID As String)
        Dim objCus As CustomerEntity
        objCus = CustomerBus.GetItemByKey(CusID)
        If Not objCus Is Nothing Then
            txtCustomerName.Text = objCus.Name
            txtCustomerAdd.Text = objCus.Address
            txtTaxCode.Text = objCus.TaxCode
            txtCustomerTel.Text = objCus.Tel
            If cmbInfoCustomer.Text = String.Empty Then
                cmbInfoCustomer.Text = objCus.Name
            End If
        Else
            txtCustomerName.ReadOnly = False
            txtCustomerAdd.ReadOnly = False
            txtTaxCode.ReadOnly = False
            txtCustomerTel.ReadOnly = False
            txtCustomerName.BackColor = mColorEnable
            txtCustomerAdd.BackColor = mColorEnable
            txtTaxCode.BackColor = mColorEnable
            txtCustomerTel.BackColor = mColorEnable
        End If
    End Sub

#End Region

#End Region

#Region "Fast enter winform"
    Private Sub txtDate_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Selecting the first two characters on entry lets typing replace that part of the date
        ' straight away.
        CType(Me.txtDate, TextBoxBase).Select(0, 2)
    End Sub
    Private Sub txtNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo.KeyDown
        ' Enter and Down move forward and Up moves back, with wrap-around. SuppressKeyPress stops
        ' the key from reaching the text box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub txtNote_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter and Down jump to the detail grid; unlike Up, these keys are not suppressed.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.grdDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub txtAddress_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.grdDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub txtCustomerTel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The phone field is last in the header, so Enter jumps to the add/save button.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.cmdAdd.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
#End Region

#Region "Check data"
    ''' <summary>
    ''' Returns False at the first failed check and moves focus to the field at fault. The order of
    ''' checks is: closed date, month, linked order, then each detail row. A True result can still
    ''' come with a new voucher number.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim dtr As DataRow
        Dim i As Integer
        Dim objOrder As OrderEntity
        Dim objCloseDate As CloseDateEntity
        Dim objExportType As ExportTypeEntity
        isUpdateControl = True
        grdDetail.Refresh()
        isUpdateControl = False

        objCloseDate = CloseDateBus.GetItemByKey(CDate(txtDate.Text))
        If Not objCloseDate Is Nothing Then
            If objCloseDate.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, captionCloseDate + objCloseDate.Date.ToString(ConstantClass.cms_FormatYYYYMMDD) + captionCloseDate_, mStrCaptionMessage)
                Return False
            End If
        End If

        ' A date outside the month chosen in dtpMonthYear is allowed only if the user answers Yes.
        If CDate(txtDate.Text).Month <> dtpMonthYear.Value.Month Or CDate(txtDate.Text).Year <> dtpMonthYear.Value.Year Then
            If mShowMessage(captionCheckDate, captionExportName, ConstantClass.cms_Yes, mStrCaptionMessage) = Windows.Forms.DialogResult.No Then
                txtDate.Focus()
                Return False
            End If
        End If

        If cmbDocumentCode.SelectedValue & String.Empty <> String.Empty Then
            objOrder = OrderBus.GetItemByKey(cmbDocumentCode.SelectedValue & String.Empty)
            ' A linked order that is not found passes. A found order must have Status 1; otherwise
            ' the selection is cleared.
            If Not objOrder Is Nothing Then
                If objOrder.Status <> 1 Then
                    cmbDocumentCode.SelectedValue = String.Empty
                    mShowMessage(String.Empty, captionOrderNumberWrong, captionInform, mStrCaptionMessage)
                    cmbDocumentCode.Focus()
                    Return False
                End If
            End If
        End If
        ' With no customer code, the voucher is switched to consignment automatically instead of
        ' being rejected.
        If txtCustomerCode.Text = String.Empty And chkConsignment.Checked = False Then
            chkConsignment.Checked = True
        End If

        If strStatus = ConstantClass.cms_statusAddNew Or strStatus = ConstantClass.cms_statusEdit Then
            ' Stops at Count - 2, so the last row (the blank row added in cmdNew_Click1) is
            ' skipped. A table with 0 or 1 rows is not checked at all.
            For i = 0 To dtbDetail.Rows.Count - 2
                dtr = dtbDetail.Rows(i)
                If dtr(colProductCode.HeaderText) & String.Empty = String.Empty Then
                Else
                    ' A row needs a lot code and then a unit only when it has a product code; rows
                    ' without a product code pass these checks.
                    If dtr(colCode.HeaderText) & String.Empty = String.Empty Then
                        mShowMessage(captionErrorEmptyLotNumber, captionSaveFailure, captionEmptyLotNumber, mStrCaptionMessage)
                        cmbCurrency.SelectedIndex = 0
                        grdDetail.Focus()
                        grdDetail.CurrentCell = grdDetail.Rows(i).Cells(colLotNumber.Name)
                        Return False
                    ElseIf dtr(colUnit.HeaderText) & String.Empty = String.Empty Then
                        mShowMessage(captionErrorEmptyLotNumber, captionSaveFailure, captionErrorEmptyUnit, mStrCaptionMessage)
                        cmbCurrency.SelectedIndex = 0
                        grdDetail.Focus()
                        grdDetail.CurrentCell = grdDetail.Rows(i).Cells(colUnit.Name)
                        Return False
                    End If
                End If

                ' When an order is linked, CheckExpDate runs on every checked row, including rows
                ' with no product code. A result below 0 fails.
                If cmbDocumentCode.SelectedValue & String.Empty <> String.Empty Then
                    If CheckExpDate(dtr(colProductCode.HeaderText), dtr(colCode.HeaderText), dtr(colWareHouse.HeaderText), CDate(txtDate.Text), CDate(txtDate.Text)) < 0 Then
                        grdDetail.Focus()
                        grdDetail.CurrentCell = grdDetail.Rows(i).Cells(colQuantity.Name)
                        Return False
                    End If
                End If


            Next
        End If

        If strStatus = ConstantClass.cms_statusAddNew Then
            ' A number taken since it was issued is replaced with a fresh one and shown in txtNo.
            ' The check still returns True, so saving goes on with the new number.
            If ExportBus.IsExistNumber(currentTypeID, CurrentCode, month, year, mstoreID) Then
                mShowMessage(captionExportNumber, captionWarning, ConstantClass.cms_ExistDocumentNumber1 + txtNo.Text + ConstantClass.cms_ExistDocumentNumber2, mStrCaptionMessage)
                objExportType = ExportTypeBus.GetItemByKey(currentTypeID)
                CurrentCode = ExportBus.GetNewNumberExport(currentTypeID, month, year, mstoreID)
                txtNo.Text = objExportType.Name + "/" & IIf(strNoPre = String.Empty, String.Empty, strNoPre + "/") & _
                CDate(txtDate.Text).ToString(ConstantClass.cms_FormatDDMMYY).Replace(ConstantClass.cms_tz, String.Empty) & CurrentCode
            End If
        End If
        Return True
    End Function
#End Region
End Class
