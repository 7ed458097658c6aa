' Drives the export voucher form's command buttons: loading a stored voucher into the header
' fields and detail grid, starting a new voucher, switching between viewing and data entry,
' saving, cancelling and deleting. mStrStatus holds the current mode. The Add, OK and Cancel
' handlers change it and then call DisabledAllButton so the toolbar follows the mode. mIntRowIndex
' records where the shown voucher sits in arListObject; LoadInfo and btnDelete_Click set it, and
' SetEnabledForButtonPrev reads it to enable Previous and Next. After a save or a delete, LoadInfo
' is called again so the form shows the stored data.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Imports DataAccessTier

Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current form mode. The click handlers upper-case it and compare it with fixed codes, and
    ''' DisabledAllButton receives it to decide which buttons are usable.
    ''' </summary>
    Private mStrStatus As String
    Private mStrNumber As String
    ''' <summary>
    ''' Position of the shown voucher in arListObject. LoadInfo sets it by matching IDs,
    ''' btnDelete_Click moves it back one place, and it becomes -1 when the list empties.
    ''' </summary>
    Private mIntRowIndex As Integer
    ''' <summary>
    ''' The "Picture" caption and tooltip pairs are put on btnEdit and btnExit when the form returns
    ''' to viewing after a save. The plain pairs are used while a voucher is being added or edited.
    ''' </summary>
    Private mStrCaptionEditPicture As String
    Private mStrTooltipEditPicture As String
    Private mStrCaptionEdit As String
    Private mStrTooltipEdit As String
    Private mStrCaptionOrderPicture As String
    Private mStrTooltipOrderPicture As String
    Private mStrCaptionOrder As String
    Private mStrTooltipOrder As String
    ''' <summary>
    ''' Export type key used to look up the type name for the displayed number and to generate new
    ''' numbers; starts at 1.
    ''' </summary>
    Private mIntExportTypeID As Integer = 1
    ''' <summary>
    ''' Placed between the sign-and-number, the date and the customer name when an order's combo
    ''' text is built.
    ''' </summary>
    Private mStrItemSeparator As String
    ''' <summary>
    ''' Store sign inserted into a new voucher's displayed number; btnAdd_Click sets it.
    ''' </summary>
    Private mStrSign As String
    ''' <summary>
    ''' Detail rows bound to dgDetail. LoadInfo replaces the table, ClearText and btnAdd_Click empty
    ''' it, and entering edit mode appends a blank row.
    ''' </summary>
    Private mdtDetail As DataTable
    Private mCurrentDate As Date

    ''' <summary>
    ''' Fills the form from the voucher with key ID and returns quietly if no voucher is found.
    ''' Header fields come first, then the voucher's position in arListObject and the navigation
    ''' buttons, then the detail grid and its read-only state. Any exception is shown through
    ''' mShowException, and the remaining steps are skipped.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Try
            Dim objExportEntity As ExportEntity = ExportBus.GetItemByKey(ID)
            If objExportEntity Is Nothing Then Return

            With objExportEntity
                ' An order that is not yet in cboOrder's list is appended and the combo is
                ' rebound, so setting SelectedValue below can match it.
                If .OrderID <> String.Empty Then
                    Dim objOrderEntity As OrderEntity = OrderBus.GetItemByKey(.OrderID)
                    Dim alCombo As ArrayList = DirectCast(cboOrder.DataSource, ArrayList)
                    Dim objCombo As New ObjectForComboBox
                    'Tồn tại đơn hàng trong combo chưa, nếu chưa tồn tại thì thêm vào
                    Dim blnInsert As Boolean = True
                    ' Stops at the first item whose ValueMember equals the voucher's order ID;
                    ' blnInsert stays True only when no item matches.
                    For Each objCombo In alCombo
                        If objCombo.ValueMember = .OrderID Then
                            blnInsert = False
                            Exit For
                        End If
                    Next
                    If blnInsert Then
                        objCombo = New ObjectForComboBox
                        objCombo.ValueMember = objOrderEntity.ID
                        ' The Vietnamese and English texts are built the same way: sign,
                        ' separator, number, date, customer name.
                        objCombo.TextVN = objOrderEntity.Sign & g.ax(736421853) & objOrderEntity.Number & mStrItemSeparator & objOrderEntity.Date.ToString(g.ax(736422815)) & mStrItemSeparator & objOrderEntity.CustomerName
                        objCombo.TextEN = objOrderEntity.Sign & g.ax(736421853) & objOrderEntity.Number & mStrItemSeparator & objOrderEntity.Date.ToString(g.ax(736422815)) & mStrItemSeparator & objOrderEntity.CustomerName
                        alCombo.Add(objCombo)
                        mLoadComboBox(cboOrder, alCombo, g.ax(736420035), g.ax(736424710), g.ax(736424947))
                    End If
                    cboOrder.SelectedValue = .OrderID & String.Empty
                Else
                    cboOrder.SelectedValue = String.Empty
                End If

                txtContent.Text = .Description
                txtReceiver.Text = .Receiver

                txtDocument.Text = .Doccument
                ' Shown number is the type name, a separator, then the sign and a separator only
                ' when Sign is non-empty (Nothing & String.Empty also counts as empty), then the
                ' formatted date with some characters removed, then the number.
                txtNumber.Text = ExportTypeBus.GetItemByKey(mIntExportTypeID).Name & g.ax(736421853) & _
                    IIf(.Sign & String.Empty = String.Empty, String.Empty, .Sign & g.ax(736421853)) & .Date.ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & .Number
                txtObjectID.Text = .CustomerID
                txtObjectName.Text = .CustomerName
                txtAddress.Text = .CustomerAddress
                txtTaxCode.Text = .CustomerTaxCode

                txtExtras.Text = mFormatNumber(.Extras, 0)
                txtReceivedAmount.Text = mFormatNumber(.ReceivedAmount, 0)
                txtEmployeeID.Text = .EmployeeID
                txtDiscountAmount.Text = mFormatNumber(.DiscountAmount, 0)
                txtDiscountRate.Text = mFormatNumber(.DiscountRate, 0)
                chkIsSaleKg.Checked = .isSaleKg

                'Tìm xem có User hay không
                Dim objEmployeeEntity As EmployeeEntity = EmployeeBus.GetItemByKey(.EmployeeID)
                If objEmployeeEntity IsNot Nothing Then
                    txtEmployeeName.Text = objEmployeeEntity.Name
                Else
                    txtEmployeeName.Text = String.Empty
                End If

                ' chkReceipt simply mirrors the voucher's Debt flag.
                If .Debt Then
                    chkReceipt.Checked = True
                Else
                    chkReceipt.Checked = False
                End If


                ' A due-day count of zero is shown as a blank box rather than as 0.
                If .DueDayQuantity = 0 Then
                    txtDueDayQuantity.Text = String.Empty
                Else
                    txtDueDayQuantity.Text = mFormatNumber(.DueDayQuantity, 0)
                End If

                txtDat.Text = .Date.ToString(g.ax(736422815))
                ' mStrNumber and strIDMaster keep the loaded voucher's identity for the later
                ' edit, save and delete checks.
                mStrNumber = .Number

                strIDMaster = .ID
                txtCustomerTel.Text = .customerTel
                txtDeliveryAddress.Text = .deliveryAddress

                ' With no StoreID, lblStoreName_value is not touched and keeps whatever it showed
                ' before.
                If .StoreID <> String.Empty Then
                    lblStoreName_value.Text = StoreBus.GetItemByKey(.StoreID).Name
                End If
            End With

            'Đi đến phiếu xuất ở vị trí mIntRowIndex
            For Each itemExport As ExportEntity In arListObject
                If itemExport.ID = ID Then
                    mIntRowIndex = arListObject.IndexOf(itemExport)
                    SetEnabledForButtonPrev()
                    DisabledAllButton(mStrStatus)
                    Exit For
                End If
            Next

            ' If no detail table comes back, the method returns before binding, so the grid keeps
            ' its earlier data and read-only setup.
            mdtDetail = ExportDetailBus.ListByExportID(ID)
            If mdtDetail Is Nothing Then Return
            ' Column generation is turned off so only the designer's columns show, bound by their
            ' own property names.
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mdtDetail
            dgDetail.Refresh()
            'Xủ lý xem được đời chỉnh sủa hay chỉ đọc
            SetReadOnlyGrid()
            DisabledOtherDetail()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
    Private Sub SetDataForExcelFile()
        Try

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enables Previous and Next from mIntRowIndex and arListObject.Count. Example with Count = 5:
    ''' index 0 gives Pre off and Next on, index 4 gives Pre on and Next off, and index 2 turns both
    ''' on; Count = 1 turns both off. When strHistory is non-empty, only btnPre is disabled and the
    ''' method ends at once.
    ''' </summary>
    Private Sub SetEnabledForButtonPrev()
        If strHistory <> String.Empty Then
            btnPre.Enabled = False
            btnPre.Enabled = False
            Exit Sub
        End If

        ' With an empty list, Delete, Next and Edit Code are disabled. In the mode that
        ' btnAdd_Click assigns, btnEdit and btnExit keep their entry captions so the new voucher
        ' can still be finished; in any other mode, Edit and Add Detail are disabled.
        If arListObject.Count = 0 Then
            btnPre.Enabled = False
            btnPre.Enabled = False
            If mStrStatus = g.ax(736421666) Then
                mSetCaptionForButton(btnEdit, mStrCaptionEdit, mStrTooltipEdit)
                mSetIconButton(btnEdit, 2)
                btnEdit.Enabled = True
                mSetCaptionForButton(btnExit, mStrCaptionOrder, mStrTooltipOrder)
                mSetIconButton(btnExit, 2)
                btnExit.Enabled = True
            Else
                btnEdit.Enabled = False
                btnAddDetail1.Enabled = False
            End If
            btnDelete.Enabled = False
            btnNext.Enabled = False
            btnNext.Enabled = False
            btnEditCode.Enabled = False
        Else
            If arListObject.Count = 1 Then
                btnPre.Enabled = False
                btnPre.Enabled = False
                btnNext.Enabled = False
                btnNext.Enabled = False
            Else
                If mIntRowIndex = 0 Then
                    btnPre.Enabled = False
                    btnNext.Enabled = True
                ElseIf mIntRowIndex = arListObject.Count - 1 Then
                    btnPre.Enabled = True
                    btnPre.Enabled = True
                    btnNext.Enabled = False
                    btnNext.Enabled = False
                Else
                    btnPre.Enabled = True
                    btnPre.Enabled = True
                    btnNext.Enabled = True
                    btnNext.Enabled = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the header fields for a new voucher: chkReceipt is checked, the order combo has no
    ''' selection, and the detail rows are removed. mdtDetail must already hold a table when this
    ''' runs.
    ''' </summary>
    Private Sub ClearText()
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
        txtDeliveryAddress.Text = String.Empty
        txtCustomerTel.Text = String.Empty
        chkReceipt.Checked = True
        txtVAT.Text = String.Empty
        txtDueDayQuantity.Text = String.Empty
        cboOrder.SelectedIndex = -1
        ' mCurrentDate is converted to text here; btnAdd_Click later parses it back with CDate to
        ' build the displayed number.
        txtDat.Text = mCurrentDate
        txtLC.Text = g.ax(736420043)
        txtContract.Text = String.Empty
        txtReceivedAmount.Text = String.Empty
        txtEspeceID.Text = String.Empty
        txtBanking.Text = String.Empty
        txtDiscountAmount.Text = String.Empty
        txtDiscountRate.Text = String.Empty
        mdtDetail.Rows.Clear()
        chkIsSaleKg.Checked = False
    End Sub

    ''' <summary>
    ''' Puts the form into add mode. It clears the fields, sets the store label and sign, opens the
    ''' grid for input, defaults the employee, gets a new number and shows the composed number.
    ''' mStrStatus is set first, so the DisabledAllButton call below sees the add mode.
    ''' </summary>
    Public Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            mStrStatus = g.ax(736421666)
            ClearText()
            ' If mStoreID is empty, both lblStoreName_value and mStrSign keep their previous values.
            If mStoreID <> String.Empty Then
                'Load Store
                lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
                ' The store's sign is used only when a particular config value matches a fixed
                ' code. Otherwise mStrSign is empty and the shown number has no sign segment.
                If ConfigBus.GetItemByKey(g.ax(736421691)).Value & String.Empty = g.ax(736422086) Then
                    mStrSign = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
                Else
                    mStrSign = String.Empty
                End If
            End If

            mdtDetail.Rows.Clear()

            'Sắp xếp lưới
            With dgDetail
                ' Quantity, unit price and discount percent are editable. Amount, total and VAT
                ' amount stay read-only because they are derived from those columns.
                .ReadOnly = False
                .AllowUserToAddRows = False
                .Columns(colQuantity.Name).ReadOnly = False
                .Columns(colUnitPrice.Name).ReadOnly = False
                .Columns(colDiscountPercent.Name).ReadOnly = False
                .Columns(colAmount.Name).ReadOnly = True
                .Columns(colTotal.Name).ReadOnly = True
                dgrColumnVATAmmount.ReadOnly = True
            End With

            'Tìm nhân viên để thêm mặc định tên và Mã nhân viên vào
            Dim objEmployeeEntity As EmployeeEntity = EmployeeBus.GetItemByKey(mUserID)
            If objEmployeeEntity IsNot Nothing Then
                txtEmployeeID.Text = objEmployeeEntity.ID
                txtEmployeeName.Text = objEmployeeEntity.Name
            End If

            DisabledAllButton(mStrStatus)

            ' btnEdit and btnExit take the captions used during data entry. Only btnEdit is
            ' explicitly enabled here.
            mSetCaptionForButton(btnEdit, mStrCaptionEdit, mStrTooltipEdit)
            mSetIconButton(btnEdit, 2)
            btnEdit.Enabled = True
            mSetCaptionForButton(btnExit, mStrCaptionOrder, mStrTooltipOrder)
            mSetIconButton(btnExit, 2)

            Dim objExportTypeEntity As ExportTypeEntity = ExportTypeBus.GetItemByKey(mIntExportTypeID)
            ' The number comes from the public month and year fields, not from txtDat, so
            ' those fields must be set before Add is clicked.
            mStrNumber = ExportBus.GetNewNumberExport(mIntExportTypeID, month, year, mStoreID)
            ' ClearText set txtDat to mCurrentDate, so the label shows that date.
            txtNumber.Text = objExportTypeEntity.Name & g.ax(736421853) & IIf(mStrSign = String.Empty, String.Empty, mStrSign & g.ax(736421853)) & CDate(txtDat.Text).ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & mStrNumber
            dgDetail.Refresh()
            ' Text boxes are enabled before focus moves to the date, because a disabled control
            ' cannot take focus.
            SetEnabledForTextBox()
            txtDat.Focus()
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' btnEdit's handler; what it does depends on mStrStatus. In the viewing mode that a successful
    ''' save sets, it checks that the voucher may be edited, opens the grid and switches to edit
    ''' mode. In the three entry modes, it validates and saves, then returns to viewing.
    ''' </summary>
    Private Sub mOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Select Case mStrStatus.ToUpper
                Case g.ax(736423642) 'Nhấn vào nút Edit
                    ' -Kiểm tra ngày hợp lệ không

                    Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
                    If objCloseDateEntity IsNot Nothing Then
                        If objCloseDateEntity.IsClosed Then
                            mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objCloseDateEntity.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                            Exit Sub
                        End If
                    End If
                    ' Editing is refused only when a voucher is loaded, the lower-cased user ID
                    ' does not start with a fixed five-character prefix, and the voucher has a
                    ' store that differs from mStoreID. Vouchers with an empty store pass. Because
                    ' the left pair is joined by AndAlso, the two lookups run only when the first
                    ' two tests hold.
                    If strIDMaster <> String.Empty And Strings.Left(mUserID.ToLower, 5) <> g.ax(736408253) AndAlso (ExportBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> mStoreID And ExportBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> String.Empty) Then
                        mShowMessage(String.Empty, String.Empty, g.ax(736421458), mStrCaptionMessage)
                        Exit Sub
                    End If
                    ' A linked sale return or receipt only triggers a warning; editing still goes
                    ' ahead.
                    If ExportBus.GetSaleReturnID(strIDMaster) <> String.Empty Then
                        mShowMessage(String.Empty, g.ax(736419948), g.ax(736408233), String.Empty)
                    End If
                    If ExportBus.GetReceiptID(strIDMaster) <> String.Empty Then
                        mShowMessage(String.Empty, g.ax(736419948), g.ax(736398646), String.Empty)
                    End If
                    With dgDetail
                        .ReadOnly = False
                        .AllowUserToAddRows = False
                        .Columns(colQuantity.Name).ReadOnly = False
                        .Columns(colUnitPrice.Name).ReadOnly = False
                        .Columns(colDiscountPercent.Name).ReadOnly = False
                        .Columns(colAmount.Name).ReadOnly = True
                        .Columns(colTotal.Name).ReadOnly = True
                        dgrColumnVATAmmount.ReadOnly = True
                    End With
                    ' AllowUserToAddRows is off, so this blank row is how a new detail line is
                    ' entered. A voucher with no details gets no blank row.
                    If mdtDetail.Rows.Count > 0 Then
                        mdtDetail.Rows.Add(mdtDetail.NewRow) 'Thêm dòng Empty
                    End If

                    mStrStatus = g.ax(736421660)
                    DisabledAllButton(mStrStatus)

                    mSetCaptionForButton(btnEdit, mStrCaptionEdit, mStrTooltipEdit)
                    mSetIconButton(btnEdit, 2)
                    mSetCaptionForButton(btnExit, mStrCaptionOrder, mStrTooltipOrder)
                    mSetIconButton(btnExit, 2)
                    DisabledOtherDetail()
                    dgDetail.Focus()

                Case g.ax(736421660), g.ax(736421666), g.ax(736408270) ' Nhấn vào nút Add
                    'Kiểm tra toàn bộ dữ liệu nhập
                    Try
                        ' The waiting window is created once and then reused. The Finally block
                        ' hides it on every path, including the Exit Sub taken when validation
                        ' fails.
                        If mFrmWaiting Is Nothing Then
                            mFrmWaiting = New frmWaiting
                            mFrmWaiting.Show()
                        Else
                            mFrmWaiting.Show()
                        End If
                        ' Lets the waiting window paint before validation and saving block the UI
                        ' thread.
                        Application.DoEvents()
                        ' When validation fails, the mode is unchanged, so the form stays in data
                        ' entry.
                        If Not ValidateData() Then Exit Sub
                        AddItem()

                        ' After saving, the form returns to viewing mode with the picture captions
                        ' and refreshes navigation. It then reloads the voucher through
                        ' strIDMaster so the fields show what was stored.
                        mStrStatus = g.ax(736423642)
                        DisabledAllButton(mStrStatus)
                        mSetCaptionForButton(btnEdit, mStrCaptionEditPicture, mStrTooltipEditPicture)
                        mSetIconButton(btnEdit, 1)
                        mSetCaptionForButton(btnExit, mStrCaptionOrderPicture, mStrTooltipOrderPicture)
                        mSetIconButton(btnExit, 1)
                        SetEnabledForButtonPrev()
                        LoadInfo(strIDMaster)
                        Application.DoEvents()

                    Catch ex As Exception
                        mShowException(ex)

                    Finally
                        'Close Waiting
                        If mFrmWaiting IsNot Nothing Then
                            mFrmWaiting.Hide()
                        End If
                    End Try
            End Select

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' btnExit's handler acts only in viewing mode and does nothing in any other mode. It moves to
    ''' a third mode, which mOk_Click treats as a save mode, and sets the entry captions with
    ''' btnEdit enabled.
    ''' </summary>
    Private Sub mCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            Select Case mStrStatus.ToUpper
                Case g.ax(736423642) 'Nhấn vào nút Edit
                    mStrStatus = g.ax(736408270)
                    DisabledAllButton(mStrStatus)

                    mSetCaptionForButton(btnEdit, mStrCaptionEdit, mStrTooltipEdit)
                    mSetIconButton(btnEdit, 2)
                    btnEdit.Enabled = True
                    mSetCaptionForButton(btnExit, mStrCaptionOrder, mStrTooltipOrder)
                    mSetIconButton(btnExit, 2)

                    DisabledOtherDetail()
                    dgDetail.Focus()
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by setting the voucher's status to 0, not by removing the record. It first applies
    ''' the same closed-date check as editing and a store check that has no user-prefix exemption.
    ''' It refuses outright when a sale return is linked and shows that return's sign and number.
    ''' The user must confirm before anything changes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            'Kiểm tra ngày đó chốt hay chưa
            Dim objCloseDateEntity As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
            If objCloseDateEntity IsNot Nothing Then
                If objCloseDateEntity.IsClosed Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421817) & objCloseDateEntity.Date.ToString(g.ax(736422815)) & g.ax(736421813), mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            '----Kiểm tra xem có được sửa hay không-----------
            If strIDMaster <> String.Empty Then
                ' Blocked only when the stored voucher has a non-empty store that differs from
                ' mStoreID.
                If ExportBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> mStoreID _
                    And ExportBus.GetItemByKey(strIDMaster).StoreID & String.Empty <> String.Empty Then
                    mShowMessage(String.Empty, String.Empty, g.ax(736421595), mStrCaptionMessage)
                    Exit Sub
                End If
            End If
            If ExportBus.GetSaleReturnID(strIDMaster) <> String.Empty Then
                Dim objSaleReturnEntity As SaleReturnEntity = SaleReturnBus.GetItemByKey(ExportBus.GetSaleReturnID(strIDMaster))
                mShowMessage(String.Empty, g.ax(736425962), g.ax(736398781) & objSaleReturnEntity.Sign & g.ax(736421853) & objSaleReturnEntity.Number & g.ax(736398412), String.Empty)
                Exit Sub
            End If
            If mShowMessage(g.ax(736425201), g.ax(736420190), g.ax(736398357) & txtNumber.Text, mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
                'Thao tac xoa
                ExportBus.UpdateStatus(strIDMaster, 0) 'Gắn trạng thái của Phiếu xuất = 0
                ' Example with three vouchers: deleting index 2 loads index 1. Deleting index 0
                ' keeps index 0, which now holds the former second voucher. Deleting the last one
                ' sets -1, clears the form and loads nothing.
                arListObject.RemoveAt(mIntRowIndex) 'Xóa khỏi collect
                If arListObject.Count > 0 Then
                    'Giảm chỉ số lưu vị trí hiện tại đang hiển thị trên form
                    If mIntRowIndex > 0 Then
                        mIntRowIndex = mIntRowIndex - 1
                    Else
                        mIntRowIndex = 0
                    End If
                Else
                    mIntRowIndex = -1
                    ClearText()
                End If
                If mIntRowIndex >= 0 Then
                    LoadInfo(DirectCast(arListObject(mIntRowIndex), ExportEntity).ID)
                End If
                ' Runs after the reload, so the buttons match the shortened list; an empty list
                ' takes the empty-list branch.
                SetEnabledForButtonPrev()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

End Class
