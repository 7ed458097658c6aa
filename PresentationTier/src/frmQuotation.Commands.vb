' Runs a quotation editor whose mode lives in the string mState (VIEW, INSERT or EDIT). Entering
' INSERT or EDIT gives btnAdd and btnEdit their save and delete captions and icons, and returning
' to VIEW restores the new and edit ones. Exit either closes the form or cancels back to the
' record at indexItem in arrQuotation, which the navigation and delete handlers also move through.
' They reload it with LoadInfo and refresh the buttons with mMovingButtonEnableChanged. Saving
' always passes CheckValidate before mSave, and displayed numbers join the sale point, an optional
' department and a number that QuotationBus issues for intMonth and intYear.
Imports EntityTier
Imports SMmodule.SMmodule
Imports SMcommon.SMCommon
Imports BussinessTier
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' Holds an ENUM_STATE value as text and must be set before any handler below runs, since they
    ''' call ToUpper on it; CheckValidate compares it with the literals "INSERT" and "EDIT".
    ''' </summary>
    Private mState As String
    ''' <summary>
    ''' Only the numeric part of the quotation number, without the sale point and department prefix;
    ''' CheckValidate tests this value for duplicates in INSERT mode.
    ''' </summary>
    Private mStrQuotationNumber As String
    ''' <summary>
    ''' These caption and help pairs are swapped onto btnAdd and btnEdit each time the mode changes.
    ''' </summary>
    Private m1stCaptionNew As String
    Private m1stHelpNew As String
    Private m1stCaptionSave As String
    Private m1stHelpSave As String
    Private m1stCaptionEdit As String
    Private m1stHelpEdit As String
    Private m1stCaptionDelete As String
    Private m1stHelpDelete As String
    ''' <summary>
    ''' Prefix parts of txtNumber: sale point "A", department "B" and number "7" give "A/B/7", while
    ''' an empty department drops its segment and gives "A/7".
    ''' </summary>
    Private mStrSalePoint As String
    Private mStrDepartment As String
    ''' <summary>
    ''' True only while CheckValidate refreshes the grid, then set back to False right after.
    ''' </summary>
    Private mCheckValidate As Boolean
#End Region
#Region "Method"

    ''' <summary>
    ''' Unlike btnNew_Click, this clears every detail row, unlocks the unit price column and fills
    ''' default term texts and the offering employee's contact details. It is called after the
    ''' customer list closes.
    ''' </summary>
    Private Sub SetEnableControl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The state is set first because mDisablePanel below switches the panel according to
            ' it.
            mState = ENUM_STATE.INSERT
            Call SetDisableControl()
            tblData.Rows.Clear()
            With dgDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(colProductID.Name).ReadOnly = False
                .Columns(colQuantity.Name).ReadOnly = False
                .Columns(colUnitPrice.Name).ReadOnly = False

            End With
            Call mDisablePanel(mState)


            Call mSetCaptionForButton(btnAdd, m1stCaptionSave, m1stHelpSave)
            Call mSetIconButton(btnAdd, 2)
            btnAdd.Enabled = True
            Call mSetCaptionForButton(btnEdit, m1stCaptionDelete, m1stHelpDelete)
            Call mSetIconButton(btnEdit, 2)
            mStrQuotationNumber = BussinessTier.QuotationBus.GetNewNumberQuotation(intMonth, intYear)
            txtNumber.Text = mStrSalePoint & "/" & IIf(mStrDepartment = String.Empty, String.Empty, mStrDepartment & "/") & mStrQuotationNumber
            txtTolerance.Text = "Validity"
            txtDeliveryTerm.Text = "Delivery"
            txtPaymentTerm.Text = "Payment"

            ' The employee is looked up by the logged-in mUserID; if none is found, the offered
            ' fields keep their previous text.
            Dim mEntity = BussinessTier.EmployeeBus.GetItemByKey(mUserID)
            If mEntity IsNot Nothing Then
                txtOffered.Text = mEntity.Name
                txtOfferedEmail.Text = mEntity.Email
                txtTel.Text = mEntity.Tel
            End If
            dgDetail.Refresh()
            txtDat.Focus()


        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Despite its name this handles Exit: in VIEW it closes the form, and in EDIT or INSERT it
    ''' drops unsaved edits by restoring VIEW buttons and reloading the current record. Any other
    ''' state does nothing.
    ''' </summary>
    Private Sub bbiDelete_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Select Case mState.ToUpper()
            Case ENUM_STATE.VIEW
                Me.Close()
            Case ENUM_STATE.EDIT, ENUM_STATE.INSERT
                mState = ENUM_STATE.VIEW
                Call mDisablePanel(mState)
                Call mSetCaptionForButton(btnAdd, m1stCaptionNew, m1stHelpNew)
                Call mSetIconButton(btnAdd, 1)
                Call mSetCaptionForButton(btnEdit, m1stCaptionEdit, m1stHelpEdit)
                Call mSetIconButton(btnEdit, 1)
                SetDisableControl()
                ' indexItem is -1 when the list is empty, so no record is reloaded.
                If indexItem >= 0 Then
                    LoadInfo(CType(arrQuotation.Item(indexItem), QuotationEntity).ID)
                End If
                Call mMovingButtonEnableChanged()
        End Select
    End Sub
    ''' <summary>
    ''' At the first record the index stays put, but the buttons are still refreshed.
    ''' </summary>
    Private Sub bbiMoveBackward_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        If indexItem > 0 Then
            indexItem = indexItem - 1
            LoadInfo(CType(arrQuotation.Item(indexItem), QuotationEntity).ID)
        End If
        Call mMovingButtonEnableChanged()
    End Sub
    Private Sub bbiMoveForward_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' With an empty list Count - 1 is -1, so no move happens.
        If indexItem < arrQuotation.Count - 1 Then
            indexItem = indexItem + 1
            LoadInfo(CType(arrQuotation.Item(indexItem), QuotationEntity).ID)
        End If
        Call mMovingButtonEnableChanged()
    End Sub
    ''' <summary>
    ''' Prepares a new quotation through mNewInfo; it leaves the unit price column's read-only
    ''' setting untouched and keeps the existing rows.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mState = ENUM_STATE.INSERT
        Call mNewInfo()
        With dgDetail
            .ReadOnly = False
            .AllowUserToAddRows = False
            .Columns(colProductID.Name).ReadOnly = False
            .Columns(colQuantity.Name).ReadOnly = False
        End With
        ' A blank row is appended only when rows exist; CheckValidate's loop stops before the last
        ' row so this trailing blank row is not rejected.
        If tblData.Rows.Count > 0 Then
            tblData.Rows.Add(tblData.NewRow)
        End If
        Call mDisablePanel(mState)
        Call mSetCaptionForButton(btnAdd, m1stCaptionSave, m1stHelpSave)
        Call mSetIconButton(btnAdd, 2)
        btnAdd.Enabled = True
        Call mSetCaptionForButton(btnEdit, m1stCaptionDelete, m1stHelpDelete)
        Call mSetIconButton(btnEdit, 2)
        mStrQuotationNumber = BussinessTier.QuotationBus.GetNewNumberQuotation(intMonth, intYear)
        txtNumber.Text = mStrSalePoint & "/" & IIf(mStrDepartment = String.Empty, String.Empty, mStrDepartment & "/") & mStrQuotationNumber
        dgDetail.Refresh()
        txtDat.Focus()

    End Sub
    ''' <summary>
    ''' Deletion only sets the status through UpdateStatus to 0, then drops the entry from
    ''' arrQuotation. Deleting index 2 of 3 shows index 1, while deleting index 0 of 3 stays at 0,
    ''' which now holds the former second record.
    ''' </summary>
    Private Sub btnDeleted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If mShowMessage("mDeleteRecord", mCONST_YESNO, "mMessageDeleteRecord" & txtNumber.Text, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                BussinessTier.QuotationBus.UpdateStatus(strQuotID, 0)
                arrQuotation.RemoveAt(indexItem)
                If arrQuotation.Count > 0 Then
                    If indexItem > 0 Then
                        indexItem = indexItem - 1
                    Else : indexItem = 0
                    End If
                Else
                    ' After the last record is removed, -1 marks the empty list and LoadInfo is
                    ' skipped.
                    indexItem = -1
                    SetDisableControl()
                End If
                If indexItem >= 0 Then
                    LoadInfo(CType(arrQuotation.Item(indexItem), QuotationEntity).ID)

                End If
                Call mMovingButtonEnableChanged()
            End If

        Catch ex As Exception
            Call mShowException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' In VIEW this switches to EDIT and unlocks the grid; in EDIT or INSERT it validates and saves
    ''' and then returns to VIEW.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Select Case mState.ToUpper()
                Case ENUM_STATE.VIEW
                    With dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(colProductID.Name).ReadOnly = False
                        .Columns(colQuantity.Name).ReadOnly = False
                        ' The unit column stays read-only, while product, quantity and unit price
                        ' become editable.
                        .Columns(colUnit.Name).ReadOnly = True
                        .Columns(colUnitPrice.Name).ReadOnly = False

                    End With

                    If tblData.Rows.Count > 0 Then
                        tblData.Rows.Add(tblData.NewRow)
                    End If
                    mState = ENUM_STATE.EDIT
                    Call mDisablePanel(mState)
                    Call mSetCaptionForButton(btnAdd, m1stCaptionSave, m1stHelpSave)
                    Call mSetIconButton(btnAdd, 2)
                    Call mSetCaptionForButton(btnEdit, m1stCaptionDelete, m1stHelpDelete)
                    Call mSetIconButton(btnEdit, 2)
                    EnableEditControl()
                    txtDat.Focus()
                Case ENUM_STATE.EDIT, ENUM_STATE.INSERT
                    Try
                        ' The waiting form is created once and reused for later saves, and the
                        ' Finally block hides it whether validation fails or the save throws.
                        If mFrmWaiting Is Nothing Then
                            mFrmWaiting = New frmWaiting()
                            mFrmWaiting.Show()
                        Else
                            mFrmWaiting.Show()
                        End If
                        ' Lets the waiting form paint before the blocking validation and save run.
                        Application.DoEvents()
                        ' When validation fails the mode is left unchanged, so the user can
                        ' correct the field that CheckValidate focused.
                        If CheckValidate() Then
                            mSave()
                            mState = ENUM_STATE.VIEW
                            Call mDisablePanel(mState)
                            Call mSetCaptionForButton(btnAdd, m1stCaptionNew, m1stHelpNew)
                            Call mSetIconButton(btnAdd, 1)
                            Call mSetCaptionForButton(btnEdit, m1stCaptionEdit, m1stHelpEdit)
                            Call mSetIconButton(btnEdit, 1)
                            Call mMovingButtonEnableChanged()
                            Application.DoEvents()
                        End If
                    Catch ex As Exception
                        Call mShowException(ex)
                    Finally
                        If mFrmWaiting IsNot Nothing Then
                            mFrmWaiting.Hide()
                        End If
                    End Try
            End Select
        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintQuotation()
    End Sub
    ''' <summary>
    ''' Opens frmPrintGeneral as a child of this form's MDI parent, passing the report name and the
    ''' fixed "quotation" order key.
    ''' </summary>
    Private Sub PrintQuotation()
        Dim objReportSource As String
        objReportSource = "rptQuotation"
        Dim strOrderBy As String
        strOrderBy = "quotation"
        ' The report is built for the quotation currently loaded, through strQuotID, and the
        ' date text shown.
        Dim mRpt As New frmPrintGeneral(objReportSource, strQuotID, strOrderBy, txtDat.Text)
        mRpt.MdiParent = Me.ParentForm
        Call mShowForm(mRpt)
    End Sub
    ''' <summary>
    ''' Not wired through Handles here; after the customer dialog closes, whatever its result, the
    ''' form enters INSERT through SetEnableControl, which clears the detail grid.
    ''' </summary>
    Private Sub btnSearchCustomerNameInsure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim mMenu As MenuEntity
            mMenu = BussinessTier.MenuBus.GetItemByCommand("System.MenuCustomer")
            Dim frmCusList As New frmCustomerList(mMenu.itemID)
            mShowFromDialog(frmCusList)
            SetEnableControl(sender, e)

            txtObjectID.Focus()
        Catch ex As Exception
            Call mShowException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' When the customer is not found, the name, address, phone and fax boxes are unlocked and
    ''' coloured with mColorEnable so they can be typed in by hand.
    ''' </summary>
    Private Sub LoadCustomer(ByVal pCustomerID As String)
        Dim cus As CustomerEntity

        cus = BussinessTier.CustomerBus.GetItemByKey(pCustomerID)
        If cus IsNot Nothing Then
            txtObjectName.Text = cus.Name
            txtAddress.Text = cus.Address
            ' This overwrites the phone that SetEnableControl filled from the employee record.
            txtTel.Text = cus.Tel
            txtReceiver.Text = cus.Contact
            txtContactEmail.Text = cus.ContactEmail
            txtContactMobile.Text = cus.ContactPhone
            txtFax.Text = cus.Fax
        Else
            txtObjectName.ReadOnly = False
            txtAddress.ReadOnly = False
            txtTel.ReadOnly = False
            txtFax.ReadOnly = False
            txtObjectName.BackColor = mColorEnable
            txtAddress.BackColor = mColorEnable
            txtTel.BackColor = mColorEnable
            txtFax.BackColor = mColorEnable
        End If

    End Sub
    ''' <summary>
    ''' Enter or Down moves forward through the tab order and Up moves backward, wrapping at the
    ''' ends; SuppressKeyPress keeps the key from reaching the focused control.
    ''' </summary>
    Private Sub ProcessEnterKey(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' The grid variant sends Enter or Down into dgDetail without suppressing the key, but Up still
    ''' moves back.
    ''' </summary>
    Private Sub ProcessEnterKeyINDataGridview(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.Down Then
            dgDetail.Focus()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and return False at the first failure after focusing the
    ''' offending field; a True result can still come with a replaced quotation number.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        Dim i As Integer
        Dim row As DataRow
        Dim mdat As DateTime

        mCheckValidate = True
        dgDetail.Refresh()
        mCheckValidate = False
        ' Implicit conversion of the text; text that cannot be read as a date throws, and the
        ' Catch in btnEdit_Click shows the exception.
        mdat = txtDat.Text
        ' A date in month 3 while dtpMonth shows month 4 asks for confirmation, and answering No
        ' stops the save.
        If mdat.Month <> dtpMonth.Value.Month Or mdat.Year <> dtpMonth.Value.Year Then
            If mShowMessage("mWarning", mCONST_YESNO, "mMonthDataNotSameMonthOfSystem", mStrCaptionMessage) = Windows.Forms.DialogResult.No Then
                txtDat.Focus()
                Return False
            End If
        End If
        If txtContactMobile.Text = String.Empty Then
            mShowMessage("mWarning", "mCaptionMessage", "mMessageCustomer", mStrCaptionMessage)
            txtContactMobile.Focus()
            Return False
        End If
        If mState = "INSERT" Or mState = "EDIT" Then

            ' Ends at Count - 2 to skip the trailing blank row; with a single row the loop does
            ' not run.
            For i = 0 To tblData.Rows.Count - 2
                row = tblData.Rows.Item(i)
                If (row.Item("ProductID") & String.Empty) = String.Empty Then
                    mShowMessage("mMessageBusine", "mCaptionBusine", "mMessageProductCode", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    dgDetail.CurrentCell = dgDetail.Rows(i).Cells(colProductID.Name)
                    Return False
                ElseIf (row.Item("Description") & String.Empty) = String.Empty Then
                    mShowMessage("mMessageBusine", "mCaptionBusine", "mMessageQuaName", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    dgDetail.CurrentCell = dgDetail.Rows(i).Cells(colQuantity.Name)
                    Return False
                End If
            Next

        End If

        ' A number already taken in INSERT mode is replaced by a fresh one and the check still
        ' returns True, so the save goes ahead under the new number.
        If mState = ENUM_STATE.INSERT Then
            If BussinessTier.QuotationBus.IsExistNumber(mStrQuotationNumber, intMonth, intYear) Then
                mShowMessage("mMessageBusine", "mCaptionMessage", "mMessageExistRecord" & txtNumber.Text & "mMessageSuggestNumber", mStrCaptionMessage)
                mStrQuotationNumber = BussinessTier.QuotationBus.GetNewNumberQuotation(intMonth, intYear)
                txtNumber.Text = mStrSalePoint & "/" & IIf(mStrDepartment = String.Empty, String.Empty, mStrDepartment & "/") & mStrQuotationNumber
            End If
        End If
        Return True
    End Function

#End Region
End Class
