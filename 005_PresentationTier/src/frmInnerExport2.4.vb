Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports SMcommon.SMcommon
Imports DataAccessTier
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

    Private strMode As String
    Private strExportCode As String
    Private strCurrentID As String
    Private intCurrentObject As Integer
    Private strInitedText1 As String
    Private strInitedText2 As String
    Private strEditModeText1 As String
    Private strEditModeText2 As String
    Private strInitedCloseText1 As String
    Private strInitedCloseText2 As String
    Private strAddModeText1 As String
    Private strAddModeText2 As String
    Private intMonth As Integer
    Private intYear As Integer
    Private lstObjects As ArrayList
    Private intCompanyID As Integer
    Private strCompanyCode As String
    Dim tblDetail As DataTable
    Dim tblVendor As DataTable

    Private Sub EnableButtonNavigation()
        ' A non-empty strHistory disables navigation and returns early, leaving every other button
        ' unchanged.
        If strHistory <> String.Empty Then
            btMoveFirst.Enabled = False
            btMoveLast.Enabled = False
            Exit Sub
        End If

        ' With no vouchers, every button is disabled, including Close.
        If lstObjects.Count = 0 Then
            btMoveFirst.Enabled = False
            btMoveLast.Enabled = False
            btSave.Enabled = False
            btAdd.Enabled = False
            btPrint.Enabled = False
            btEdit.Enabled = False
            btDelete.Enabled = False
            btClose.Enabled = False

        ElseIf lstObjects.Count = 1 Then
            btMoveFirst.Enabled = False
            btMoveLast.Enabled = False
            btEdit.Enabled = True
            btDelete.Enabled = True
        Else
            ' At index 0 with several vouchers, Edit and Delete are left in whatever state they
            ' already had.
            If intCurrentObject = 0 Then
                btMoveFirst.Enabled = False
                btMoveLast.Enabled = True
            ElseIf intCurrentObject = lstObjects.Count - 1 Then
                btMoveFirst.Enabled = True
                btMoveLast.Enabled = False
                btEdit.Enabled = True
                btDelete.Enabled = True
            Else
                btMoveFirst.Enabled = True
                btMoveLast.Enabled = True
                btEdit.Enabled = True
                btDelete.Enabled = True
            End If
        End If
    End Sub
    Private Sub ClearInfo()
        txtCompanyAddress.Text = String.Empty
        txtPaymentCode.Text = String.Empty
        txtPayTo.Text = String.Empty
        txtExplain.Text = String.Empty
        txtVoucherNumber.Text = String.Empty
        txtCompany.Text = String.Empty
        txtVendor.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtCustomerCode.Text = String.Empty
        txtBudgetName.Text = String.Empty
        chkTypeDetail.Checked = True
        txtCurrencySymbol.Text = String.Empty
        txtExchangeRate.Text = String.Empty
        ' SelectedIndex 0 needs at least one item in the combo, otherwise the setter throws.
        SlctCashAccount.SelectedIndex = 0
        ' Both the voucher date and the document date reset to the default date of the working
        ' month and year. The fields below take the server's current date instead.
        txtVoucherDate.Text = mStrDefaultDateByMonthYear(intYear, intMonth)
        TxtDocumentDate.Text = txtVoucherDate.Text
        txtEmployeeName.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtEmployeeCode.Text = String.Empty
        txtAreaCode.Text = String.Empty

        txtIsSalary.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtIsVAT.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtIsImport.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtIsOutBudget.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtIsInternal.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtReference.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        ' Only the rows are removed. The table columns stay bound to the grids.
        tblDetail.Rows.Clear()
        tblVendor.Rows.Clear()


    End Sub

    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Thao tac them
            strMode = "ADDEDNEW"
            ClearInfo()

            tblDetail.Rows.Clear()
            tblVendor.Rows.Clear()

            With dtgDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(Wh_ComboItemCode.Name).ReadOnly = False
                .Columns(Wh_UnitPrice.Name).ReadOnly = False
                .Columns(Wh_Amount.Name).ReadOnly = False


                .Columns(Wh_TotalAmount.Name).ReadOnly = True
                .Columns(Wh_OrderNumber.Name).ReadOnly = True


            End With

            With dtgExpenseDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(col_ExpenseItemID.Name).ReadOnly = False
                .Columns(col_CreditAccountID.Name).ReadOnly = False
                .Columns(col_DebitAccountID.Name).ReadOnly = False
                .Columns(col_CreditDetail.Name).ReadOnly = True
                .Columns(col_Amount.Name).ReadOnly = False
                .Columns(col_Amount1.Name).ReadOnly = True
            End With

            LockControl(strMode)
            mSetCaptionForButton(btSave, strEditModeText1, strEditModeText2)
            mSetIconButton(btSave, 2)
            ' Save is enabled explicitly because an empty voucher list disables it.
            btSave.Enabled = True

            mSetCaptionForButton(btCancel, strAddModeText1, strAddModeText2)
            mSetIconButton(btCancel, 2)
            'Lấy số phiếu
            strExportCode = InnerExportBus.GetNewNumberInnerExport(intYear, intMonth, CStr(intCompanyID))
            txtExportCode.Text = strCompanyCode + "-XTN" + "/"
            ' The voucher number is the voucher date formatted with gc_ShortDateFormat, with every
            ' "/" removed, followed by the sequence from GetNewNumberInnerExport. An unparseable
            ' date text makes CType throw, and the Catch below shows the error.
            txtVoucherNumber.Text = CType(txtVoucherDate.Text, Date).ToString(gc_ShortDateFormat).Replace("/", String.Empty) + strExportCode
            dtgDetail.Refresh()


            setControlForAddNew()
            txtVoucherDate.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub btEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Thao tac sua
            Dim ctr As String = strMode.ToUpper

            If ctr = "INITED" Then
                With dtgDetail
                    .ReadOnly = False
                    .AllowUserToAddRows = False
                    .Columns(Wh_ComboItemCode.Name).ReadOnly = False
                    .Columns(Wh_UnitPrice.Name).ReadOnly = False
                    .Columns(Wh_Amount.Name).ReadOnly = False

                    .Columns(Wh_TotalAmount.Name).ReadOnly = True
                    .Columns(Wh_OrderNumber.Name).ReadOnly = True

                End With

                With dtgExpenseDetail
                    .ReadOnly = False
                    .AllowUserToAddRows = False
                    .Columns(col_ExpenseItemID.Name).ReadOnly = False
                    .Columns(col_CreditAccountID.Name).ReadOnly = False
                    .Columns(col_DebitAccountID.Name).ReadOnly = False
                    .Columns(col_CreditDetail.Name).ReadOnly = True
                    .Columns(col_Amount.Name).ReadOnly = False
                    .Columns(col_Amount1.Name).ReadOnly = True
                End With
                ' AllowUserToAddRows is False, so the grid has no new-row line. One blank row is
                ' appended instead, but only when lines already exist.
                If tblDetail.Rows.Count > 0 Then
                    tblDetail.Rows.Add(tblDetail.NewRow)
                End If
                If tblVendor.Rows.Count > 0 Then
                    tblVendor.Rows.Add(tblVendor.NewRow)
                End If
                strMode = "EDITED"
                LockControl(strMode)
                mSetCaptionForButton(btSave, strEditModeText1, strEditModeText2)
                mSetIconButton(btSave, 2)

                mSetCaptionForButton(btCancel, strAddModeText1, strAddModeText2)
                mSetIconButton(btCancel, 2)

                setControlForEdit()
                dtgDetail.Focus()
            ElseIf ctr = "EDITED" OrElse ctr = "ADDEDNEW" Then
                Try
                    If mFrmWaiting Is Nothing Then
                        mFrmWaiting = New frmWaiting
                        mFrmWaiting.Show()
                    Else
                        mFrmWaiting.Show()
                    End If
                    ' DoEvents lets the waiting form paint before SaveInfo holds the UI thread.
                    Application.DoEvents()
                    ' When SaveInfo returns False, the mode stays EDITED or ADDEDNEW so the user
                    ' can correct the data and save again. Finally hides the waiting form on every
                    ' path.
                    If SaveInfo() Then
                        'Khóa ngày kế toán
                        LockAccountDate()
                        strMode = "INITED"

                        LockControl(strMode)
                        mSetCaptionForButton(btSave, strInitedText1, strInitedText2)
                        mSetIconButton(btSave, 1)

                        mSetCaptionForButton(btCancel, strInitedCloseText1, strInitedCloseText2)
                        mSetIconButton(btCancel, 1)

                        EnableButtonNavigation()
                        LoadInfo(strCurrentID)

                        Application.DoEvents()
                    End If
                Catch ex As Exception
                    mShowException(ex)
                Finally
                    If mFrmWaiting IsNot Nothing Then
                        mFrmWaiting.Hide()
                    End If
                End Try
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub btDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If mShowMessage(rs.GetString("RS_frmDeleteRecord1_Msg_Msg1"), _
                       rs.GetString("RS_frmAlert_Title"), _
                       rs.GetString("RS_frmDeleteRecord1_Msg_Msg2") + strCompanyCode + "-XTN/" + txtVoucherNumber.Text, _
                       mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                ' Thao tac xóa
                InnerExportBus.UpdateStatus(strCurrentID, BooleanStatus.Deleted)

                ' After removal the index moves to the previous voucher. Removing the first one
                ' keeps index 0, which now points at the next voucher. For example, with 3
                ' vouchers and index 2, deleting leaves index 1. An empty list gives -1.
                lstObjects.RemoveAt(intCurrentObject)
                If lstObjects.Count > 0 Then
                    If intCurrentObject > 0 Then
                        intCurrentObject = intCurrentObject - 1
                    Else
                        intCurrentObject = 0
                    End If
                Else
                    intCurrentObject = -1
                    ClearInfo()
                End If


                ' The -1 check keeps LoadInfo from indexing an empty list.
                If intCurrentObject >= 0 Then
                    LoadInfo(CType(lstObjects(intCurrentObject), InnerExportEntity).ID)
                End If
                EnableButtonNavigation()
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This button is Cancel in add or edit mode: it returns to INITED and reloads the current
        ' voucher, dropping unsaved input. In INITED mode it closes the form.
        Dim ctr As String = strMode.ToUpper
        If ctr = "INITED" Then
            Me.Close()
        ElseIf ctr = "EDITED" OrElse ctr = "ADDEDNEW" Then
            strMode = "INITED"

            LockControl(strMode)
            mSetCaptionForButton(btSave, strInitedText1, strInitedText2)
            mSetIconButton(btSave, 1)

            mSetCaptionForButton(btCancel, strInitedCloseText1, strInitedCloseText2)
            mSetIconButton(btCancel, 1)
            ' The form is cleared first, so an empty list (index -1) leaves it blank rather than
            ' showing stale data.
            ClearInfo()

            If intCurrentObject >= 0 Then
                LoadInfo(CType(lstObjects(intCurrentObject), InnerExportEntity).ID)
            End If
            EnableButtonNavigation()
        End If
    End Sub

    Private Sub btMoveFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This moves back one voucher, not to the start. btMoveLast_Click likewise moves forward
        ' one.
        If intCurrentObject > 0 Then
            intCurrentObject = intCurrentObject - 1
            LoadInfo(CType(lstObjects(intCurrentObject), InnerExportEntity).ID)
        End If
        EnableButtonNavigation()
    End Sub

    Private Sub btMoveLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If intCurrentObject < lstObjects.Count - 1 Then
            intCurrentObject = intCurrentObject + 1
            LoadInfo(CType(lstObjects(intCurrentObject), InnerExportEntity).ID)
        End If
        EnableButtonNavigation()
    End Sub

    Private Sub btAdd_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Kiem tra ngay do da duoc khoa so chua
        Dim objAccDate As CloseDateEntity
        ' The period check reads the date currently in txtVoucherDate. A date with no close record
        ' counts as open. If the period is closed, the handler exits before the mode or any
        ' control changes.
        objAccDate = CloseDateBus.GetItemByKey(CDate(txtVoucherDate.Text))
        If Not objAccDate Is Nothing Then
            If objAccDate.IsClosed Then
                mShowMessage(String.Empty, _
                             String.Empty, _
                             rs.GetString("RS_frmBankReceive_Date_Notice") + objAccDate.Date.ToString(gc_ShortDateFormatString), _
                             mStrCaptionMessage)
                Exit Sub
            End If
        End If

        strMode = "ADDEDNEW"


        With dtgDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(Wh_ComboItemCode.Name).ReadOnly = False
            .Columns(Wh_UnitPrice.Name).ReadOnly = False


            .Columns(Wh_TotalAmount.Name).ReadOnly = True
            .Columns(Wh_Amount.Name).ReadOnly = True
            .Columns(Wh_OrderNumber.Name).ReadOnly = True

        End With

        With dtgExpenseDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(col_ExpenseItemID.Name).ReadOnly = False
            .Columns(col_CreditAccountID.Name).ReadOnly = False
            .Columns(col_DebitAccountID.Name).ReadOnly = False
            .Columns(col_CreditDetail.Name).ReadOnly = True
            .Columns(col_Amount.Name).ReadOnly = False
            .Columns(col_Amount1.Name).ReadOnly = True
        End With
        If tblDetail.Rows.Count > 0 Then
            tblDetail.Rows.Add(tblDetail.NewRow)
        End If
        If tblVendor.Rows.Count > 0 Then
            tblVendor.Rows.Add(tblVendor.NewRow)
        End If

        LockControl(strMode)
        mSetCaptionForButton(btSave, strEditModeText1, strEditModeText2)
        mSetIconButton(btSave, 2)
        btSave.Enabled = True

        mSetCaptionForButton(btCancel, strAddModeText1, strAddModeText2)
        mSetIconButton(btCancel, 2)
        'Lấy số phiếu
        strExportCode = InnerExportBus.GetNewNumberInnerExport(intYear, intMonth, CStr(intCompanyID))
        txtExportCode.Text = strCompanyCode + "-XTN" + "/"
        ' Here the tables and header fields are not cleared first. The shown voucher's values stay
        ' in place as the starting point for the new one.
        txtVoucherNumber.Text = CType(txtVoucherDate.Text, Date).ToString(gc_ShortDateFormat).Replace("/", "") + strExportCode


        setControlForAddNew()
        txtVoucherDate.Focus()
    End Sub

    Private Sub btPrint_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintReport()
    End Sub
    Private Sub PrintReport()

        Dim strCaption As String = gc_ButtonPrint
        Dim strReportName As String = gc_ButtonPrint
        ' The current voucher ID and its date go to the print form. gc_ButtonPrint serves as both
        ' report name and caption.
        Dim frm As New frmPrintGeneral(strReportName, strCurrentID, strCaption, CDate(txtVoucherDate.Text))
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub


    Private Sub btVendor_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The vendor list form is opened with the item ID of the menu entry found for the
            ' Vendor command.
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(CM_CODE_MAP.Vendor)
            Dim frm As New frmVendorList(objMenu.itemID)
            mShowFromDialog(frm)
            ' The vendor list is reloaded after the dialog closes, so vendors added there become
            ' selectable.
            LoadVendorList()

            txtVendor.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub



    Private Sub LoadVendor(ByVal strVendorCode As String)
        Dim objVendor As VendorEntity
        objVendor = VendorBus.GetItemByKey(strVendorCode)
        If objVendor IsNot Nothing Then
            txtCompany.Text = objVendor.Name
            txtCompanyAddress.Text = objVendor.Address
            txtTaxCode.Text = objVendor.TaxCode
            ' Pay-to is filled from the vendor name only when empty, so text typed by the user is
            ' kept.
            If txtPayTo.Text = String.Empty Then
                txtPayTo.Text = objVendor.Name
            End If
        Else
            txtCompany.ReadOnly = False
            txtCompanyAddress.ReadOnly = False
            txtTaxCode.ReadOnly = False
            txtCompany.BackColor = mColorEnable
            txtCompanyAddress.BackColor = mColorEnable
            txtTaxCode.BackColor = mColorEnable
        End If
    End Sub

    Private Sub txtCompanyAddress_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.Load
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' SuppressKeyPress stops the textbox from also handling the key after focus moves.
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub txtPaymentCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter and Down are not suppressed here, so the key still reaches the textbox before
        ' focus moves to the grid.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            dtgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub txtExplain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Enter or Down goes to the item grid when the first currency entry is selected,
            ' otherwise to the expense grid.
            If cboCurrencyID.SelectedIndex = 0 Then
                dtgDetail.Focus()
            Else
                dtgExpenseDetail.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub txtCashAccount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

End Class
