' Drives the command buttons of the internal-export voucher form: add, copy, edit and save,
' delete, cancel or close, print, and step through vouchers. The form's mode lives in the shared
' mAction string, which moves between INITED, ADDEDNEW and EDITED, and the Edit and Close buttons
' change both meaning and caption with it. Navigation works on mListInnerExport and mCurIndex;
' each move or delete reloads the shown voucher through LoadInfo and then calls
' EnableButtonNavigation to refresh which buttons are usable. The handlers clear or extend two
' detail tables, mDtbDetail and mDtbInnerExportImportDetail. Key handlers at the end let Enter and
' the arrow keys move focus between header fields and into the grids.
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
    ''' <summary>
    ''' These caption pairs are passed to mSetCaptionForButton. The Inited pairs label Edit and
    ''' Close in browse mode, and the EditMode and AddMode pairs label them while a voucher is being
    ''' entered.
    ''' </summary>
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

    ''' <summary>
    ''' Sets which buttons are usable from the list size and mCurIndex. It must run after any change
    ''' to either value, because nothing else here updates the Previous and Next buttons.
    ''' </summary>
    Private Sub EnableButtonNavigation()
        ' When strHistory is non-empty, only Previous and Next are turned off, and the early exit
        ' leaves Edit, Delete and the other buttons as they were.
        If strHistory <> String.Empty Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            Exit Sub
        End If

        ' With no vouchers, Add and Close stay enabled; Edit, Print, Delete and navigation are disabled.
        If mListInnerExport.Count = 0 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnEdit.Enabled = False
            btnAdd.Enabled = True
            btnPrint.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnExit.Enabled = True

        ElseIf mListInnerExport.Count = 1 Then
            btnPre.Enabled = False
            btnNext.Enabled = False
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        Else
            ' With two or more vouchers, the ends of the list decide the arrows. Index 0 disables
            ' Previous, and index Count-1 disables Next. For example, with 3 vouchers at index 1,
            ' both arrows are enabled.
            If mCurIndex = 0 Then
                btnPre.Enabled = False
                btnNext.Enabled = True
            ElseIf mCurIndex = mListInnerExport.Count - 1 Then
                btnPre.Enabled = True
                btnNext.Enabled = False
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnPre.Enabled = True
                btnNext.Enabled = True
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets every header field and empties both detail tables so a new or cancelled entry starts
    ''' blank. The voucher date gets the default for mMonth and mYear, the import date copies it,
    ''' and several fields receive the server's current date.
    ''' </summary>
    Private Sub ClearInfo()
        txtAddress.Text = String.Empty
        txtDocument.Text = String.Empty
        txtReceiver.Text = String.Empty
        txtContent.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtCustomerCode.Text = String.Empty
        txtBudgetName.Text = String.Empty
        chkTypeDetail.Checked = True
        txtCurrencySymbol.Text = String.Empty
        txtExchangeRate.Text = String.Empty
        tabDetail.SelectedIndex = 0
        ' mStrDefaultDateByMonthYear picks the date from the working period, not from the clock,
        ' so new vouchers fall inside the selected month.
        txtDat.Text = mStrDefaultDateByMonthYear(mMonth, mYear)
        txtImportDate.Text = txtDat.Text
        txtEmployeeName.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtEmployeeID.Text = String.Empty
        txtAreaCode.Text = String.Empty

        txtIsSalary.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtIsVAT.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtIsImport.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtIsOutBudget.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtIsInternal.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        txtReference.Text = SERVER_TODAY.ToString(gc_ShortDateFormatString)
        mDtbDetail.Rows.Clear()
        mDtbInnerExportImportDetail.Rows.Clear()


    End Sub

    ''' <summary>
    ''' Starts a blank voucher. The mode becomes ADDEDNEW, the grids are opened for entry with
    ''' Amount and ID locked, Edit becomes the save button, and a new voucher number is fetched.
    ''' </summary>
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Thao tac them
            mAction = "ADDEDNEW"
            ' ClearInfo must run before the number is built, because it sets txtDat to the default
            ' date that the number text is derived from.
            ClearInfo()

            mDtbDetail.Rows.Clear()
            mDtbInnerExportImportDetail.Rows.Clear()

            With dgDetail
                .ReadOnly = False
                ' New grid rows are not added by the user. Amount stays read-only in both grids,
                ' so it can only be filled by code.
                .AllowUserToAddRows = False
                .Columns(colProductID.Name).ReadOnly = False
                .Columns(colUnitPrice.Name).ReadOnly = False
                .Columns(colQuantity.Name).ReadOnly = False


                .Columns(colAmount.Name).ReadOnly = True
                .Columns(colID.Name).ReadOnly = True


            End With

            With dgImportDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(colProductID_.Name).ReadOnly = False
                .Columns(colStoreID_.Name).ReadOnly = False
                .Columns(colQuantity_.Name).ReadOnly = False
                .Columns(colProductName_.Name).ReadOnly = True
                .Columns(colUnitPrice_.Name).ReadOnly = False
                .Columns(colAmount_.Name).ReadOnly = True
            End With

            mSetAction(mAction)
            mSetCaptionForButton(btnEdit, strEditModeText1, strEditModeText2)
            mSetIconButton(btnEdit, 2)
            btnEdit.Enabled = True

            mSetCaptionForButton(btnExit, strAddModeText1, strAddModeText2)
            mSetIconButton(btnExit, 2)
            'Lấy số phiếu
            mNumber = InnerExportBus.GetNewNumberInnerExport(mMonth, mYear, CStr(mBandID))
            txtSign.Text = strCompanyCode + "-XTN" + "/"
            mSign = txtSign.Text
            ' The displayed number is the voucher date in gc_ShortDateFormat with its slashes
            ' removed, followed by mNumber. The sign prefix is the company code plus "-XTN/", and
            ' the delete prompt shows the same prefix.
            txtNumber.Text = CType(txtDat.Text, Date).ToString(gc_ShortDateFormat).Replace("/", String.Empty) + mNumber
            dgDetail.Refresh()


            setControlForAddNew()
            txtDat.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' One button serves two purposes. In INITED it opens the loaded voucher for editing. In EDITED
    ''' or ADDEDNEW it saves, and only a successful save returns the form to browse mode.
    ''' </summary>
    Private Sub btEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' Thao tac sua
            Dim ctr As String = mAction.ToUpper

            If ctr = "INITED" Then
                With dgDetail
                    .ReadOnly = False
                    .AllowUserToAddRows = False
                    .Columns(colProductID.Name).ReadOnly = False
                    .Columns(colUnitPrice.Name).ReadOnly = False
                    .Columns(colQuantity.Name).ReadOnly = False

                    .Columns(colAmount.Name).ReadOnly = True
                    .Columns(colID.Name).ReadOnly = True

                End With

                With dgImportDetail
                    .ReadOnly = False
                    .AllowUserToAddRows = False
                    .Columns(colProductID_.Name).ReadOnly = False
                    .Columns(colStoreID_.Name).ReadOnly = False
                    .Columns(colQuantity_.Name).ReadOnly = False
                    .Columns(colProductName_.Name).ReadOnly = True
                    .Columns(colUnitPrice_.Name).ReadOnly = False
                    .Columns(colAmount_.Name).ReadOnly = True
                End With
                ' One blank row is appended as an entry line, because AllowUserToAddRows is off. A
                ' table that is already empty gets no blank row.
                If mDtbDetail.Rows.Count > 0 Then
                    mDtbDetail.Rows.Add(mDtbDetail.NewRow)
                End If
                If mDtbInnerExportImportDetail.Rows.Count > 0 Then
                    mDtbInnerExportImportDetail.Rows.Add(mDtbInnerExportImportDetail.NewRow)
                End If
                mAction = "EDITED"
                mSetAction(mAction)
                mSetCaptionForButton(btnEdit, strEditModeText1, strEditModeText2)
                mSetIconButton(btnEdit, 2)

                mSetCaptionForButton(btnExit, strAddModeText1, strAddModeText2)
                mSetIconButton(btnExit, 2)

                setControlForEdit()
                dgDetail.Focus()
            ElseIf ctr = "EDITED" OrElse ctr = "ADDEDNEW" Then
                Try
                    ' The waiting form is created once and reused. Application.DoEvents lets it
                    ' paint before the save blocks the UI thread.
                    If mFrmWaiting Is Nothing Then
                        mFrmWaiting = New frmWaiting
                        mFrmWaiting.Show()
                    Else
                        mFrmWaiting.Show()
                    End If
                    Application.DoEvents()
                    ' When SaveInfo returns False, the mode stays EDITED or ADDEDNEW, so the user
                    ' can correct the entry and press the button again.
                    If SaveInfo() Then
                        'Khóa ngày kế toán
                        LockAccountDate()
                        mAction = "INITED"

                        mSetAction(mAction)
                        mSetCaptionForButton(btnEdit, strInitedText1, strInitedText2)
                        mSetIconButton(btnEdit, 1)

                        mSetCaptionForButton(btnExit, strInitedCloseText1, strInitedCloseText2)
                        mSetIconButton(btnExit, 1)

                        ' EnableButtonNavigation runs before LoadInfo, and the saved voucher is
                        ' reloaded through mInnerExportID, so the grids show stored data instead
                        ' of the entry rows.
                        EnableButtonNavigation()
                        LoadInfo(mInnerExportID)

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
    ''' <summary>
    ''' After the user confirms, the current voucher's ID is passed to UpdateStatus with
    ''' BooleanStatus.Deleted, and it is removed from the in-memory list. The neighbouring voucher
    ''' is then shown.
    ''' </summary>
    Private Sub btDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If mShowMessage(rs.GetString("RS_frmDeleteRecord1_Msg_Msg1"), _
                       rs.GetString("RS_frmAlert_Title"), _
                       rs.GetString("RS_frmDeleteRecord1_Msg_Msg2") + strCompanyCode + "-XTN/" + txtNumber.Text, _
                       mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                ' Thao tac xóa
                InnerExportBus.UpdateStatus(mInnerExportID, BooleanStatus.Deleted)

                mListInnerExport.RemoveAt(mCurIndex)
                If mListInnerExport.Count > 0 Then
                    ' The index moves back one where possible, otherwise it stays at 0. For
                    ' example, deleting index 2 of 3 leaves 2 items and shows index 1, while
                    ' deleting index 0 of 3 shows the voucher that was at index 1.
                    If mCurIndex > 0 Then
                        mCurIndex = mCurIndex - 1
                    Else
                        mCurIndex = 0
                    End If
                Else
                    ' -1 marks an empty list. The form is blanked, and the guard below skips
                    ' LoadInfo.
                    mCurIndex = -1
                    ClearInfo()
                End If


                If mCurIndex >= 0 Then
                    LoadInfo(CType(mListInnerExport(mCurIndex), InnerExportEntity).ID)
                End If
                EnableButtonNavigation()
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' In browse mode this closes the form. While adding or editing it works as Cancel: it returns
    ''' to INITED and discards unsaved input by clearing the form and reloading the current voucher,
    ''' if there is one.
    ''' </summary>
    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim ctr As String = mAction.ToUpper
        If ctr = "INITED" Then
            Me.Close()
        ElseIf ctr = "EDITED" OrElse ctr = "ADDEDNEW" Then
            mAction = "INITED"

            mSetAction(mAction)
            mSetCaptionForButton(btnEdit, strInitedText1, strInitedText2)
            mSetIconButton(btnEdit, 1)

            mSetCaptionForButton(btnExit, strInitedCloseText1, strInitedCloseText2)
            mSetIconButton(btnExit, 1)
            ' ClearInfo empties both detail tables, including any blank entry rows added for
            ' editing, before LoadInfo refills them.
            ClearInfo()

            If mCurIndex >= 0 Then
                LoadInfo(CType(mListInnerExport(mCurIndex), InnerExportEntity).ID)
            End If
            EnableButtonNavigation()
        End If
    End Sub

    ''' <summary>
    ''' Steps back one voucher and reloads it. At index 0 nothing moves, but the buttons are still
    ''' refreshed.
    ''' </summary>
    Private Sub btMoveFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        If mCurIndex > 0 Then
            mCurIndex = mCurIndex - 1
            LoadInfo(CType(mListInnerExport(mCurIndex), InnerExportEntity).ID)
        End If
        EnableButtonNavigation()
    End Sub

    ''' <summary>
    ''' Steps forward one voucher and stops at the last index, which is Count-1.
    ''' </summary>
    Private Sub btMoveLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If mCurIndex < mListInnerExport.Count - 1 Then
            mCurIndex = mCurIndex + 1
            LoadInfo(CType(mListInnerExport(mCurIndex), InnerExportEntity).ID)
        End If
        EnableButtonNavigation()
    End Sub

    ''' <summary>
    ''' Starts a new voucher from the one on screen. Unlike Add, it skips ClearInfo, so the header
    ''' fields and detail rows carry over and only the number and sign are regenerated.
    ''' </summary>
    Private Sub btAdd_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Kiem tra ngay do da duoc khoa so chua
        Dim objAccDate As CloseDateEntity
        ' The period check reads the date currently in txtDat. A date with no close record
        ' counts as open. If the period is closed, the handler exits before the mode or any
        ' control changes.
        objAccDate = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
        If Not objAccDate Is Nothing Then
            If objAccDate.IsClosed Then
                mShowMessage(String.Empty, _
                             String.Empty, _
                             rs.GetString("RS_frmBankReceive_Date_Notice") + objAccDate.Date.ToString(gc_ShortDateFormatString), _
                             mStrCaptionMessage)
                Exit Sub
            End If
        End If

        mAction = "ADDEDNEW"


        With dgDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(colProductID.Name).ReadOnly = False
            .Columns(colUnitPrice.Name).ReadOnly = False


            .Columns(colAmount.Name).ReadOnly = True
            ' In this copy path the detail grid's Quantity column is locked, while Product and
            ' Unit Price stay editable.
            .Columns(colQuantity.Name).ReadOnly = True
            .Columns(colID.Name).ReadOnly = True

        End With

        With dgImportDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(colProductID_.Name).ReadOnly = False
            .Columns(colStoreID_.Name).ReadOnly = False
            .Columns(colQuantity_.Name).ReadOnly = False
            .Columns(colProductName_.Name).ReadOnly = True
            .Columns(colUnitPrice_.Name).ReadOnly = False
            .Columns(colAmount_.Name).ReadOnly = True
        End With
        ' As in edit mode, a blank entry row is appended only to tables that already hold rows.
        If mDtbDetail.Rows.Count > 0 Then
            mDtbDetail.Rows.Add(mDtbDetail.NewRow)
        End If
        If mDtbInnerExportImportDetail.Rows.Count > 0 Then
            mDtbInnerExportImportDetail.Rows.Add(mDtbInnerExportImportDetail.NewRow)
        End If

        mSetAction(mAction)
        mSetCaptionForButton(btnEdit, strEditModeText1, strEditModeText2)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True

        mSetCaptionForButton(btnExit, strAddModeText1, strAddModeText2)
        mSetIconButton(btnExit, 2)
        'Lấy số phiếu
        mNumber = InnerExportBus.GetNewNumberInnerExport(mMonth, mYear, CStr(mBandID))
        txtSign.Text = strCompanyCode + "-XTN" + "/"
        mSign = txtSign.Text
        txtNumber.Text = CType(txtDat.Text, Date).ToString(gc_ShortDateFormat).Replace("/", "") + mNumber


        setControlForAddNew()
        txtDat.Focus()
    End Sub

    ''' <summary>
    ''' The print button delegates to PrintReport.
    ''' </summary>
    Private Sub btPrint_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintReport()
    End Sub
    ''' <summary>
    ''' Opens the general print form inside the same MDI parent. It passes the current voucher ID
    ''' and the voucher date parsed from txtDat, and gc_ButtonPrint serves as both report name and
    ''' caption.
    ''' </summary>
    Private Sub PrintReport()

        Dim strCaption As String = gc_ButtonPrint
        Dim strReportName As String = gc_ButtonPrint
        Dim frm As New frmPrintGeneral(strReportName, mInnerExportID, strCaption, CDate(txtDat.Text))
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub


    ''' <summary>
    ''' Opens the vendor list as a dialog, using the menu item found for the Vendor command. It then
    ''' reloads the vendor combo so entries changed in the dialog appear, and returns focus to the
    ''' object ID field.
    ''' </summary>
    Private Sub btVendor_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand(CM_CODE_MAP.Vendor)
            Dim frm As New frmVendorList(objMenu.itemID)
            mShowFromDialog(frm)
            mLoadCboVendor()

            txtObjectID.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub



    ''' <summary>
    ''' Fills name, address and tax code from the vendor record. The receiver is filled only when it
    ''' is still blank, so a receiver typed earlier is kept.
    ''' </summary>
    Private Sub LoadVendor(ByVal strVendorCode As String)
        Dim objVendor As VendorEntity
        objVendor = VendorBus.GetItemByKey(strVendorCode)
        If objVendor IsNot Nothing Then
            txtObjectName.Text = objVendor.Name
            txtAddress.Text = objVendor.Address
            txtTaxCode.Text = objVendor.TaxCode
            If txtReceiver.Text = String.Empty Then
                txtReceiver.Text = objVendor.Name
            End If
        Else
            ' When the code matches no vendor, the three fields are unlocked and recoloured so the
            ' details can be typed by hand.
            txtObjectName.ReadOnly = False
            txtAddress.ReadOnly = False
            txtTaxCode.ReadOnly = False
            txtObjectName.BackColor = mColorEnable
            txtAddress.BackColor = mColorEnable
            txtTaxCode.BackColor = mColorEnable
        End If
    End Sub

    ''' <summary>
    ''' This handler is shared by several header fields. Enter or Down moves to the next tab stop
    ''' and Up to the previous one, wrapping at the ends. SuppressKeyPress stops the key from also
    ''' reaching the text box.
    ''' </summary>
    Private Sub txtCompanyAddress_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress.KeyDown, txtObjectName.KeyDown, txtObjectID.KeyDown, txtReceiver.KeyDown, txtDat.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down jumps straight into the detail grid. The key is not suppressed here, unlike
    ''' the Up branch.
    ''' </summary>
    Private Sub txtPaymentCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDocument.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub txtExplain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The target grid depends on the currency selection: index 0 goes to the detail grid,
            ' and any other index goes to the import-detail grid.
            If cboCurrencyID.SelectedIndex = 0 Then
                dgDetail.Focus()
            Else
                dgImportDetail.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Applies the same Enter, Down and Up focus movement as the shared header-field handler.
    ''' </summary>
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
