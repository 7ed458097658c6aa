' Sets up the export voucher form: it switches its controls between view, edit, duplicate and
' history modes, loads the master export record, and fills the customer and employee lookup boxes.
' InitControl first applies the block for the given mode. It then applies later overrides in a
' fixed order: container buttons from strStatus, the user's edit-code right, the strHistory field,
' the closed-book state of the month in dtpCreateDate, and the user's hide-price flag. A later
' override replaces an earlier setting. LoadData reads strIDMaster, and the two Init lookups join
' each ID and name with strDelimit, so strDelimit must be set before they run.
Imports EntityTier
Imports SMmodule
Imports BussinessTier
Imports DataAccessTier
Imports UserCtr
Imports System.Data.SqlClient
Partial Public Class frmExport
    Inherits Form

    ''' <summary>
    ''' Separator put between ID and name in each lookup item. If it is Nothing, VB's &amp; treats
    ''' it as an empty string, so the ID and name run together.
    ''' </summary>
    Private strDelimit As String
    ''' <summary>
    ''' Form status passed to mSetButtonContainerEnableChanged. InitControl chooses its block from
    ''' its own parameter, not from this field, so the two can differ.
    ''' </summary>
    Private strStatus As String

    ''' <summary>
    ''' Both sides of each Case are upper-cased, so the match ignores case. A status that matches no
    ''' Case leaves the controls as they were, but all the overrides after the Select still run. A
    ''' Nothing strState throws on ToUpper.
    ''' </summary>
    Private Sub InitControl(ByVal strState As String)
        Select Case strState.ToUpper
            ' View mode locks and greys every header field and the grid, yet enables the signer
            ' add/remove buttons, so approvals can still be changed on a voucher whose content is
            ' read-only.
            Case mConst.Status.View.ToString.ToUpper
                txtCode.ReadOnly = True
                txtVoucherNo.ReadOnly = True
                txtReason.ReadOnly = True
                txtDescription.ReadOnly = True
                txtRegency.ReadOnly = True
                txtCustomerName.ReadOnly = True
                txtCustomerCode.ReadOnly = True
                txtExportContent.ReadOnly = True
                txtAddress.ReadOnly = True
                txtEmployeeCode.ReadOnly = True
                txtVATCode.ReadOnly = True
                txtEmployeeName.ReadOnly = True
                txtVat.ReadOnly = True
                txtTotal.ReadOnly = True
                With dtgDetail
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With
                ' The create date stays enabled in View. The closed-book check at the end reads
                ' its month and year.
                dtpCreateDate.Enabled = True
                chkFroward.Enabled = False
                chkForwarder.Enabled = False
                chkCoSign.Enabled = False
                chkSendBooked.Enabled = False
                txtCode.BackColor = mColorDisable
                txtVoucherNo.BackColor = mColorDisable
                txtReason.BackColor = mColorDisable
                txtDescription.BackColor = mColorDisable
                txtRegency.BackColor = mColorDisable
                txtCustomerCode.BackColor = mColorDisable
                txtCustomerName.BackColor = mColorDisable
                txtAddress.BackColor = mColorDisable
                txtExportContent.BackColor = mColorDisable
                txtEmployeeCode.BackColor = mColorDisable
                txtVATCode.BackColor = mColorDisable
                txtEmployeeName.BackColor = mColorDisable
                txtVat.BackColor = mColorDisable
                txtTotal.BackColor = mColorDisable
                txtBooked.ReadOnly = True
                txtBooked.BackColor = mColorDisable
                txtFroward.ReadOnly = True
                txtFroward.BackColor = mColorDisable
                txtAuditor.ReadOnly = True
                txtAuditor.BackColor = mColorDisable
                txtGoodsReceiver.ReadOnly = True
                txtGoodsReceiver.BackColor = mColorDisable
                txtForwarder.ReadOnly = True
                txtForwarder.BackColor = mColorDisable
                cboCoSign.Enabled = False
                btnAddCoSign.Enabled = True 'update 060110
                btnRemoveCoSign.Enabled = True
                btnAddSendBooked.Enabled = True
                btnRemoveSendBooked.Enabled = True
                btnAddFroward.Enabled = True
                btnRemoveFroward.Enabled = True
                btnAddAuditor.Enabled = True
                btnRemoveAuditor.Enabled = True
                btnAddReceiver.Enabled = True
                btnRemoveReceiver.Enabled = True
                btnImportCoil.Enabled = False
                btnEditCode.Enabled = True
                ' Only the View block calls CloseReopenEnable.
                CloseReopenEnable()
            ' Edit mode opens the header fields, but txtVATCode stays read-only and grey. This
            ' block does not touch txtEmployeeName, txtRegency's colour or the grid settings, so
            ' those keep their earlier state.
            Case mConst.Status.Edit.ToString.ToUpper
                txtCode.ReadOnly = False
                txtVoucherNo.ReadOnly = False
                txtReason.ReadOnly = False
                txtDescription.ReadOnly = False
                txtRegency.ReadOnly = False
                txtCustomerCode.ReadOnly = False
                txtCustomerName.ReadOnly = False
                txtAddress.ReadOnly = False
                txtExportContent.ReadOnly = False
                txtEmployeeCode.ReadOnly = False
                txtVATCode.ReadOnly = True
                txtVat.ReadOnly = False
                txtTotal.ReadOnly = False
                ' The create date is locked while editing, so the closed-book check below uses the
                ' date the voucher was loaded with.
                dtpCreateDate.Enabled = False
                chkFroward.Enabled = True
                chkForwarder.Enabled = True
                chkCoSign.Enabled = True
                chkSendBooked.Enabled = True
                txtCode.BackColor = mColorEnable
                txtVoucherNo.BackColor = mColorEnable
                txtReason.BackColor = mColorEnable
                txtDescription.BackColor = mColorEnable
                txtCustomerCode.BackColor = mColorEnable
                txtCustomerName.BackColor = mColorEnable
                txtAddress.BackColor = mColorEnable
                txtExportContent.BackColor = mColorEnable
                txtEmployeeCode.BackColor = mColorEnable
                txtVATCode.BackColor = mColorDisable
                txtVat.BackColor = mColorEnable
                txtTotal.BackColor = mColorEnable
                txtBooked.ReadOnly = False
                txtBooked.BackColor = mColorEnable
                txtFroward.ReadOnly = False
                txtFroward.BackColor = mColorEnable
                txtAuditor.ReadOnly = False
                txtAuditor.BackColor = mColorEnable
                txtGoodsReceiver.ReadOnly = False
                txtGoodsReceiver.BackColor = mColorEnable
                txtForwarder.ReadOnly = False
                txtForwarder.BackColor = mColorEnable
                cboCoSign.Enabled = True
                ' While editing, the approval buttons are off, except the send-booked add/remove
                ' pair.
                btnAddCoSign.Enabled = False
                btnRemoveCoSign.Enabled = False
                btnAddSendBooked.Enabled = True
                btnRemoveSendBooked.Enabled = True
                btnAddFroward.Enabled = False
                btnRemoveFroward.Enabled = False
                btnAddAuditor.Enabled = False
                btnRemoveAuditor.Enabled = False
                btnAddReceiver.Enabled = False
                btnRemoveReceiver.Enabled = False
                btnImportCoil.Enabled = True
                btnEditCode.Enabled = False

            ' Duplicate matches Edit, except that it never sets txtExportContent.ReadOnly. That
            ' box is coloured as enabled but keeps its earlier read-only state.
            Case mConst.Status.Duplicate.ToString.ToUpper
                txtCode.ReadOnly = False
                txtVoucherNo.ReadOnly = False
                txtReason.ReadOnly = False
                txtDescription.ReadOnly = False
                txtRegency.ReadOnly = False
                txtCustomerCode.ReadOnly = False
                txtCustomerName.ReadOnly = False
                txtAddress.ReadOnly = False
                txtEmployeeCode.ReadOnly = False
                txtVATCode.ReadOnly = True
                txtVat.ReadOnly = False
                txtTotal.ReadOnly = False
                dtpCreateDate.Enabled = False
                chkFroward.Enabled = True
                chkForwarder.Enabled = True
                chkCoSign.Enabled = True
                chkSendBooked.Enabled = True
                txtCode.BackColor = mColorEnable
                txtVoucherNo.BackColor = mColorEnable
                txtReason.BackColor = mColorEnable
                txtDescription.BackColor = mColorEnable
                txtCustomerCode.BackColor = mColorEnable
                txtCustomerName.BackColor = mColorEnable
                txtAddress.BackColor = mColorEnable
                txtExportContent.BackColor = mColorEnable
                txtEmployeeCode.BackColor = mColorEnable
                txtVATCode.BackColor = mColorDisable
                txtVat.BackColor = mColorEnable
                txtTotal.BackColor = mColorEnable
                txtBooked.ReadOnly = False
                txtBooked.BackColor = mColorEnable
                txtFroward.ReadOnly = False
                txtFroward.BackColor = mColorEnable
                txtAuditor.ReadOnly = False
                txtAuditor.BackColor = mColorEnable
                txtGoodsReceiver.ReadOnly = False
                txtGoodsReceiver.BackColor = mColorEnable
                txtForwarder.ReadOnly = False
                txtForwarder.BackColor = mColorEnable
                cboCoSign.Enabled = True
                btnAddCoSign.Enabled = False
                btnRemoveCoSign.Enabled = False
                btnAddSendBooked.Enabled = True
                btnRemoveSendBooked.Enabled = True
                btnAddFroward.Enabled = False
                btnRemoveFroward.Enabled = False
                btnAddAuditor.Enabled = False
                btnRemoveAuditor.Enabled = False
                btnAddReceiver.Enabled = False
                btnRemoveReceiver.Enabled = False
                btnImportCoil.Enabled = True
                btnEditCode.Enabled = False
            ' History mode locks the header but leaves one grid column open for changes, set in
            ' the loop below.
            Case mConst.Status.History.ToString.ToUpper
                txtCode.ReadOnly = True
                txtVoucherNo.ReadOnly = True
                txtReason.ReadOnly = True
                txtDescription.ReadOnly = True
                txtRegency.ReadOnly = True
                txtCustomerName.ReadOnly = True
                txtCustomerCode.ReadOnly = True
                txtExportContent.ReadOnly = True
                txtAddress.ReadOnly = True
                txtEmployeeCode.ReadOnly = True
                txtVATCode.ReadOnly = True
                txtEmployeeName.ReadOnly = True
                txtVat.ReadOnly = True
                txtTotal.ReadOnly = True
                ' The grid as a whole must be writable for the per-column ReadOnly flags to take
                ' effect. The loop then locks every column except colMeter.
                dtgDetail.ReadOnly = False
                Dim obj As DataGridViewColumn
                For Each obj In dtgDetail.Columns
                    If obj.Name = colMeter.Name Then
                        obj.ReadOnly = False
                    Else
                        obj.ReadOnly = True
                    End If
                Next
                dtpCreateDate.Enabled = True
                chkFroward.Enabled = False
                chkForwarder.Enabled = False
                chkCoSign.Enabled = False
                chkSendBooked.Enabled = False
                txtCode.BackColor = mColorDisable
                txtVoucherNo.BackColor = mColorDisable
                txtReason.BackColor = mColorDisable
                txtDescription.BackColor = mColorDisable
                txtRegency.BackColor = mColorDisable
                txtCustomerCode.BackColor = mColorDisable
                txtCustomerName.BackColor = mColorDisable
                txtAddress.BackColor = mColorDisable
                txtExportContent.BackColor = mColorDisable
                txtEmployeeCode.BackColor = mColorDisable
                txtVATCode.BackColor = mColorDisable
                txtEmployeeName.BackColor = mColorDisable
                txtVat.BackColor = mColorDisable
                txtTotal.BackColor = mColorDisable
                txtBooked.ReadOnly = True
                txtBooked.BackColor = mColorDisable
                txtFroward.ReadOnly = True
                txtFroward.BackColor = mColorDisable
                txtAuditor.ReadOnly = True
                txtAuditor.BackColor = mColorDisable
                ' History does not touch txtGoodsReceiver or txtForwarder, so they keep their
                ' earlier state.
                cboCoSign.Enabled = False  'update 060110
                btnAddCoSign.Enabled = False
                btnRemoveCoSign.Enabled = False
                btnAddSendBooked.Enabled = True
                btnRemoveSendBooked.Enabled = True
                btnAddFroward.Enabled = False
                btnRemoveFroward.Enabled = False
                btnAddAuditor.Enabled = False
                btnRemoveAuditor.Enabled = False
                btnAddReceiver.Enabled = False
                btnRemoveReceiver.Enabled = False
                btnImportCoil.Enabled = False
                btnEditCode.Enabled = False
        End Select
        ' The container menu is enabled from the strStatus field, not from strState.
        mSetButtonContainerEnableChanged(cmsContainer, strStatus)
        'set Enable ButtonEdit
        If UserBus.GetItemByKey(mUserID).IsEditCode Then
            ' Replaces the btnEditCode setting from every mode block, including View's True, with
            ' the user's IsEditCode right. The closed-book step below can still turn it off.
            btnEditCode.Enabled = True
        Else
            btnEditCode.Enabled = False
        End If
        ' Update 28/08/2010
        If strHistory <> String.Empty Then
            ' A non-empty strHistory locks every approval button except remove-send-booked, and
            ' locks the create date, whatever mode ran above.
            btnAddCoSign.Enabled = False
            btnRemoveCoSign.Enabled = False
            btnAddSendBooked.Enabled = False
            btnRemoveSendBooked.Enabled = True
            btnAddFroward.Enabled = False
            btnRemoveFroward.Enabled = False
            btnAddAuditor.Enabled = False
            btnRemoveAuditor.Enabled = False
            btnAddReceiver.Enabled = False
            btnRemoveReceiver.Enabled = False
            dtpCreateDate.Enabled = False

        End If
        'update 090110
        Dim objCloseBookEntity As CloseBookEntity
        ' The closed period is looked up by the create date's month and year; for example, 15
        ' March 2010 looks up (3, 2010). Nothing means no close record exists, and the buttons are
        ' left alone.
        objCloseBookEntity = CloseBookBus.GetItemByKey(dtpCreateDate.Value.Month, dtpCreateDate.Value.Year)
        If Not objCloseBookEntity Is Nothing Then
            ' The lookup runs a second time instead of reusing objCloseBookEntity. A True status
            ' disables the add buttons for co-sign, send-booked and auditor, plus remove-co-sign
            ' and edit-code. Other remove buttons keep their earlier state.
            If CloseBookBus.GetItemByKey(dtpCreateDate.Value.Month, dtpCreateDate.Value.Year).Status = True Then
                btnAddCoSign.Enabled = False
                btnRemoveCoSign.Enabled = False
                btnAddSendBooked.Enabled = False
                btnAddAuditor.Enabled = False
                btnEditCode.Enabled = False
            End If
        End If

        'update 941
        Dim objModule As UserEntity = UserBus.GetItemByKey(mUserID)
        ' Price columns are only ever hidden here, never shown again. If the flag is false, their
        ' visibility stays as it was.
        If Not objModule Is Nothing Then
            If CBool(objModule.isHidePrice) Then
                dtgDetail.Columns(colPriceNUSD.Name).Visible = False
                dtgDetail.Columns(colPriceNVND.Name).Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns a list holding zero or one ExportEntity for strIDMaster. The result is empty if the
    ''' record is not found or any exception is raised, so callers cannot tell those two cases apart
    ''' by the result.
    ''' </summary>
    Private Function LoadData() As ArrayList
        Try
            Dim objArr As New ArrayList
            Dim objEntity As ExportEntity = ExportBus.GetItemByKey(strIDMaster)
            If Not objEntity Is Nothing Then
                objArr.Add(objEntity)
            End If
            Return objArr
        Catch ex As Exception
            ' The error is shown to the user, not rethrown, and an empty list is returned in place
            ' of the record.
            SMmodule.mShowException(ex)
            Return New ArrayList
        End Try
    End Function
    Private Sub InitCustomer()
        Try
            ' Only customers linked to the current user are offered, unlike the employee list,
            ' which is not filtered.
            Dim iArr As ArrayList = CustomerBus.GetListArrByUserID(SMmodule.mUserID)
            Dim sArr As New ArrayList
            Dim dArr As New ArrayList
            For Each obj As CustomerEntity In iArr
                ' Each item's value is the ID and its text is ID, delimiter, name. For example, ID
                ' C01, name Alpha and delimiter " - " give "C01 - Alpha".
                Dim aFast As New ObjectForListBox(obj.ID, obj.ID & strDelimit & obj.Name)
                dArr.Add(aFast)
            Next
            ' The source is assigned only after the whole list is built. If an exception occurs
            ' first, the box keeps its previous source.
            txtCustomerCode.SetArrSoucre = dArr
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
    Private Sub InitEmployee()
        Try
            ' Every employee is listed, with no filter by user.
            Dim iArr As ArrayList = EmployeeBus.GetListArr
            Dim sArr As New ArrayList
            Dim dArr As New ArrayList
            For Each obj As EmployeeEntity In iArr
                ' Uses the same ID-delimiter-name format as the customer items, so both lookup
                ' boxes display alike.
                Dim aFast As New ObjectForListBox(obj.ID, obj.ID & strDelimit & obj.Name)
                dArr.Add(aFast)
            Next
            ' As with customers, the source is replaced only when building the list succeeds. On
            ' failure the error is shown and the old source stays.
            txtEmployeeCode.SetArrSoucre = dArr
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try
    End Sub
End Class
