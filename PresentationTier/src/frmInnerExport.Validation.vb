' Drives the inner export voucher form's edit mode, printing, customer lookup, keyboard movement
' between inputs and checking of the entered voucher. Both btnEdit_Click and IsValidData look up
' the voucher date in CloseDateBus and stop when that date is marked closed. Entering edit mode
' sets strState to EDIT, appends a blank row to each non-empty detail table and draws a fresh
' number into strInnerExportNumber. IsValidData then reads strState, skips that trailing row when
' checking detail rows, and in EDIT state redraws the number if it is already taken.
Imports Microsoft.VisualBasic
Imports SMmodule.SMmodule
Imports DataAccessTier
Imports BussinessTier
Imports EntityTier

Partial Public Class frmInnerExport
    Inherits System.Windows.Forms.Form

#Region "Declare variable"

    ' Status  form like: Edit, AddNew, View
    Dim euu, eua, eub, euc, euh, eui, eul, eum As String

    Dim eun As Integer
    Dim euo As Integer
    Dim euq As Integer

    Dim euv, euw As DataTable

    Dim mRefreshingGrid As Boolean

#End Region

    ''' <summary>
    ''' Runs when btnCopy is clicked. A missing close-date record lets editing go ahead, and only a
    ''' record with IsClosed set blocks it.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal e As System.Object, ByVal s As System.EventArgs) Handles btnCopy.Click

        ' Check close date
        Dim closeDate As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
        If closeDate IsNot Nothing Then
            If closeDate.IsClosed Then
                mShowMessage(String.Empty, String.Empty, "Ng vĂ y " & closeDate.Date.ToString("dd/MM/yyyy") & " ä ÷Ñc khoĂ sÄ", mStrCaptionMessage)
                Exit Sub
            End If
        End If

        strState = EDIT
        dgDetail.ReadOnly = False
        dgDetail.AllowUserToAddRows = False
        dgDetail.Columns(colProductName.Name).ReadOnly = False
        dgDetail.Columns(colQuantity.Name).ReadOnly = False
        dgDetail.Columns(colNote.Name).ReadOnly = False
        dgDetail.Columns(colID.Name).ReadOnly = True

        ' A blank row is added only when the table already holds rows, so with three rows the
        ' table grows to four. IsValidData stops one row short of the end, so this blank row is
        ' never checked.
        If mdtbInnerExportDetail.Rows.Count > 0 Then mdtbInnerExportDetail.Rows.Add(mdtbInnerExportDetail.NewRow)
        If mdtbInnerExportImportDetail.Rows.Count > 0 Then mdtbInnerExportImportDetail.Rows.Add(mdtbInnerExportImportDetail.NewRow)

        mEmtileDataGridView(strState)

        ' euh and eui are the captions passed for btnEdit, and eul and eum are the captions passed
        ' for btnPrint.
        mSetCaptionForButton(btnEdit, euh, eui)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True

        mSetCaptionForButton(btnPrint, eul, eum)
        mSetIconButton(btnPrint, 2)

        ' The number is fetched for the form's mintMonth and mintYear, with mintType passed as a
        ' string. It is kept in strInnerExportNumber so IsValidData can check it again later.
        strInnerExportNumber = InnerExportBus.GetNewNumberInnerExport(mintMonth, mintYear, CStr(mintType))

        ' The sign is mstrSignInnerExportNumber with "PXNB" appended.
        txtSign.Text = mstrSignInnerExportNumber + "PXNB"
        ' The number is the voucher year followed by strInnerExportNumber, so year 2024 with strInnerExportNumber "0012" gives
        ' "20240012".
        txtNumber.Text = CDate(txtDat.Text).ToString("yyyy").Replace("-", String.Empty) + strInnerExportNumber

        mSetTextButtonForInnerExportControl()
        txtDat.Focus()
    End Sub

    Private Sub btnPrint_Click(ByVal e As System.Object, ByVal s As System.EventArgs) Handles btnPrint.Click
        PrintVoucher()
    End Sub

    Private Sub PrintVoucher()
        ' Opens frmPrintGeneral for voucher code "PNB" and signer "innerexport", keyed by mstrID
        ' and the voucher date. The new form becomes a child of this form's MDI parent.
        Dim _voucherCode As String
        Dim _frmPrintGeneral As frmPrintGeneral
        Dim signer As String = "innerexport"
        _voucherCode = "PNB"

        _frmPrintGeneral = New frmPrintGeneral(_voucherCode, mstrID, signer, CDate(txtDat.Text))
        _frmPrintGeneral.MdiParent = Me.ParentForm
        mShowForm(_frmPrintGeneral)
    End Sub

    ''' <summary>
    ''' Opens the customer list as a dialog, then reloads customers with mCustomerLoad once it
    ''' closes. Any exception goes to mShowException.
    ''' </summary>
    Private Sub btnCustomerList_Click(ByVal e As System.Object, ByVal s As System.EventArgs)
        Try
            Dim _menu As MenuEntity = MenuBus.GetItemByCommand(MCommandValue.CustomerList)
            Dim _frmCustomerList As New frmCustomerList(_menu.itemID)

            mShowFromDialog(_frmCustomerList)
            mCustomerLoad()
            txtObjectID.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When the key matches a customer, its name, address and tax code are copied in. The name
    ''' fills txtReceiver only when that box is empty, so a receiver the user typed is kept.
    ''' </summary>
    Private Sub FillCustomerInfo(ByVal _key As String)
        Dim _customerEntity As CustomerEntity = CustomerBus.GetItemByKey(_key)
        If _customerEntity IsNot Nothing Then
            txtObjectName.Text = _customerEntity.Name
            txtAddress.Text = _customerEntity.Address
            txtTaxCode.Text = _customerEntity.TaxCode
            If txtReceiver.Text = String.Empty Then txtReceiver.Text = _customerEntity.Name
        Else
            ' With no matching customer, the three boxes are unlocked and colored with
            ' mColorEnable so the details can be typed by hand.
            txtObjectName.ReadOnly = False
            txtAddress.ReadOnly = False
            txtTaxCode.ReadOnly = False

            txtObjectName.BackColor = mColorEnable
            txtAddress.BackColor = mColorEnable
            txtTaxCode.BackColor = mColorEnable
        End If
    End Sub

    Private Sub NextControl_KeyDown(ByVal e As System.Object, ByVal s As System.Windows.Forms.KeyEventArgs) Handles txtObjectID.KeyDown, txtObjectName.KeyDown, txtAddress.KeyDown, txtReceiver.KeyDown, txtContent.KeyDown, txtDocument.KeyDown
        ' Enter or Down moves forward through tab stops and Up moves back, wrapping at the ends.
        ' The key press is suppressed so Enter does not also reach the text box.
        If s.KeyCode = Keys.Enter Or s.KeyCode = Keys.Down Then
            s.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf s.KeyCode = Keys.Up Then
            s.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub SignerUnit_KeyDown(ByVal e As System.Object, ByVal s As System.Windows.Forms.KeyEventArgs) Handles txtSign.KeyDown
        ' Unlike the other boxes, Enter or Down here jumps straight to the detail grid without
        ' suppressing the key press.
        If s.KeyCode = Keys.Enter Or s.KeyCode = Keys.Down Then
            dgDetail.Focus()
        ElseIf s.KeyCode = Keys.Up Then
            s.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub VoucherDate_KeyDown(ByVal e As System.Object, ByVal s As System.Windows.Forms.KeyEventArgs) Handles txtDat.KeyDown
        If s.KeyCode = Keys.Enter Or s.KeyCode = Keys.Down Then
            dgDetail.Focus()
        ElseIf s.KeyCode = Keys.Up Then
            s.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub VoucherNumber_KeyDown(ByVal e As System.Object, ByVal s As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown
        If s.KeyCode = Keys.Enter Or s.KeyCode = Keys.Down Then
            s.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf s.KeyCode = Keys.Up Then
            s.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Function IsValidData() As Boolean
        ' mRefreshingGrid is True only while the grid refreshes, so pending cell state is pushed through
        ' before the rows are read.
        mRefreshingGrid = True
        dgDetail.Refresh()
        mRefreshingGrid = False

        Dim tableIsClosed As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
        If tableIsClosed IsNot Nothing Then
            If tableIsClosed.IsClosed Then
                mShowMessage(String.Empty, String.Empty, "Ng vĂ y " & tableIsClosed.Date.ToString("dd/MM/yyyy") & " ä ÷Ñc khoĂ sÄ", mStrCaptionMessage)
                Return False
            End If
        End If

        ' The month and year of the voucher date are compared with dtpMonth, and a mismatch asks
        ' the user to confirm. For example, a date of 15/03/2024 with dtpMonth in April 2024
        ' prompts, and answering No returns focus to the date.
        If CDate(txtDat.Text).Month <> dtpMonth.Value.Month Or CDate(txtDat.Text).Year <> dtpMonth.Value.Year Then
            If mShowMessage(mMsg00006, mstrCaptiontest, mMsg00017, mStrCaptionMessage) = DialogResult.No Then
                txtDat.Focus()
                Return False
            End If
        End If

        ' When no object ID is entered, chkReceiverContact is ticked as a side effect before the
        ' rows are checked.
        If txtObjectID.Text = String.Empty And Not chkReceiverContact.Checked Then chkReceiverContact.Checked = True
        If strState = EDIT Or strState = VIEW Then
            Dim _drster As DataRow
            ' The loop runs up to Count - 2, leaving out the trailing blank row added in edit
            ' mode. With 3 rows, only rows 0 and 1 are checked, and an empty table gives an upper
            ' bound of -2 so nothing runs.
            For i As Integer = 0 To mdtbInnerExportDetail.Rows.Count - 2
                _drster = mdtbInnerExportDetail.Rows(i)
                ' Appending String.Empty turns a DBNull cell into an empty string, so a null value
                ' and a blank one both count as missing.
                If _drster("Description") & String.Empty = String.Empty Then
                    mShowMessage("ThĂ´ng Bao", mMsg00001, "Chşa nhập tĂªn vŒt tư, hĂ ng hoĂ", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    ' A missing description puts the cursor in the product ID cell of the failing
                    ' row, while a missing unit goes to the product name cell.
                    dgDetail.CurrentCell = dgDetail.Rows(i).Cells(colProductID.Name)
                    Return False
                End If

                If _drster("UnitID") & String.Empty = String.Empty Then
                    mShowMessage("ThĂ´ng Bao", mMsg00001, "Chşa nhập ÷Ên vẴ tĂnh", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    dgDetail.CurrentCell = dgDetail.Rows(i).Cells(colProductName.Name)
                    Return False
                End If

                If _drster("Quantity") & String.Empty = String.Empty Then
                    mShowMessage("ThĂ´ng Bao", mMsg00001, "Chşa nhập số lư÷Ñng", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    dgDetail.CurrentCell = dgDetail.Rows(i).Cells(colQuantity.Name)
                    Return False
                End If
            Next
        End If

        ' In EDIT state, a number that already exists is reported and replaced by a fresh one,
        ' built the same way as in btnEdit_Click. The function then still returns True, now
        ' carrying the new number.
        If strState = EDIT Then
            If InnerExportBus.IsExistNumber(strInnerExportNumber, mintMonth, mintYear, CStr(mintType)) Then
                mShowMessage(mMsg00003, mMsg00016, "Số phiếu " + txtNumber.Text + " ThĂ´ng tin sß sśng trong hệ thống", mStrCaptionMessage)
                strInnerExportNumber = InnerExportBus.GetNewNumberInnerExport(mintMonth, mintYear, CStr(mintType))
                txtSign.Text = mstrSignInnerExportNumber + "PXNB"
                txtNumber.Text = CDate(txtDat.Text).ToString("yyyy").Replace("-", String.Empty) + strInnerExportNumber
            End If
        End If

        Return True
    End Function

End Class
