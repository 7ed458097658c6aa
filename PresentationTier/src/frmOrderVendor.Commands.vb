' Runs the toolbar commands of the vendor order form: add, copy, edit, save, cancel, delete,
' browse and print. A mode string in mTypeNumber ("VIEW", "ADD" or "EDIT") decides what the shared
' btnEdit and btnExit buttons do. Entering ADD or EDIT relabels them as Save and Cancel, and
' saving or cancelling relabels them back. Orders are browsed through _mListOrderVendor at index
' mPosition: LoadInfo fills the form from the selected ID and mClearInfo blanks it. Edit and
' delete first check the book-lock date and whether the order already fed an import, and every
' save passes IsInputValid before SaveDetailTable.
Imports BussinessTier
Imports EntityTier
Imports SMmodule

Partial Public Class frmOrderVendor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ID of the order on screen; the import check, the status update on delete and the print form
    ''' all read it.
    ''' </summary>
    Private mCurrentID As String
    ''' <summary>
    ''' Caption and tooltip pairs for the two shared buttons: btnEdit alternates between the Edit
    ''' and Save pairs, and btnExit between the Delete and Cancel pairs, as the mode changes.
    ''' </summary>
    Private mTextEdit As String
    Private mToolTipTextEdit As String
    Private mTextSave As String
    Private mToolTipTextSave As String
    Private mTextDelete As String
    Private mToolTipTextDelete As String
    Private mTextCancel As String
    Private mToolTipTextCancel As String
    ''' <summary>
    ''' Set only around the grid refresh in IsInputValid, so it is true just while that refresh
    ''' runs.
    ''' </summary>
    Private mEdited As Boolean

#Region "Customize Procedure"
    ''' <summary>
    ''' Blanks the header fields, totals and detail rows so the form shows an empty order.
    ''' </summary>
    Private Sub mClearInfo()
        txtAddress.Text = String.Empty
        txtReceiver.Text = String.Empty
        txtReceiverIDAddress.Text = String.Empty
        txtReceiverIDNumber.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtDeliveryAddress.Text = String.Empty
        txtContent.Text = String.Empty
        chkIsDelivery.Checked = False
        ' The order date resets to the working month's default and the delivery date copies it, so
        ' later number building has a parseable date in txtDat.
        txtDat.Text = mStrDefaultDateByMonthYear(mCurrentMonth, mCurrentYear)
        txtDeliveryDate.Text = txtDat.Text
        lblSumAmount_value.Text = "0"
        lblSumQty_value.Text = "0"
        lblRemain_value.Text = "0"
        txtReceverTel.Text = String.Empty
        txtReceiverIDDate.Text = String.Empty
        lblInformation.Text = String.Empty
        lblInformation.Text = String.Empty
        lblInformation.Text = String.Empty
        lblInformation.Text = String.Empty
        txtNoteOther.Text = String.Empty
        mTable.Rows.Clear()
    End Sub
    Private Sub mAdd_ButtonImage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try
            Dim mCloseDate As EntityTier.CloseDateEntity
            ' Checks the closing date for the new order's date, the working month's default that
            ' mClearInfo puts in txtDat below, before the form is cleared.
            mCloseDate = BussinessTier.CloseDateBus.GetItemByKey(mStrDefaultDateByMonthYear(mCurrentMonth, mCurrentYear))
            ' Only a closing entry flagged IsClosed blocks the add; a missing entry or an open one
            ' lets it continue.
            If Not mCloseDate Is Nothing Then
                If mCloseDate.IsClosed = True Then
                    mShowMessage(String.Empty, String.Empty, "Dữ liệu bị trùng với ngày chốt số liệu : " + mCloseDate.Date.ToString("dd/MM/yyyy") + ".", mStrCaptionMessage)
                    Exit Sub
                End If
            End If

            mTypeNumber = "ADD"
            ' Clearing must come before the number is built below, because that reads the year and
            ' month back out of the txtDat it just reset.
            mClearInfo()
            mTable.Rows.Clear()
            ' Only product ID and unit price are typed in; the name and amount columns stay
            ' locked, unlike the copy command, which also unlocks the name.
            With dgDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(colProductID.Name).ReadOnly = False
                .Columns(colUnitPrice.Name).ReadOnly = False
                .Columns(colProductName.Name).ReadOnly = True
                .Columns(colAmount.Name).ReadOnly = True
            End With

            SetStateBox(mTypeNumber)

            mSetCaptionForButton(btnEdit, mTextSave, mToolTipTextSave)
            mSetIconButton(btnEdit, 2)
            ' Forced on so the new order can be saved whatever state the button was left in.
            btnEdit.Enabled = True
            mSetCaptionForButton(btnExit, mTextCancel, mToolTipTextCancel)
            mSetIconButton(btnExit, 2)


            'Lấy số mới cho số đơn đặt hàng
            mNumber = BussinessTier.OrderVendorBus.GetNewNumberOrderVendor(mCurrentMonth, mCurrentYear, mStoreID)
            ' The number is mTypeNumber2, a slash, the two-digit year and month of txtDat, then
            ' mNumber; for example, month 3 of a year ending in 24 gives the middle part "2403".
            txtNumber.Text = mTypeNumber2 + "/" + CDate(txtDat.Text).ToString("yyMM").Replace("/", String.Empty) + mNumber

            dgDetail.Refresh()
            txtDat.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Serves btnEdit in both roles: in VIEW it switches to EDIT after the lock checks, and in ADD
    ''' or EDIT it validates and saves.
    ''' </summary>
    Private Sub mEditOrDelete_ButtonImage(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim mDateLock As Date

        Try
            Select Case mTypeNumber.ToUpper
                Case "VIEW"
                    mDateLock = BussinessTier.GlobalBus.GetCloseBookByDate

                    ' txtDat.Text is converted to a Date for this comparison; an order dated on or
                    ' before the lock date is refused.
                    If mDateLock >= txtDat.Text Then
                        mShowMessage(String.Empty, String.Empty, "Dữ liệu đã chốt sổ!!!", mStrCaptionMessage)
                        Exit Sub
                    End If

                    ' An order already used to create an import cannot be edited.
                    If BussinessTier.OrderVendorBus.IsInImport(mCurrentID) Then
                        mShowMessage(String.Empty, String.Empty, "Dữ liệu đã được dùng cho việc tạo mới Nhập hàng, do đó không cho phép sửa!!!", mStrCaptionMessage)
                        Return
                    End If

                    With dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(colProductID.Name).ReadOnly = False
                        .Columns(colUnitPrice.Name).ReadOnly = False
                        .Columns(colProductName.Name).ReadOnly = True
                        .Columns(colAmount.Name).ReadOnly = True
                    End With

                    'nếu dữ liệu chưa có dòng trống thì thêm vào
                    If mTable.Rows.Count > 0 Then
                        ' The appended row is the entry row; IsInputValid's loop stops before the
                        ' last row, so this blank row is never checked.
                        mTable.Rows.Add(mTable.NewRow)
                    End If

                    mTypeNumber = "EDIT"
                    SetStateBox(mTypeNumber)


                    mSetCaptionForButton(btnEdit, mTextSave, mToolTipTextSave)
                    mSetIconButton(btnEdit, 2)

                    mSetCaptionForButton(btnExit, mTextCancel, mToolTipTextCancel)
                    mSetIconButton(btnExit, 2)

                    txtReceiver.Focus()

                Case "EDIT", "ADD"
                    Try
                        ' The waiting form is created once and reused; DoEvents lets it paint
                        ' before the save runs on the UI thread.
                        If mFrmWaiting Is Nothing Then
                            mFrmWaiting = New frmWaiting
                            mFrmWaiting.Show()
                        Else
                            mFrmWaiting.Show()
                        End If
                        Application.DoEvents()

                        ' On invalid input the Finally block still hides the waiting form, and the
                        ' mode stays ADD or EDIT so the user can correct it.
                        If Not IsInputValid() Then
                            Exit Sub
                        End If

                        ' Saving happens before the switch to VIEW, so a failing save reaches the
                        ' Catch with the form still editable.
                        SaveDetailTable()
                        mTypeNumber = "VIEW"
                        SetStateBox(mTypeNumber)

                        mSetCaptionForButton(btnEdit, mTextEdit, mToolTipTextEdit)
                        mSetIconButton(btnEdit, 1)

                        mSetCaptionForButton(btnExit, mTextDelete, mToolTipTextDelete)
                        mSetIconButton(btnExit, 1)

                        SetStateButton()

                        Application.DoEvents()

                    Catch ex As Exception
                        mShowException(ex)
                    Finally
                        If Not mFrmWaiting Is Nothing Then
                            mFrmWaiting.Hide()
                        End If
                    End Try
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Delete is refused for locked or already imported orders, then needs a Yes confirmation.
    ''' </summary>
    Private Sub mDelete_ButtonImage(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim mDateLock As Date
        Try
            mDateLock = BussinessTier.GlobalBus.GetCloseBookByDate

            If mDateLock >= txtDat.Text Then
                mShowMessage(String.Empty, String.Empty, "Dữ liệu đã chốt sổ!!!", mStrCaptionMessage)
                Exit Sub
            End If

            If BussinessTier.OrderVendorBus.IsInImport(mCurrentID) Then
                mShowMessage(String.Empty, String.Empty, "Dữ liệu đã được dùng cho việc tạo mới Nhập hàng, do đó không cho phép xoá!!!", mStrCaptionMessage)
                Exit Sub
            End If

            If mShowMessage("Bạn hãy chọn nút Yes/No!", mCONST_YESNO, "Bạn có chắc muốn XÓA đơn đặt hàng : " & txtNumber.Text, mStrCaptionMessage) = DialogResult.Yes Then
                ' The order's status is set to 0 through UpdateStatus rather than removed here,
                ' and then the order is dropped from the browsing list.
                BussinessTier.OrderVendorBus.UpdateStatus(mCurrentID, 0)

                _mListOrderVendor.RemoveAt(mPosition)

                ' The neighbour before the deleted one is shown next: deleting index 2 of three
                ' leaves two orders at position 1, and deleting index 0 keeps position 0, now the
                ' former second order. An emptied list gives -1 and a blank form.
                If _mListOrderVendor.Count > 0 Then
                    If mPosition > 0 Then
                        mPosition = mPosition - 1
                    Else
                        mPosition = 0
                    End If
                Else
                    mPosition = -1
                    mClearInfo()
                End If
                If mPosition >= 0 Then
                    LoadInfo(CType(_mListOrderVendor(mPosition), OrderVendorEntity).ID)
                End If

                SetStateButton()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' In VIEW this button closes the form; in ADD or EDIT it cancels.
    ''' </summary>
    Private Sub mDefault_ButtonImage(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Select Case mTypeNumber.ToUpper
            Case "VIEW"
                Me.Close()
            Case "EDIT", "ADD"
                mTypeNumber = "VIEW"
                SetStateBox(mTypeNumber)

                mSetCaptionForButton(btnEdit, mTextEdit, mToolTipTextEdit)
                mSetIconButton(btnEdit, 1)
                mSetCaptionForButton(btnExit, mTextDelete, mToolTipTextDelete)
                mSetIconButton(btnExit, 1)

                ' Cancel discards unsaved input by clearing and reloading the current order by ID;
                ' with no current order the form just stays blank.
                mClearInfo()
                If mPosition >= 0 Then
                    LoadInfo(CType(_mListOrderVendor.Item(mPosition), OrderVendorEntity).ID)
                End If

                SetStateButton()
        End Select
    End Sub
    ''' <summary>
    ''' Steps back one order; at the first order it only refreshes the button states.
    ''' </summary>
    Private Sub mPrevious_Image(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPre.Click
        If mPosition > 0 Then
            mPosition = mPosition - 1
            LoadInfo(CType(_mListOrderVendor(mPosition), OrderVendorEntity).ID)
        End If
        SetStateButton()
    End Sub
    ''' <summary>
    ''' Despite its name, it steps one order forward; at the end of the list it only refreshes the
    ''' button states.
    ''' </summary>
    Private Sub mLast_ButtonImage(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If mPosition < _mListOrderVendor.Count - 1 Then
            mPosition = mPosition + 1
            LoadInfo(CType(_mListOrderVendor.Item(mPosition), OrderVendorEntity).ID)
        End If
        SetStateButton()
    End Sub
    ''' <summary>
    ''' Starts a new order from the one on screen, which serves as its template.
    ''' </summary>
    Private Sub mAddVendor_ButtonImage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim mCloseDate As EntityTier.CloseDateEntity
        ' Unlike the add command, this checks the closing date of the date currently in txtDat,
        ' the copied order's date.
        mCloseDate = BussinessTier.CloseDateBus.GetItemByKey(txtDat.Text)
        If Not mCloseDate Is Nothing Then
            If mCloseDate.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, "Dữ liệu bị trùng với ngày chốt số liệu : " + mCloseDate.Date.ToString("dd/MM/yyyy") + ".", mStrCaptionMessage)
                Exit Sub
            End If
        End If

        ' The form is not cleared, so the shown order's header and detail rows become the new
        ' order's content.
        mTypeNumber = "ADD"

        With dgDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(colProductID.Name).ReadOnly = False
            .Columns(colUnitPrice.Name).ReadOnly = False
            .Columns(colProductName.Name).ReadOnly = False
        End With

        ' A blank entry row is appended as in edit mode, so the validation loop skips it.
        If mTable.Rows.Count > 0 Then
            mTable.Rows.Add(mTable.NewRow)
        End If

        SetStateBox(mTypeNumber)

        mSetCaptionForButton(btnEdit, mTextSave, mToolTipTextSave)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, mTextCancel, mToolTipTextCancel)
        mSetIconButton(btnExit, 2)

        'Lấy số mới cho số đơn đặt hàng
        mNumber = BussinessTier.OrderVendorBus.GetNewNumberOrderVendor(mCurrentMonth, mCurrentYear, mStoreID)
        ' The sequence comes from the working month, but the year-month part comes from the copied
        ' txtDat, so the two can differ when the copied order is from another month.
        txtNumber.Text = mTypeNumber2 + "/" + CDate(txtDat.Text).ToString("yyMM").Replace("/", String.Empty) + mNumber

        txtDat.Focus()
    End Sub
    Private Sub mReport_ButtonImage(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        mPrint()
    End Sub
    ''' <summary>
    ''' Opens the general print form for the rptOrderVendor report of the current order as an MDI
    ''' child of this form's parent.
    ''' </summary>
    Private Sub mPrint()
        Dim mReportName As String
        Dim frm As frmPrintGeneral
        Dim mReportTitle As String = "OrderVendor"
        mReportName = "rptOrderVendor"
        ' Passes the report name, the current order ID, the title and the order date converted
        ' from txtDat.
        frm = New frmPrintGeneral(mReportName, mCurrentID, mReportTitle, CDate(txtDat.Text))
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub
    ''' <summary>
    ''' Opens the vendor list dialog from the menu entry registered for the "Vendor" command.
    ''' </summary>
    Private Sub mNew_VendorCustomer(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim md As MenuEntity = BussinessTier.MenuBus.GetItemByCommand("Vendor")
            Dim frm As New frmVendorList(md.itemID)
            mShowFromDialog(frm)
            ' Reloading the vendor list box afterwards makes vendors added in the dialog available
            ' at once.
            mLoadVendorToListbox()
            txtObjectID.Focus()

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the vendor name, address and tax code for the given code.
    ''' </summary>
    Private Sub Loadcboncc(ByVal mCustomerCode As String)
        Dim obj As EntityTier.VendorEntity
        obj = BussinessTier.VendorBus.GetItemByKey(mCustomerCode)
        If Not obj Is Nothing Then
            txtObjectName.Text = obj.Name
            txtAddress.Text = obj.Address
            txtTaxCode.Text = obj.TaxCode
        Else
            ' When the code matches no vendor, the three fields are unlocked and recoloured so the
            ' details can be typed by hand; a later match does not lock them again here.
            txtObjectName.ReadOnly = False
            txtAddress.ReadOnly = False
            txtTaxCode.ReadOnly = False

            txtObjectName.BackColor = mColorEnable
            txtAddress.BackColor = mColorEnable
            txtTaxCode.BackColor = mColorEnable
        End If
    End Sub
#End Region
#Region "Events on Form"
    ''' <summary>
    ''' Turns Enter and Down into forward navigation and Up into backward navigation between
    ''' controls.
    ''' </summary>
    Private Sub _Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            ' Suppressing the key press keeps the key from also acting in the control;
            ' SelectNextControl follows tab-stop order, enters nested containers and wraps at the
            ' end.
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    ''' <summary>
    ''' Enter or Down jumps straight to the detail grid without suppressing the key; Up moves back
    ''' like the shared handler.
    ''' </summary>
    Private Sub cboAddressReceive_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            dgDetail.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Checks the date against the working month and the detail rows for gaps, and renumbers a
    ''' clashing new order; returns False only when the user must correct something.
    ''' </summary>
    Private Function IsInputValid() As Boolean
        Dim Against As Integer
        Dim mrow As DataRow
        Dim mDate As Date

        mEdited = True
        dgDetail.Refresh()
        mEdited = False
        mDate = txtDat.Text
        ' A mismatch with the month picker is only a warning; answering No returns focus to the
        ' date and fails validation.
        If mDate.Month <> dtpMonth.Value.Month Or CDate(txtDat.Text).Year <> dtpMonth.Value.Year Then
            If mShowMessage("Bạn có muốn tiếp tục không ?", mCONST_YESNO, "Số đơn đặt hàng chưa đúng tháng làm việc!", mStrCaptionMessage) = Windows.Forms.DialogResult.No Then
                txtDat.Focus()
                Return False
            End If
        End If

        If mTypeNumber = "ADD" Or mTypeNumber = "EDIT" Then
            ' Stops at Count - 2, skipping the last row, which in edit and copy mode is the blank
            ' entry row; with zero or one row the loop does not run.
            For Against = 0 To mTable.Rows.Count - 2
                mrow = mTable.Rows(Against)
                ' A cell counts as missing when it reads as empty text. The first gap selects the
                ' detail tab and puts the cursor on that cell, which relies on table and grid rows
                ' having the same index.
                If mrow("Quantity") & String.Empty = String.Empty Then
                    mShowMessage("Dữ liệu không được để trống !", "Xảy ra lỗi dữ liệu đầu vào !", "Bạn không được để trống số lượng đặt hàng !", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    dgDetail.CurrentCell = dgDetail.Rows(Against).Cells(colQuantity.Name)
                    Return False
                ElseIf mrow("UnitPrice") & String.Empty = String.Empty Then
                    mShowMessage("Dữ liệu không được để trống !", "Xảy ra lỗi dữ liệu đầu vào !", "Bạn không được để trống giá chưa thuế !", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    dgDetail.CurrentCell = dgDetail.Rows(Against).Cells(colUnitPrice.Name)
                    Return False
                End If

            Next
        End If

        If mTypeNumber = "ADD" Then
            ' If the number generated at add time has since been taken, a fresh one is fetched and
            ' the text rebuilt. Validation still returns True, so the save goes ahead with the new
            ' number.
            If BussinessTier.OrderVendorBus.IsExistNumber(mNumber, mCurrentMonth, mCurrentYear) Then
                mShowMessage("Đã tồn tại dữ liệu này trong hệ thống, tự lấy số mới tương ngày !", "Vấn đề thông báo !", "Số đơn đặt hàng :" + txtNumber.Text + " !", mStrCaptionMessage)
                mNumber = BussinessTier.OrderVendorBus.GetNewNumberOrderVendor(mCurrentMonth, mCurrentYear, mStoreID)
                txtNumber.Text = mTypeNumber2 + "/" + CDate(txtDat.Text).ToString("yyMM").Replace("/", String.Empty) + mNumber
            End If
        End If
        Return True
    End Function
#End Region



End Class
