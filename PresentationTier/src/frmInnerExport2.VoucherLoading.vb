' Switches the inner-export voucher screen between view, add and edit modes, and loads one voucher
' with its detail grids into the form. mSetAction sets read-only flags, colours and buttons for
' the requested action, then applies three overrides in turn: a pending history state, a closed
' accounting month for the date in dtpMonth, and hidden price columns for the current user.
' LoadInfo fetches a voucher by ID and makes sure its order is listed in cboOrder. It then fills
' the header fields, finds the voucher in mListInnerExport to set mCurIndex and reapply the mode,
' binds both detail tables and derives mImportPrice. mList, mLoadCboVendor and mLoadCboEmployee
' supply the voucher list and the lookup sources for the ID text boxes.
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Imports UserCtr

Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

#Region "CONST"
    ''' <summary>
    ''' Current screen mode; mSetAction is called with this value, and LoadInfo passes it back in
    ''' after locating a voucher.
    ''' </summary>
    Private mAction As String = gConstAction.None
    Private mNumber As String
    Private mInnerExportID As String

    ''' <summary>
    ''' Position of the loaded voucher inside mListInnerExport; LoadInfo sets it only when the ID is
    ''' found in that list.
    ''' </summary>
    Private mCurIndex As Integer
    ''' <summary>
    ''' mYear and mMonth, together with mBandID, choose which vouchers mList returns.
    ''' </summary>
    Private mYear As Integer
    Private mMonth As Integer
    Private mListInnerExport As ArrayList
    Private mBandID As Integer
    ''' <summary>
    ''' Separator put between an ID and its name in lookup text, and between the parts of an order's
    ''' display text.
    ''' </summary>
    Private mKeyLabel As String
    ''' <summary>
    ''' Detail rows of the loaded voucher, bound to dgDetail; replaced on every LoadInfo call.
    ''' </summary>
    Private mDtbDetail As DataTable
    ''' <summary>
    ''' Import detail rows bound to dgImportDetail, loaded only when mDtbDetail was found.
    ''' </summary>
    Private mDtbInnerExportImportDetail As DataTable
    ''' <summary>
    ''' Passed on to mSetButtonContainerEnableChanged to set the buttons of panDetail after each
    ''' mode change.
    ''' </summary>
    Private mTabFocus As String
    ''' <summary>
    ''' Unit import price taken from the first detail row with a nonzero import price; it is not
    ''' reset when another voucher loads.
    ''' </summary>
    Private mImportPrice As Double

#End Region

#Region "Private Method"

    ''' <summary>
    ''' Applies the mode in e. The match ignores case because both sides are upper-cased. Any value
    ''' other than None, Add or Edit leaves the field settings as they were, but the panel, history,
    ''' closed-month and price rules below still run.
    ''' </summary>
    Private Sub mSetAction(ByVal e As String)
        Dim objUser As UserEntity
        Select Case e.ToUpper
            Case gConstAction.None.ToUpper
                Me.txtAddress.ReadOnly = True
                Me.txtContent.ReadOnly = True
                Me.txtReceiver.ReadOnly = True
                Me.txtDocument.ReadOnly = True
                Me.txtNumber.ReadOnly = True
                Me.txtObjectName.ReadOnly = True
                Me.txtObjectID.ReadOnly = True
                Me.txtTaxCode.ReadOnly = True
                Me.txtDat.ReadOnly = True
                Me.txtEmployeeID.ReadOnly = True
                Me.txtEmployeeName.ReadOnly = True
                Me.txtNumber.ReadOnly = True
                Me.txtExtras.ReadOnly = True
                Me.txtDueDayQuantity.ReadOnly = True
                '------------------------------------------------
                With Me.dgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                '------------------------------------------------
                With Me.dgImportDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                '------------------------------------------------
                Me.dtpMonth.Enabled = True
                Me.chkReceipt.Enabled = False
                Me.cboOrder.Enabled = False
                Me.btnAddDetail1.Enabled = False
                '================================================
                Me.txtAddress.BackColor = mColorDisable
                Me.txtContent.BackColor = mColorDisable
                Me.txtReceiver.BackColor = mColorDisable
                Me.txtDocument.BackColor = mColorDisable
                Me.txtNumber.BackColor = mColorDisable
                Me.txtObjectID.BackColor = mColorDisable
                Me.txtObjectName.BackColor = mColorDisable
                Me.txtDat.BackColor = mColorDisable
                Me.txtTaxCode.BackColor = mColorDisable
                Me.txtEmployeeID.BackColor = mColorDisable
                Me.txtEmployeeName.BackColor = mColorDisable
                Me.txtNumber.BackColor = mColorDisable
                Me.txtExtras.BackColor = mColorDisable
                Me.txtDueDayQuantity.BackColor = mColorDisable
                '------------------------------------------------------------------------------
                Me.txtReceivedAmount.ReadOnly = True
                Me.txtReceivedAmount.BackColor = mColorDisable
                Me.txtSign.ReadOnly = True
                Me.txtSign.BackColor = mColorDisable
                Me.btnPayAll.Enabled = False
                Me.btnAdd.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnExit.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnPrint.Enabled = True
                Me.btnCopy.Enabled = True
                Me.btnPre.Enabled = True
                Me.btnNext.Enabled = True
                Me.btnSearch.Enabled = True
                Me.btnApportion.Enabled = True
                Me.btnInnerExportDelete.Enabled = False
                ' Only view mode rewires the object text-change handling; Add and Edit do not call
                ' this.
                mSetObjectTextChange()
            Case gConstAction.Add.ToUpper
                Me.txtAddress.ReadOnly = False
                Me.txtContent.ReadOnly = False
                Me.txtReceiver.ReadOnly = False
                Me.txtDocument.ReadOnly = False
                Me.txtObjectID.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtDat.ReadOnly = False
                Me.txtTaxCode.ReadOnly = False
                Me.txtEmployeeID.ReadOnly = False
                ' The employee name is never typed in; in every mode it stays read-only and is
                ' filled from the employee lookup.
                Me.txtEmployeeName.ReadOnly = True
                Me.txtExtras.ReadOnly = False
                Me.txtDueDayQuantity.ReadOnly = False
                '--------------------------------------------------------
                Me.dtpMonth.Enabled = False
                Me.chkReceipt.Enabled = True
                Me.cboOrder.Enabled = True
                Me.btnAddDetail1.Enabled = True
                '======================================================================
                Me.txtAddress.BackColor = mColorEnable
                Me.txtContent.BackColor = mColorEnable
                Me.txtReceiver.BackColor = mColorEnable
                Me.txtDocument.BackColor = mColorEnable
                Me.txtObjectID.BackColor = mColorEnable
                Me.txtObjectName.BackColor = mColorEnable
                Me.txtDat.BackColor = mColorEnable
                Me.txtTaxCode.BackColor = mColorEnable
                Me.txtEmployeeID.BackColor = mColorEnable
                Me.txtEmployeeName.BackColor = mColorDisable
                Me.txtExtras.BackColor = mColorEnable
                Me.txtDueDayQuantity.BackColor = mColorEnable
                '------------------------------------------------------------------------------
                Me.txtReceivedAmount.ReadOnly = False
                Me.txtReceivedAmount.BackColor = mColorEnable
                ' txtSign is read-only in all three modes; LoadInfo sets it from the stored sign.
                Me.txtSign.ReadOnly = True
                Me.txtSign.BackColor = mColorDisable
                Me.btnPayAll.Enabled = True
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnExit.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnPrint.Enabled = False
                Me.btnCopy.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnNext.Enabled = False
                Me.btnSearch.Enabled = False
                Me.btnApportion.Enabled = False
                Me.btnInnerExportDelete.Enabled = True
            ' Edit mode sets exactly the same controls as Add mode.
            Case gConstAction.Edit.ToUpper
                Me.txtAddress.ReadOnly = False
                Me.txtContent.ReadOnly = False
                Me.txtReceiver.ReadOnly = False
                Me.txtDocument.ReadOnly = False
                Me.txtObjectID.ReadOnly = False
                Me.txtObjectName.ReadOnly = False
                Me.txtDat.ReadOnly = False
                Me.txtTaxCode.ReadOnly = False
                Me.txtEmployeeID.ReadOnly = False
                Me.txtEmployeeName.ReadOnly = True
                Me.txtExtras.ReadOnly = False
                Me.txtDueDayQuantity.ReadOnly = False
                '--------------------------------------------------------
                Me.dtpMonth.Enabled = False
                Me.chkReceipt.Enabled = True
                Me.cboOrder.Enabled = True
                Me.btnAddDetail1.Enabled = True
                '======================================================================
                Me.txtAddress.BackColor = mColorEnable
                Me.txtContent.BackColor = mColorEnable
                Me.txtReceiver.BackColor = mColorEnable
                Me.txtDocument.BackColor = mColorEnable
                Me.txtObjectID.BackColor = mColorEnable
                Me.txtObjectName.BackColor = mColorEnable
                Me.txtDat.BackColor = mColorEnable
                Me.txtTaxCode.BackColor = mColorEnable
                Me.txtEmployeeID.BackColor = mColorEnable
                Me.txtEmployeeName.BackColor = mColorDisable
                Me.txtExtras.BackColor = mColorEnable
                Me.txtDueDayQuantity.BackColor = mColorEnable
                '------------------------------------------------------------------------------
                Me.txtReceivedAmount.ReadOnly = False
                Me.txtReceivedAmount.BackColor = mColorEnable
                Me.txtSign.ReadOnly = True
                Me.txtSign.BackColor = mColorDisable
                Me.btnPayAll.Enabled = True
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnExit.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnPrint.Enabled = False
                Me.btnCopy.Enabled = False
                Me.btnPre.Enabled = False
                Me.btnNext.Enabled = False
                Me.btnSearch.Enabled = False
                Me.btnApportion.Enabled = False
                Me.btnInnerExportDelete.Enabled = True
        End Select
        '------------------------------------------------------------------------------
        Call mSetButtonContainerEnableChanged(Me.panDetail, mTabFocus)
        '------------------------------------------------------------------------------
        'neu trong qua trinh nhap, nguoi dung chuyen qua form khac doi xu ly, va quay lai
        'luc nay kiem tra xem,  neu strHistory nguoc voi bien cuc bo count neu lon ner4 la dang o trang thai edit, add
        If strHistory <> String.Empty Then
            ' This block runs after the Select, so it overrides any mode. While strHistory holds
            ' text, Exit and navigation stay off and only Edit stays usable.
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnExit.Enabled = False
            Me.btnEdit.Enabled = True
            Me.btnPrint.Enabled = False
            Me.btnCopy.Enabled = False
            Me.btnPre.Enabled = False
            Me.btnNext.Enabled = False
            Me.btnSearch.Enabled = False
            Me.btnApportion.Enabled = False
            Me.dtpMonth.Enabled = False
        End If
        '------------------------------------------------------------------------------
        If Not CloseBookBus.GetItemByKey(Me.dtpMonth.Value.Month, Me.dtpMonth.Value.Year) Is Nothing Then
            ' If the month shown in dtpMonth has a close-book record with Status True, adding,
            ' deleting, exiting and moving back are turned off. This is applied last, so it wins
            ' over the settings above.
            If CloseBookBus.GetItemByKey(Me.dtpMonth.Value.Month, Me.dtpMonth.Value.Year).Status = True Then
                Me.btnAdd.Enabled = False
                Me.btnDelete.Enabled = False
                Me.btnExit.Enabled = False
                Me.btnPre.Enabled = False
            End If
        End If
        ' For users flagged isHidePrice the price and amount columns of dgDetail are hidden; this
        ' method never sets them visible again.
        objUser = UserBus.GetItemByKey(mUserID)
        If Not objUser Is Nothing Then
            If objUser.isHidePrice Then
                Me.dgDetail.Columns(strPrice).Visible = False
                Me.dgDetail.Columns(strAmount).Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the vouchers for mBandID, mMonth, mYear and the current user. On any exception it
    ''' shows the error and returns an empty list, so callers can still iterate.
    ''' </summary>
    Private Function mList() As ArrayList
        Try
            Dim mListInnerExport As ArrayList
            ' The result goes to a local of the same name, so the form's mListInnerExport field is
            ' not changed here.
            mListInnerExport = InnerExportBus.ListByMonth_Year(mBandID, mMonth, mYear, mUserID)
            Return mListInnerExport
        Catch ex As Exception
            mShowException(ex)
            Return New ArrayList
        End Try
    End Function

    ''' <summary>
    ''' Gives txtObjectID its lookup source of vendors visible to mUserID. Each entry keeps the
    ''' vendor ID as its value and shows ID, mKeyLabel, then name.
    ''' </summary>
    Private Sub mLoadCboVendor()
        Dim lstEntity As ArrayList
        Dim objEntity As VendorEntity
        Dim lstObCbo As ArrayList
        Dim objObOrder As ObjectForListBox
        Try
            lstEntity = VendorBus.GetListArrByUserID(mUserID)
            lstObCbo = New ArrayList
            Dim lstCbo As ArrayList
            lstCbo = New ArrayList
            For Each objEntity In lstEntity
                objObOrder = New ObjectForListBox(objEntity.ID, objEntity.ID & mKeyLabel & objEntity.Name)
                lstCbo.Add(objObOrder)
            Next
            ' Set only after the whole list is built; if loading fails, the earlier source stays
            ' in place.
            Me.txtObjectID.SetArrSoucre = lstCbo
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the vendor source but for txtEmployeeID, and the employee list is not
    ''' filtered by user.
    ''' </summary>
    Private Sub mLoadCboEmployee()
        Dim lstEntity As ArrayList
        Dim objEntity As EmployeeEntity
        Dim lstObCbo As ArrayList
        Dim objObOrder As ObjectForListBox
        Try
            lstEntity = EmployeeBus.GetListArr
            lstObCbo = New ArrayList
            Dim lstCbo As ArrayList
            lstCbo = New ArrayList
            For Each objEntity In lstEntity
                objObOrder = New ObjectForListBox(objEntity.ID, objEntity.ID & mKeyLabel & objEntity.Name)
                lstCbo.Add(objObOrder)
            Next
            Me.txtEmployeeID.SetArrSoucre = lstCbo
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the voucher with this ID. It returns at once if the voucher does not exist. If a later
    ''' step throws, the error is shown and the remaining steps are skipped.
    ''' </summary>
    Public Sub LoadInfo(ByVal ID As String)
        Dim i As Integer
        Try
            Dim mInnerExport As InnerExportEntity
            mInnerExport = InnerExportBus.GetItemByKey(ID)
            If mInnerExport Is Nothing Then Exit Sub
            With mInnerExport
                Dim mOrder As OrderEntity
                ' An empty OrderID clears the order selection, in the Else branch below.
                If .OrderID <> String.Empty Then
                    mOrder = OrderBus.GetItemByKey(.OrderID)

                    ' The order is appended to cboOrder only when it exists, its delivery status
                    ' is InnerExportTypeOK and no combo item already has its ID as ValueMember.
                    If Not mOrder Is Nothing AndAlso mOrder.DeliveryStatus = DeliveryStatusTypeEnum.InnerExportTypeOK Then
                        Dim lstObCbo As ArrayList
                        ' The combo's DataSource is used as an ArrayList and is changed in place,
                        ' then rebound through mLoadComboBox so the new item shows.
                        lstObCbo = Me.cboOrder.DataSource
                        Dim objOb As EntityTier.ObjectForComboBox
                        objOb = New ObjectForComboBox

                        ' Kiem tra co phieu thu nay hay chua
                        Dim isNew As Boolean = True
                        For Each objOb In lstObCbo
                            If objOb.ValueMember = .OrderID Then
                                isNew = False
                                Exit For
                            End If
                        Next

                        ' Neu chua co thi them vao 
                        If isNew = True Then
                            objOb = New ObjectForComboBox
                            objOb.ValueMember = mOrder.ID
                            ' Display text is sign, a space, number, mKeyLabel, order date in
                            ' strDateNumber format, mKeyLabel, then customer name; Vietnamese and
                            ' English texts are identical.
                            objOb.TextVN = mOrder.Sign & strSpace & mOrder.Number & mKeyLabel & mOrder.Date.ToString(strDateNumber) & mKeyLabel & mOrder.CustomerName
                            objOb.TextEN = mOrder.Sign & strSpace & mOrder.Number & mKeyLabel & mOrder.Date.ToString(strDateNumber) & mKeyLabel & mOrder.CustomerName
                            lstObCbo.Add(objOb)
                            mLoadComboBox(Me.cboOrder, lstObCbo, "ValueMember", "TextVN", "TextEN")
                        End If
                    End If

                    ' Concatenating String.Empty turns a Nothing OrderID into an empty string
                    ' before it is selected.
                    Me.cboOrder.SelectedValue = .OrderID & String.Empty
                Else
                    Me.cboOrder.SelectedValue = String.Empty
                End If
                Me.txtContent.Text = .Description
                Me.txtReceiver.Text = .Receiver
                Me.txtDocument.Text = .Doccument
                ' mSign keeps the raw sign for other code, while the text box shows it followed by
                ' strSpace.
                Me.txtSign.Text = .Sign & strSpace
                mSign = .Sign
                ' The displayed number is the voucher date in strDateYMD format with every
                ' strSlash removed, followed by the stored Number.
                Me.txtNumber.Text = .Date.ToString(strDateYMD).Replace(strSlash, String.Empty) & .Number
                Me.txtObjectID.Text = .CustomerID
                Me.txtObjectName.Text = .CustomerName
                Me.txtAddress.Text = .CustomerAddress
                Me.txtTaxCode.Text = .CustomerTaxCode
                ' Extras and ReceivedAmount are shown with zero decimal places.
                Me.txtExtras.Text = mFormatNumber(.Extras, 0)
                Me.txtReceivedAmount.Text = mFormatNumber(.ReceivedAmount, 0)
                Me.txtEmployeeID.Text = .EmployeeID

                Dim mEmp As EmployeeEntity
                mEmp = EmployeeBus.GetItemByKey(.EmployeeID)
                If Not mEmp Is Nothing Then
                    Me.txtEmployeeName.Text = mEmp.Name
                Else
                    Me.txtEmployeeName.Text = String.Empty
                End If
                ' The voucher's Debt flag drives the chkReceipt box.
                If .Debt = True Then
                    Me.chkReceipt.Checked = True
                Else
                    Me.chkReceipt.Checked = False
                End If
                ' A due-day count of zero is shown as a blank box instead of 0.
                If .DueDayQuantity = 0 Then
                    Me.txtDueDayQuantity.Text = String.Empty
                Else
                    Me.txtDueDayQuantity.Text = mFormatNumber(.DueDayQuantity, 0)
                End If

                Me.txtDat.Text = .Date.ToString(strDateNumber)
                Me.txtImportDate.Text = .ImportDate.ToString(strDateNumber)

                ' mNumber and mInnerExportID keep the number and key of the loaded voucher for the
                ' form's other methods.
                mNumber = .Number
                mInnerExportID = .ID
                ' With no StoreID the store label keeps whatever text it already had.
                If .StoreID <> String.Empty Then
                    Me.lblStoreName_value.Text = StoreBus.GetItemByKey(.StoreID).Name
                End If
            End With

            '-------------------------------------------------------
            'Get row pointer
            Dim objRps As InnerExportEntity
            ' Finds the voucher by ID to set mCurIndex, then reapplies the current mode. If the ID
            ' is not in the list, the index and control states stay unchanged. If mListInnerExport
            ' is Nothing, For Each throws, and the catch below skips the detail loading.
            For Each objRps In mListInnerExport
                If objRps.ID = ID Then
                    mCurIndex = mListInnerExport.IndexOf(objRps)
                    mSetObjectTextChange()
                    mSetAction(mAction)
                    Exit For
                End If
            Next
            '=================================================================

            ' Lay thong tin chi tiet vat tu va hang hoa
            mDtbDetail = InnerExportDetailBus.ListByInnerExportID(ID)
            ' Without detail rows the method stops here, so the import grid, mImportPrice,
            ' mDelHandle and mCheckDeliveryStaus are left as they were.
            If mDtbDetail Is Nothing Then Exit Sub
            Me.dgDetail.AutoGenerateColumns = False
            Me.dgDetail.DataSource = mDtbDetail
            Me.dgDetail.Refresh()

            mDtbInnerExportImportDetail = InnerExportImportDetailBus.ListByInnerExportID(ID)
            ' A missing import-detail table also ends the method before the price is derived.
            If mDtbInnerExportImportDetail Is Nothing Then Exit Sub
            Me.dgImportDetail.AutoGenerateColumns = False
            Me.dgImportDetail.DataSource = mDtbInnerExportImportDetail
            Me.dgImportDetail.Refresh()

            Dim mDataRowDetail As DataRow
            ' Only the first row with a nonzero import price counts. If its payment type is M or
            ' D, that import price is used. Otherwise, if its import type is M or D, the price is
            ' payment amount divided by payment quantity. Any other row stops the search and
            ' leaves mImportPrice unchanged.
            For i = 0 To mDtbDetail.Rows.Count - 1
                mDataRowDetail = mDtbDetail.Rows(i)
                If mGetNumberDouble(mDataRowDetail(strImportPrice)) <> 0 Then
                    If (mDataRowDetail(strPaymentType) & String.Empty).ToUpper = strM Or (mDataRowDetail(strPaymentType) & String.Empty).ToUpper = strD Then
                        mImportPrice = mGetNumberDouble(mDataRowDetail(strImportPrice))
                        Exit For
                    ElseIf (mDataRowDetail(strImportType) & String.Empty).ToUpper = strM Or (mDataRowDetail(strImportType) & String.Empty).ToUpper = strD Then
                        Dim mAmount As Double
                        Dim mQuantity As Double
                        mQuantity = mGetNumberDouble(mDataRowDetail(strPaymentQuantity))
                        mAmount = mGetNumberDouble(mDataRowDetail(strPaymentAmount))
                        ' The division is rounded half away from zero to mIntDigit_Price digits;
                        ' for example, amount 1000 and quantity 3 with two digits give 333.33. A
                        ' zero quantity leaves mImportPrice unchanged.
                        If mQuantity <> 0 Then mImportPrice = (Math.Round((mAmount / mQuantity), mIntDigit_Price, MidpointRounding.AwayFromZero))
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Next

            ' These two calls run only after both detail tables have loaded.
            Call mDelHandle()
            Call mCheckDeliveryStaus()

        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub mLoadInfoList()
        Try
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

End Class
