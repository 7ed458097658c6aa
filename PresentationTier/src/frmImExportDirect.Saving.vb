' Saves a direct import/export voucher from the form's header fields and its detail grid
' (mdtbData). Save only runs checks and returns whether saving may go ahead, while Update does the
' writes through ImExportDirectBus and ImExportDirectDetailBus. On edit, every version sharing the
' RootID is marked Delete and a new header with a full new set of detail rows is inserted.
' mobjArray and mintidx stay in step with the current version. The grid handlers keep a trailing
' blank entry row in mdtbData, except in xAddFromOder mode.
Imports EntityTier
Imports BussinessTier
Imports DataAccessTier
Imports SMmodule
Imports System.Data.SqlClient
Imports VELRIVIA.Protect
Imports System.Linq
Partial Public Class frmImExportDirect
    'Property
    Dim _Mode As String 'New add ,Edit Edit mode
    Dim _BillNo As String
    Dim _PKey As String
    Dim _Index As Integer
    Dim _SelectCount As Integer
    Dim _BillNoCategory As Integer
    Dim _Numbers As ArrayList
    Dim _Sign As String
    Dim _Details As DataTable
    ''' <summary>
    ''' Raised only while Save refreshes dgDetail, so code reading it can tell a repaint apart from
    ''' user selection.
    ''' </summary>
    Dim _IsSelecting As Boolean


#Region "CRUD"
    ''' <summary>
    ''' Returns False at the first failed check, after showing a message and, for grid errors,
    ''' moving focus to the offending cell. Returns True otherwise, including when the voucher
    ''' number had to be replaced.
    ''' </summary>
    Private Function Save() As Boolean
        _IsSelecting = True
        dgDetail.Refresh()
        _IsSelecting = False
        'Kiểm tra đã khóa sổ chưa
        Dim obj As CloseDateEntity = CloseDateBus.GetItemByKey(CDate(txtDat.Text))
        If obj IsNot Nothing Then
            If obj.IsClosed = True Then
                mShowMessage(String.Empty, String.Empty, "Ngày " & obj.Date.ToString("dd/MM/yyyy") & " đã phát sinh giao dịch. Bạn phải thay đổi ngày khác", mStrCaptionMessage)
                Return False
            End If
        End If
        ' Uses Or, so both sides are evaluated. Voucher date 31/01 with dtpMonth in February
        ' differs in month, so the user must confirm or the save stops with focus on the date box.
        If CDate(txtDat.Text).Month <> dtpMonth.Value.Month Or CDate(txtDat.Text).Year <> dtpMonth.Value.Year Then
            If mShowMessage("Bạn có chắc chắn tháng, năm của chứng từ và tháng năm chứng từ gốc khác nhau", mCONST_YESNO, "Bạn có chắc chắn ngày chọn là đúng", mStrCaptionMessage) = Windows.Forms.DialogResult.No Then
                txtDat.Focus()
                Return False
            End If
        End If
        If (mstrAction = ModeUpdate.xAddNew Or mstrAction = ModeUpdate.xEdit) Then
            Dim index As Integer = 0
            ' Stops at Rows.Count - 2, skipping the last row, which is the blank entry row. With 3
            ' rows, only indices 0 and 1 are checked.
            While (index <= mdtbData.Rows.Count - 2)
                Dim dtrow As DataRow = mdtbData.Rows(index)
                ' Appending String.Empty turns DBNull or Nothing into "", so one comparison covers
                ' missing and empty values.
                If (dtrow(colProductID.Name) & String.Empty = String.Empty) Then
                    mShowMessage("Chi tiết", String.Empty, "Bạn phải chọn slà hàng", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    ' Focus goes to the product name cell even though the check is on the product
                    ' ID column.
                    dgDetail.CurrentCell = dgDetail.Rows(index).Cells(colProductName.Name)
                    Return False
                End If
                If (dtrow(colStoreID.Name) & String.Empty = String.Empty) Then
                    mShowMessage("Chi tiết", String.Empty, "Bạn phải chọn số kho", mStrCaptionMessage)
                    tabDetail.SelectedIndex = 0
                    dgDetail.Focus()
                    dgDetail.CurrentCell = dgDetail.Rows(index).Cells(colStoreID.Name)
                    Return False
                End If
                index = index + 1
            End While
        End If
        If mstrAction = ModeUpdate.xAddNew Then
            ' On add only, a number already used for the same month and year is replaced by a
            ' fresh one. Save still returns True, so the new number is used without asking again.
            If ImExportDirectBus.IsExistNumber(mstrNumber, mintMonth, mintYear) = True Then
                mShowMessage("Số phiếu đã được xử dụng cho chứng từ khác!", "Cảnh báo", "Số phiếu " & txtNumber.Text & " đã tồn tại. Bạn hãy tạo số phiếu mới cho phiếu nhập này", mStrCaptionMessage)
                mstrNumber = ImExportDirectBus.GetNewNumberImExportDirect(mintMonth, mintYear)
                ' Rebuilds the displayed number as prefix, "/" (Chr 47), the voucher date as yyMM,
                ' then the number. A date in month 03 of year 24 gives the 2403 segment.
                txtNumber.Text = mstrPrefixNumber & Chr(47) & CDate(txtDat.Text).ToString("yyMM").Replace("/", String.Empty) & mstrNumber
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Writes the voucher depending on mstrAction. On edit, the old version's ID is read through
    ''' mstrID before mstrID is overwritten, so that ordering must be kept.
    ''' </summary>
    Private Sub Update()
        ' Collects every detail ID issued in this call, so duplicate IDs from mGetNewID can be
        ' detected.
        Dim ImExportDirectDetailIDString As String = String.Empty       ' Chuỗi các ID chi tiết đã tạo
        ' Drops the trailing blank entry row (a last row without a product) from mdtbData itself
        ' before saving. The grid no longer has that row afterwards.
        If mdtbData.Rows.Count > 0 Then
            If mIsBlankLastRow(mdtbData, colProductID.Name) Then mdtbData.Rows.RemoveAt(mdtbData.Rows.Count - 1)
        End If
        ' Compares the upper-cased action against ModeUpdate.xAddNew, and the same below for
        ' xEdit.
        If mstrAction.ToUpper() = ModeUpdate.xAddNew Then 'ADD
            Dim objImExportDirect As New ImExportDirectEntity
            With objImExportDirect
                ' The header always takes mGetNewID(0), and details take 1 to n, as traced below.
                .ID = mGetNewID(0)
                .Date = CDate(txtDat.Text)
                .Description = txtContent.Text
                .Deliverer = txtDeliverer.Text
                .Doccument = txtDocument.Text
                .Number = mstrNumber
                .VendorID = txtVendorID.Text
                .CustomerID = txtCustomerID.Text
                .CustomerName = txtCustomerName.Text
                .CustomerAddress = txtCustomerAddress.Text
                .Receiver = txtReceiver.Text
                .Status = ImExportDirectStatus.Accounted
                .Sign = mstrPrefixNumber
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                ' A new voucher is its own root, so later edits can find and retire every version
                ' through RootID.
                .RootID = .ID
                .DiscountAmount = mGetNumberDouble(txtDiscountAmount.Text)
                .DiscountAmountVendor = mGetNumberDouble(txtDiscountAmountVendor.Text)
                ' Appending String.Empty turns a Nothing SelectedValue into "" when no order is
                ' picked.
                .OrderVendorID = cboOrderVendor.SelectedValue & String.Empty
                ' A due-day count of 30 gives a DueDate 30 days after the voucher date. Zero,
                ' negative or unparsable counts store 0 days and no DueDate.
                If mGetNumberDouble(txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = Nothing
                End If
                .DriverID = txtDriverID.Text
                .DriverTel = txtDriverTel.Text
                .NumberPlate = txtNumberPlate.Text
                .TelContact = txtTelContact.Text
                .EmployeeID = txtEmployeeID.Text
                .IsCompareInvoice = chkIsCompareInvoice.Checked
            End With
            ImExportDirectBus.AddNew(objImExportDirect)
            mstrID = objImExportDirect.ID
            ' mintidx points at the record just added, so later edits replace this entry.
            mobjArray.Add(objImExportDirect)
            ' The new entity is appended, so its index is Count - 1.
            mintidx = mobjArray.Count - 1
            Dim index As Integer = 0
            ' Rows without a product are skipped, so index counts only saved rows. The first saved
            ' row calls mGetNewID(1), the next mGetNewID(2), and so on.
            For Each dtrow As DataRow In mdtbData.Rows
                If dtrow(colProductID.Name) & String.Empty = String.Empty Then
                    Continue For
                End If
                index += 1
                Dim objImExportDirectDetail As New ImExportDirectDetailEntity
                With objImExportDirectDetail
                    .ProductID = dtrow(colProductID.Name) & String.Empty
                    .StoreID = dtrow(colStoreID.Name) & String.Empty
                    .Note = dtrow(colNote.Name) & String.Empty
                    .Description = dtrow(colProductName.Name) & String.Empty
                    .Spec = dtrow(colSpec.Name) & String.Empty
                    .Quantity = mGetNumBerSQL(dtrow(colQuantity.Name))
                    .Quantity2 = mGetNumBerSQL(dtrow(colQuantity2.Name))
                    .QuantityOut = mGetNumBerSQL(dtrow(colQuantityOut.Name))
                    .UnitPrice = mGetNumBerSQL(dtrow(colUnitPrice.Name))
                    .UnitPrice2 = mGetNumBerSQL(dtrow(colUnitPrice2.Name))
                    .Amount = mGetNumBerSQL(dtrow(colAmount.Name))
                    .Amount2 = mGetNumBerSQL(dtrow(colAmount2.Name))
                    .UnitCostPrice = mGetNumBerSQL(dtrow(colUnitCostPrice.Name))
                    .UnitCostPrice2 = mGetNumBerSQL(dtrow(colUnitCostPrice2.Name))
                    .CostAmount = mGetNumBerSQL(dtrow(colCostAmount.Name))
                    .CostAmount2 = mGetNumBerSQL(dtrow(colCostAmount2.Name))
                    .TaxRate = mGetNumBerSQL(dtrow(colTaxRate.Name))
                    .UnitID = dtrow(colUnit.Name) & String.Empty
                    .UnitID2 = dtrow(colUnit2.Name) & String.Empty
                    ' Tax amounts are stored as 0 whatever TaxRate holds.
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ImExportDirectID = objImExportDirect.ID
                    .ID = mGetNewID(index)
                    ' Retries until the ID does not occur anywhere in the concatenated string of
                    ' IDs already issued in this call. Because this is a substring search, an ID
                    ' that appears inside the joined text also triggers a retry.
                    While (ImExportDirectDetailIDString.IndexOf(.ID) > -1)
                        .ID = mGetNewID(index)
                    End While
                    ImExportDirectDetailIDString = ImExportDirectDetailIDString & .ID
                End With
                ' Each detail is inserted on its own as soon as it is built, so an exception
                ' partway leaves earlier rows saved.
                ImExportDirectDetailBus.AddNew(objImExportDirectDetail)

            Next

        ElseIf mstrAction.ToUpper() = ModeUpdate.xEdit Then
            'update status
            If mintidx >= 0 Then
                ' Every earlier version sharing this root is marked Delete, not removed. A new
                ' header row then becomes the current version. mstrID still holds the old ID here.
                ImExportDirectBus.UpdateStatusByRootID(ImExportDirectBus.GetItemByKey(mstrID).RootID, ImExportDirectStatus.Delete)
            Else
                ' With no current record (mintidx below 0), the edit writes nothing.
                Exit Sub
            End If

            Dim objImExportDirect As New ImExportDirectEntity
            With objImExportDirect
                .ID = mGetNewID(0)
                .Date = CDate(txtDat.Text)
                .Description = txtContent.Text
                .Deliverer = txtDeliverer.Text
                .Doccument = txtDocument.Text
                .Number = mstrNumber
                .VendorID = txtVendorID.Text
                .CustomerID = txtCustomerID.Text
                .CustomerName = txtCustomerName.Text
                .CustomerAddress = txtCustomerAddress.Text
                .Receiver = txtReceiver.Text
                .Status = ImExportDirectStatus.Accounted
                .Sign = mstrPrefixNumber
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                ' Keeps the chain intact by copying RootID from the version being replaced. This
                ' is looked up by the old mstrID before it is updated below.
                .RootID = ImExportDirectBus.GetItemByKey(mstrID).RootID
                .DiscountAmount = mGetNumberDouble(txtDiscountAmount.Text)
                .DiscountAmountVendor = mGetNumberDouble(txtDiscountAmountVendor.Text)
                .OrderVendorID = cboOrderVendor.SelectedValue & String.Empty
                If mGetNumberDouble(txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = Nothing
                End If
                .DriverID = txtDriverID.Text
                .DriverTel = txtDriverTel.Text
                .NumberPlate = txtNumberPlate.Text
                .TelContact = txtTelContact.Text
                .EmployeeID = txtEmployeeID.Text
                .IsCompareInvoice = chkIsCompareInvoice.Checked
            End With
            ImExportDirectBus.AddNew(objImExportDirect)
            ' Replaces the old version in place, so mintidx stays valid for browsing.
            mobjArray(mintidx) = objImExportDirect
            ' From here mstrID refers to the new version, so a later edit retires this one through
            ' the same RootID.
            mstrID = objImExportDirect.ID
            Dim index As Integer = 0
            ' All detail rows are inserted again under the new header ID with new IDs. The
            ' previous version's details are left attached to the retired header.
            For Each dtrow As DataRow In mdtbData.Rows
                If dtrow(colProductID.Name) & String.Empty = String.Empty Then
                    Continue For
                End If
                index += 1
                Dim objImExportDirectDetail As New ImExportDirectDetailEntity
                With objImExportDirectDetail
                    .ProductID = dtrow(colProductID.Name) & String.Empty
                    .StoreID = dtrow(colStoreID.Name) & String.Empty
                    .Note = dtrow(colNote.Name) & String.Empty
                    .Description = dtrow(colProductName.Name) & String.Empty
                    .Spec = dtrow(colSpec.Name) & String.Empty
                    .Quantity = mGetNumBerSQL(dtrow(colQuantity.Name))
                    .Quantity2 = mGetNumBerSQL(dtrow(colQuantity2.Name))
                    .QuantityOut = mGetNumBerSQL(dtrow(colQuantityOut.Name))
                    .UnitPrice = mGetNumBerSQL(dtrow(colUnitPrice.Name))
                    .UnitPrice2 = mGetNumBerSQL(dtrow(colUnitPrice2.Name))
                    .Amount = mGetNumBerSQL(dtrow(colAmount.Name))
                    .Amount2 = mGetNumBerSQL(dtrow(colAmount2.Name))
                    .UnitCostPrice = mGetNumBerSQL(dtrow(colUnitCostPrice.Name))
                    .UnitCostPrice2 = mGetNumBerSQL(dtrow(colUnitCostPrice2.Name))
                    .CostAmount = mGetNumBerSQL(dtrow(colCostAmount.Name))
                    .CostAmount2 = mGetNumBerSQL(dtrow(colCostAmount2.Name))
                    .TaxRate = mGetNumBerSQL(dtrow(colTaxRate.Name))
                    .UnitID = dtrow(colUnit.Name) & String.Empty
                    .UnitID2 = dtrow(colUnit2.Name) & String.Empty
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ImExportDirectID = objImExportDirect.ID
                    .ID = mGetNewID(index)
                    While (ImExportDirectDetailIDString.IndexOf(.ID) > -1)
                        .ID = mGetNewID(index)
                    End While
                    ImExportDirectDetailIDString = ImExportDirectDetailIDString & .ID
                End With
                ImExportDirectDetailBus.AddNew(objImExportDirectDetail)
            Next            'update detail
        End If
    End Sub


#End Region

#Region "Base"
    ''' <summary>
    ''' When editing begins on the last row of mdtbData, a new blank row is appended, so a trailing
    ''' entry row always exists. This relies on grid rows matching table rows by index.
    ''' </summary>
    Private Sub CancelData(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        ' Detail rows added from an order are not extended by hand.
        If mstrAction = ModeUpdate.xAddFromOder Then Exit Sub
        If e.RowIndex = mdtbData.Rows.Count - 1 Then
            AppendDetailRow()
        End If
    End Sub

#End Region

#Region "Private"

    Private Sub dgrData_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDetail.DefaultValuesNeeded
        If mstrAction = ModeUpdate.xAddFromOder Then Exit Sub
        ' Only seeds the first row when the table is empty, since CancelData adds later rows.
        If mdtbData.Rows.Count <> 0 Then Exit Sub
        AppendDetailRow()
    End Sub


    ''' <summary>
    ''' Passes the clicked column's name to DoEventSelectDetail, which decides what to do per
    ''' column.
    ''' </summary>
    Private Sub dgrData_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellDoubleClick
        Try
            Dim columnName As String = dgDetail.Columns(e.ColumnIndex).Name
            DoEventSelectDetail(columnName)
        Catch ex As Exception
            ' A failure, including a row-header double-click whose ColumnIndex is -1, is shown to
            ' the user instead of ending the handler with an unhandled error.
            mShowException(ex)
        End Try
    End Sub

#End Region

End Class
