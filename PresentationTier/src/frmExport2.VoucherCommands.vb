' Runs the command buttons of a form that shows and edits export slips one at a time. It loads a
' slip into the header controls and the detail grid, steps through the list, and handles add,
' copy, edit, save, cancel and delete. The handlers share three pieces of state: the form-mode
' string, the position intIndex in arListObject, and strIDMaster, which LoadInfo sets to the key
' of the slip on screen. Each mode switch is followed by mSetFormMode and a caption swap on
' btnExit and btnEdit. As a result, btnEdit means edit in Normal mode and save otherwise, and
' btnExit means close or cancel. After a save, delete or cancel, the current slip is reloaded
' through LoadInfo and mSetStatusForButton recomputes the buttons.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Partial Public Class frmExport2
    Inherits System.Windows.Forms.Form

#Region "Private mothods"

    ''' <summary>
    ''' Current mode, compared in the handlers after ToUpper against the FormMode values; it decides
    ''' what btnEdit and btnExit do.
    ''' </summary>
    Dim strFormMode As String
    ''' <summary>
    ''' Number part of the slip on screen. LoadInfo fills it from the stored slip, and btnAdd_Click
    ''' fills it with the next number from ExportBus.
    ''' </summary>
    Dim strOldFormNumber As String
    ''' <summary>
    ''' Position of the displayed slip in arListObject. It is set to -1 once the list has been
    ''' emptied by deletes, and the reload calls are skipped while it is negative.
    ''' </summary>
    Dim intIndex As Integer
    ''' <summary>
    ''' The Old pairs hold the Normal-mode captions and icons, restored when leaving an editing
    ''' mode. The pairs without Old are applied while adding, copying or editing.
    ''' </summary>
    Dim strOldCaptionForButtonEdit As String
    Dim strOldIconForButtonEdit As String
    Dim strCaptionForButtonEdit As String
    Dim strIconForButtonEdit As String
    Dim strOldCaptionForButtonSave As String
    Dim strOldIconForButtonSave As String
    Dim strCaptionForButtonSave As String
    Dim strIconForButtonSave As String
    ''' <summary>
    ''' Export type key passed both to ExportTypeBus.GetItemByKey, for the name shown in the slip
    ''' number, and to ExportBus.GetNewNumberExport.
    ''' </summary>
    Dim intExportTypeID As Integer = 3
    ''' <summary>
    ''' Separator placed between the parts of an order's text in the order combo.
    ''' </summary>
    Dim strColon As String
    Dim strExportTypeSign As String
    ''' <summary>
    ''' Detail rows of the current slip, bound to dgDetail. LoadInfo assigns it, and mClearData and
    ''' btnAdd_Click empty it in place.
    ''' </summary>
    Dim dtbExportDetail As DataTable
    Dim dtmNow As Date

    ''' <summary>
    ''' Fills every header control from the slip with key ID and binds its details. It returns
    ''' quietly when the slip is not found or the detail table comes back as Nothing. In that second
    ''' case mSetCurrency and mSetName are not run.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim objExport As ExportEntity = ExportBus.GetItemByKey(ID)
            If objExport Is Nothing Then Return
            With objExport
                ' When the slip has an order, the order must be in cboOrder's list before
                ' SelectedValue can select it. An empty OrderID clears the selection instead.
                If .OrderID <> String.Empty Then
                    Dim objOrder As OrderEntity = OrderBus.GetItemByKey(.OrderID)

                    Dim arList As ArrayList = CType(cboOrder.DataSource, ArrayList)
                    Dim obj As New ObjectForComboBox
                    Dim isExist As Boolean = True
                    ' isExist stays True only when the order is not yet in the combo list. In that
                    ' case the order, when it can be found, is added so that SelectedValue can find it.
                    For Each obj In arList
                        If obj.ValueMember = .OrderID Then
                            isExist = False
                            Exit For
                        End If
                    Next
                    If isExist = True AndAlso objOrder IsNot Nothing Then
                        obj = New ObjectForComboBox
                        obj.ValueMember = objOrder.ID
                        obj.TextVN = objOrder.Sign & Chr(45) & objOrder.Number & strColon & objOrder.Date.ToString(SMmodule.SMmodule.mstrFormatShortDateVN) & strColon & objOrder.CustomerName
                        obj.TextEN = objOrder.Sign & Chr(45) & objOrder.Number & strColon & objOrder.Date.ToString(SMmodule.SMmodule.mstrFormatShortDateVN) & strColon & objOrder.CustomerName
                        arList.Add(obj)
                        ' Rebinds the combo to the grown list so the added order becomes
                        ' selectable.
                        mLoadComboBox(cboOrder, arList, "Value", "Text", strVniAndUnicode)
                    End If
                    cboOrder.SelectedValue = .OrderID & String.Empty
                Else
                    cboOrder.SelectedValue = String.Empty
                End If

                txtContent.Text = .Description
                txtReceiver.Text = .Receiver
                txtDocument.Text = .Doccument
                ' Shown number = type name, separator, optional sign plus separator, date with its
                ' Chr(47) characters removed, then Number. For example, an empty Sign drops the
                ' whole sign segment, leaving name, separator, date digits and number.
                txtNumber.Text = ExportTypeBus.GetItemByKey(intExportTypeID).Name & Chr(45) & IIf(.Sign & String.Empty = String.Empty, String.Empty, .Sign & Chr(45)) & .Date.ToString(SMmodule.SMmodule.mstrFormatShortDateVN).Replace(Chr(47), String.Empty) & .Number
                txtObjectID.Text = .CustomerID
                txtObjectName.Text = .CustomerName
                txtAddress.Text = .CustomerAddress
                txtTaxCode.Text = .CustomerTaxCode
                txtExtras.Text = mFormatNumber(.Extras, 0)
                txtReceivedAmount.Text = mFormatNumber(.ReceivedAmount, 0)
                txtEmployeeID.Text = .EmployeeID
                Dim objEmployee As EmployeeEntity = EmployeeBus.GetItemByKey(.EmployeeID)
                If objEmployee IsNot Nothing Then
                    txtEmployeeName.Text = objEmployee.Name
                Else
                    txtEmployeeName.Text = String.Empty
                End If
                If .Debt = True Then
                    chkReceipt.Checked = True
                Else
                    chkReceipt.Checked = False
                End If
                ' A due-day count of zero is shown as a blank box rather than 0.
                If .DueDayQuantity = 0 Then
                    txtDueDayQuantity.Text = String.Empty
                Else
                    txtDueDayQuantity.Text = mFormatNumber(.DueDayQuantity, 0)
                End If

                txtDat.Text = .Date.ToString(SMmodule.SMmodule.mstrFormatShortDateVN)
                strOldFormNumber = .Number
                ' strIDMaster is what btnSave_Click and btnDelete_Click act on, so it must always
                ' match the slip on screen.
                strIDMaster = .ID
                txtCustomerTel.Text = .customerTel
                txtDeliveryAddress.Text = .deliveryAddress

                If .StoreID <> String.Empty Then
                    lblStoreName_value.Text = StoreBus.GetItemByKey(.StoreID).Name
                End If

            End With

            ' Finds the loaded slip in the navigation list to set intIndex and refresh the buttons
            ' and mode. If the ID is not in the list, intIndex keeps its previous value.
            For Each obj As ExportEntity In arListObject
                If obj.ID = ID Then
                    intIndex = arListObject.IndexOf(obj)
                    mSetStatusForButton()
                    mSetFormMode(strFormMode)
                    Exit For
                End If
            Next

            dtbExportDetail = ExportDetailBus.ListByExportID(ID)
            If dtbExportDetail Is Nothing Then Return
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = dtbExportDetail
            dgDetail.Refresh()

            mSetCurrency()
            mSetName()

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub mGetData()
        Try

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the navigation and copy buttons from the list size and intIndex. Any non-empty
    ''' strHistory only turns navigation off. For example, with three slips and intIndex 2, btnPre
    ''' is on, btnNext is off and btnCopy is on.
    ''' </summary>
    Private Sub mSetStatusForButton()
        If strHistory <> String.Empty Then
            btnPre.Enabled = False
            btnNext.Enabled = False
        Else
            ' An empty list leaves nothing to browse or copy. In AddNew mode btnExit and btnEdit
            ' keep their cancel and save captions so the new slip can still be saved or dropped.
            If arListObject.Count = 0 Then
                btnPre.Enabled = False
                btnNext.Enabled = False
                If strFormMode = FormMode.AddNew Then
                    SMmodule.SMmodule.mSetCaptionForButton(btnExit, strCaptionForButtonEdit, strIconForButtonEdit)
                    SMmodule.SMmodule.mSetIconButton(btnExit, IconStyle.ListIcon)
                    btnExit.Enabled = True
                    SMmodule.SMmodule.mSetCaptionForButton(btnEdit, strCaptionForButtonSave, strIconForButtonSave)
                    SMmodule.SMmodule.mSetIconButton(btnEdit, IconStyle.ListIcon)
                    btnEdit.Enabled = True
                Else
                    btnExit.Enabled = False
                    btnExit.Enabled = False
                End If
                btnCopy.Enabled = False
                btnCopy.Enabled = False
                btnCopy.Enabled = False
                btnCopy.Enabled = False
                Return
            End If

            ' A single slip cannot be navigated. Only btnCopy stays available.
            If arListObject.Count = 1 Then
                btnPre.Enabled = False
                btnNext.Enabled = False
                btnCopy.Enabled = False
                btnCopy.Enabled = True
                Return
            End If

            ' First slip of several: only forward navigation applies, and btnCopy is left as it
            ' was.
            If intIndex = 0 Then
                btnPre.Enabled = False
                btnNext.Enabled = True
            ElseIf intIndex = arListObject.Count - 1 Then
                btnPre.Enabled = True
                btnNext.Enabled = False
                btnCopy.Enabled = False
                btnCopy.Enabled = True
            Else
                btnPre.Enabled = True
                btnNext.Enabled = True
                btnCopy.Enabled = False
                btnCopy.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the header controls to their defaults: today-style default date, default currency,
    ''' receipt box ticked, no order selected. It then empties the detail rows, which needs
    ''' dtbExportDetail to have been assigned by LoadInfo.
    ''' </summary>
    Private Sub mClearData()

        txtAddress.Text = String.Empty
        txtContent.Text = String.Empty
        txtReceiver.Text = String.Empty
        txtDocument.Text = String.Empty
        txtNumber.Text = String.Empty
        txtObjectName.Text = String.Empty
        txtObjectID.Text = String.Empty
        txtTaxCode.Text = String.Empty
        txtEmployeeID.Text = String.Empty
        txtEmployeeName.Text = String.Empty
        chkReceipt.Checked = True
        txtNumberStock.Text = String.Empty
        txtDueDayQuantity.Text = String.Empty
        cboOrder.SelectedIndex = -1

        txtDat.Text = CStr(mDefaultDate)
        txtCurrency.Text = mStrCurrencyDefault
        txtExchangeRate.Text = String.Empty
        txtReceivedAmount.Text = String.Empty
        txtContent.Text = String.Empty
        lblSumAmount_value.Text = String.Empty

        dtbExportDetail.Rows.Clear()

    End Sub

    'Add New Data
    Public Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Try
            strFormMode = FormMode.AddNew

            mClearData()

            If mStoreID <> String.Empty Then
                lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            End If

            ' With AllowUserToAddRows off, grid rows come only from this table, so the new slip
            ' starts with no detail lines.
            dtbExportDetail.Rows.Clear()

            With dgDetail
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(colProductID.Name).ReadOnly = False
                .Columns(colProductName.Name).ReadOnly = False
                .Columns(colQuantity.Name).ReadOnly = False
                .Columns(colProcessingTypeID.Name).ReadOnly = True
                .Columns(colCode.Name).ReadOnly = True
                colNote.ReadOnly = True
            End With

            ' The employee is looked up by the logged-in user ID. If none matches, the employee
            ' boxes stay blank from mClearData.
            Dim objEmployee As EmployeeEntity = EmployeeBus.GetItemByKey(mUserID)
            If objEmployee IsNot Nothing Then
                txtEmployeeID.Text = objEmployee.ID
                txtEmployeeName.Text = objEmployee.Name
            End If

            mSetFormMode(strFormMode)

            SMmodule.SMmodule.mSetCaptionForButton(btnExit, strCaptionForButtonEdit, strIconForButtonEdit)
            SMmodule.SMmodule.mSetIconButton(btnExit, IconStyle.ListIcon)
            btnExit.Enabled = True

            SMmodule.SMmodule.mSetCaptionForButton(btnEdit, strCaptionForButtonSave, strIconForButtonSave)
            SMmodule.SMmodule.mSetIconButton(btnEdit, IconStyle.ListIcon)

            Dim objExportType As ExportTypeEntity = ExportTypeBus.GetItemByKey(intExportTypeID)
            ' The next number comes from the public month and year fields and the user's store,
            ' not from the date in txtDat.
            strOldFormNumber = ExportBus.GetNewNumberExport(intExportTypeID, month, year, mStoreID)

            ' Built the same way as in LoadInfo, using the type's sign and the date parsed back
            ' from txtDat.
            txtNumber.Text = objExportType.Name & Chr(45) & IIf(strExportTypeSign = String.Empty, String.Empty, strExportTypeSign & Chr(45)) & CDate(txtDat.Text).ToString(SMmodule.SMmodule.mstrFormatShortDateVN).Replace(Chr(47), String.Empty) & strOldFormNumber

            dgDetail.Refresh()
            mSetFormat()
            txtDat.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    'Save Data
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Select Case strFormMode.ToUpper
                Case FormMode.Normal
                    ' A slip dated on a closed day cannot be edited. The date is parsed back from
                    ' txtDat.
                    Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
                    If objCloseDate Is Nothing = False Then
                        If objCloseDate.IsClosed = True Then
                            SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, strMessageDate & objCloseDate.Date.ToString(SMmodule.SMmodule.mstrFormatShortDateVN) & strMessageClosed, SMmodule.SMmodule.mStrCaptionMessage)
                            Return
                        End If
                    End If
                    ' Users whose ID does not start with admin, compared case-insensitively on the
                    ' first five characters, may only edit slips of their own store or slips with
                    ' no store.
                    If strIDMaster <> String.Empty And Not (Strings.Left(mUserID.ToLower, 5) = "admin") AndAlso (Not (ExportBus.GetItemByKey(strIDMaster).StoreID + String.Empty = mStoreID) And Not (ExportBus.GetItemByKey(strIDMaster).StoreID + String.Empty = String.Empty)) Then
                        SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, "Phiếu xuất này thuộc kho khác không thể co bỏ", SMmodule.SMmodule.mStrCaptionMessage)
                        Return
                    End If

                    ' These two checks only show a notice. Editing goes ahead even when a sale
                    ' return or receipt is linked.
                    If ExportBus.GetSaleReturnID(strIDMaster) <> String.Empty Then
                        SMmodule.SMmodule.mShowMessage(String.Empty, "Bỏ qua yêu cầu trả hàng", "Cần bỏ phiếu trả hàng", String.Empty)
                    End If

                    If ExportBus.GetReceiptID(strIDMaster) <> String.Empty Then
                        SMmodule.SMmodule.mShowMessage(String.Empty, "Bỏ qua yêu cầu trả hàng", "Cần bỏ phiếu thu tiền", String.Empty)
                    End If

                    With dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(colProductID.Name).ReadOnly = False
                        .Columns(colProductName.Name).ReadOnly = False
                        .Columns(colQuantity.Name).ReadOnly = False
                        .Columns(colProcessingTypeID.Name).ReadOnly = True
                        .Columns(colCode.Name).ReadOnly = True
                        colNote.ReadOnly = True
                    End With

                    ' Appends one blank row as the entry line for another product, since the grid
                    ' cannot add rows itself. An empty detail table gets no blank row.
                    If dtbExportDetail.Rows.Count > 0 Then
                        dtbExportDetail.Rows.Add(dtbExportDetail.NewRow)
                    End If

                    strFormMode = FormMode.Editting
                    mSetFormMode(strFormMode)

                    SMmodule.SMmodule.mSetCaptionForButton(btnExit, strCaptionForButtonEdit, strIconForButtonEdit)
                    SMmodule.SMmodule.mSetIconButton(btnExit, IconStyle.ListIcon)
                    SMmodule.SMmodule.mSetCaptionForButton(btnEdit, strCaptionForButtonSave, strIconForButtonSave)
                    SMmodule.SMmodule.mSetIconButton(btnEdit, IconStyle.ListIcon)

                    mSetName()

                    dgDetail.Focus()

                Case FormMode.Editting, FormMode.AddNew, FormMode.New_Existed
                    Try
                        ' The waiting form is shared through SMmodule and created on first use.
                        ' DoEvents lets it paint before the save blocks the thread.
                        If SMmodule.SMmodule.mFrmWaiting Is Nothing Then
                            SMmodule.SMmodule.mFrmWaiting = New frmWaiting
                            SMmodule.SMmodule.mFrmWaiting.Show()
                        Else
                            SMmodule.SMmodule.mFrmWaiting.Show()
                        End If
                        Application.DoEvents()

                        ' A failed validation leaves the form in its editing mode. Finally still
                        ' hides the waiting form.
                        If ValidateForm() = False Then Exit Try

                        mSaveNormal()

                        strFormMode = FormMode.Normal
                        mSetFormMode(strFormMode)

                        SMmodule.SMmodule.mSetCaptionForButton(btnExit, strOldCaptionForButtonEdit, strOldIconForButtonEdit)
                        SMmodule.SMmodule.mSetIconButton(btnExit, IconStyle.NormalIcon)
                        SMmodule.SMmodule.mSetCaptionForButton(btnEdit, strOldCaptionForButtonSave, strOldIconForButtonSave)
                        SMmodule.SMmodule.mSetIconButton(btnEdit, IconStyle.NormalIcon)

                        mSetStatusForButton()
                        ' Reloads from the store so the screen shows what was saved, including the
                        ' saved number and details.
                        LoadInfo(strIDMaster)
                        Application.DoEvents()
                    Catch ex As Exception
                        mShowException(ex)
                    Finally
                        If SMmodule.SMmodule.mFrmWaiting IsNot Nothing Then
                            SMmodule.SMmodule.mFrmWaiting.Hide()
                        End If
                    End Try

            End Select

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only acts in Normal mode. It keeps the loaded slip's data on screen and switches to
    ''' New_Existed, so the next click on btnEdit saves it through the same path as a new or edited
    ''' slip.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try
            Select Case strFormMode.ToUpper
                Case FormMode.Normal
                    strFormMode = FormMode.New_Existed
                    mSetFormMode(strFormMode)

                    SMmodule.SMmodule.mSetCaptionForButton(btnExit, strCaptionForButtonEdit, strIconForButtonEdit)
                    SMmodule.SMmodule.mSetIconButton(btnExit, IconStyle.ListIcon)
                    btnExit.Enabled = True

                    SMmodule.SMmodule.mSetCaptionForButton(btnEdit, strCaptionForButtonSave, strIconForButtonSave)
                    SMmodule.SMmodule.mSetIconButton(btnEdit, IconStyle.ListIcon)

                    mSetName()

                    dgDetail.Focus()
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    'Delete Data
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' The same closed-day check as for editing. Unlike editing, the store check below has
            ' no exemption for admin users.
            Dim objCloseDate As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
            If objCloseDate IsNot Nothing AndAlso objCloseDate.IsClosed Then
                SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, strMessageDate & objCloseDate.Date.ToString(SMmodule.SMmodule.mstrFormatShortDateVN) & strMessageClosed, SMmodule.SMmodule.mStrCaptionMessage)
                Return
            End If
            If strIDMaster <> String.Empty AndAlso (Not (ExportBus.GetItemByKey(strIDMaster).StoreID + String.Empty = mStoreID) And Not (ExportBus.GetItemByKey(strIDMaster).StoreID + String.Empty = String.Empty)) Then
                SMmodule.SMmodule.mShowMessage(String.Empty, String.Empty, "Phiếu xuất này thuộc kho khác không thể xóa", SMmodule.SMmodule.mStrCaptionMessage)
                Return
            End If

            ' A slip with a sale return cannot be deleted until the return is removed. The
            ' return's sign and number are quoted in the message.
            If ExportBus.GetSaleReturnID(strIDMaster) <> String.Empty Then
                Dim objSaleReturn As SaleReturnEntity = SaleReturnBus.GetItemByKey(ExportBus.GetSaleReturnID(strIDMaster))
                SMmodule.SMmodule.mShowMessage(String.Empty, "Không thể xóa phiếu xuất", "Phiếu xuất đã có phiếu trả hàng " & objSaleReturn.Sign & Chr(45) & objSaleReturn.Number & ", cần bỏ phiếu trả hàng trước", String.Empty)
                Return
            End If

            If SMmodule.SMmodule.mShowMessage("YesNo", SMmodule.SMmodule.mCONST_YESNO, "Bạn có muốn xóa phiếu xuất số " & txtNumber.Text, SMmodule.SMmodule.mStrCaptionMessage) = DialogResult.Yes Then
                ' Deletion is done by setting the slip's status to 0, not by removing the record.
                ' The slip is then dropped from the navigation list.
                ExportBus.UpdateStatus(strIDMaster, 0)
                arListObject.RemoveAt(intIndex)
                ' Moves to the previous slip, or keeps index 0 so the next one takes its place.
                ' For example, deleting index 2 of three loads the new index 1, and deleting index
                ' 0 loads the slip that moved into position 0.
                If arListObject.Count > 0 Then
                    If intIndex > 0 Then
                        intIndex -= 1
                    Else
                        intIndex = 0
                    End If
                Else
                    intIndex = -1
                    mClearData()
                End If
                If intIndex >= 0 Then
                    LoadInfo(CType(arListObject.Item(intIndex), ExportEntity).ID)
                End If
                mSetStatusForButton()
            End If

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Handles btnExit. In Normal mode it closes the form. In any editing mode it cancels,
    ''' discarding unsaved changes by clearing the form and reloading the slip at intIndex, or
    ''' leaving the form blank when intIndex is negative.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case strFormMode.ToUpper
            Case FormMode.Normal
                Close()

            Case FormMode.Editting, FormMode.AddNew, FormMode.New_Existed
                strFormMode = FormMode.Normal

                mSetFormMode(strFormMode)

                SMmodule.SMmodule.mSetCaptionForButton(btnExit, strOldCaptionForButtonEdit, strOldIconForButtonEdit)
                SMmodule.SMmodule.mSetIconButton(btnExit, IconStyle.NormalIcon)

                SMmodule.SMmodule.mSetCaptionForButton(btnEdit, strOldCaptionForButtonSave, strOldIconForButtonSave)
                SMmodule.SMmodule.mSetIconButton(btnEdit, IconStyle.NormalIcon)

                mClearData()
                If intIndex >= 0 Then
                    LoadInfo(CType(arListObject.Item(intIndex), ExportEntity).ID)
                End If
                mSetStatusForButton()
        End Select
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        ' The bounds checks keep intIndex inside arListObject. The buttons are refreshed even when
        ' no move happens.
        If intIndex > 0 Then
            intIndex -= 1
            LoadInfo(CType(arListObject.Item(intIndex), ExportEntity).ID)
        End If

        mSetStatusForButton()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If intIndex < arListObject.Count - 1 Then
            intIndex += 1
            LoadInfo(CType(arListObject.Item(intIndex), ExportEntity).ID)
        End If

        mSetStatusForButton()
    End Sub

#End Region

End Class
