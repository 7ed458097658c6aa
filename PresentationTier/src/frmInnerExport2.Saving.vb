' Saves the voucher shown on the form, with its two detail tables, through the business tier. In
' add-new mode it inserts a header whose RootID is its own ID, appends it to mListInnerExport and
' points mCurIndex at it. In modify mode it asks the business tier to set status 2 by the old
' RootID, then inserts a new header under that same RootID and replaces the list entry at
' mCurIndex. Both modes then insert one record per filled row of mDtbDetail and of
' mDtbInnerExportImportDetail, each linked to the new header ID. Finally, any order picked in
' cboOrder gets its delivery status set from chkIsDelivery.
Imports SMmodule

Partial Public Class frmInnerExport2
    Inherits Form

    Dim mInnerExportColumnID As String
    Dim mInnerExportNumber As String
    Dim mInnerExportID1 As String
    Dim mInnerExportIndex As Integer
    Dim mTypeID As Integer
    ''' <summary>
    ''' Copied into Sign on every header this method saves, in both modes.
    ''' </summary>
    Dim mSign As String
    Dim mRowTMP As DataTable
    Dim mRowTMPImport As DataTable
    ' Lưu Mặt Hàng Vào DB

    Private Sub mSaveToDB()
        ' Holds every detail ID made during this call, joined into one string and shared by both
        ' detail loops. A candidate ID is regenerated while it is found anywhere in it, even as
        ' part of a longer ID, so no two detail records saved in one call share an ID.
        Dim mProductList As String = String.Empty
        ' A last row without a product is removed from the shared table itself, before either
        ' branch runs, so it is never saved. It stays removed even when the revised-save branch
        ' exits early.
        If mDtbDetail.Rows.Count > 0 AndAlso mIsBlankLastRow(mDtbDetail, col_ProductID) Then mDtbDetail.Rows.RemoveAt(mDtbDetail.Rows.Count - 1) 'Bỏ Dòng Nhập Hàng Cuối Cùng
        ' mAction is upper-cased before it is compared. If it matches neither constant, no voucher
        ' is written, but the order update at the end still runs.
        If mAction.ToUpper = gc_AddNew Then
            Dim mEntity As New EntityTier.InnerExportEntity
            With mEntity
                .InnerExportTypeID = mBandID
                ' The header takes mGetNewID(0), while detail records pass the running line count,
                ' starting at 1.
                .ID = mGetNewID(0)
                ' CDate throws if a date box holds text it cannot convert. In this branch nothing
                ' has been written yet when that happens.
                .Date = CDate(Me.txtDat.Text)
                .ImportDate = CDate(Me.txtImportDate.Text)
                .Description = Me.txtContent.Text
                .EmployeeID = Me.txtEmployeeID.Text
                .Receiver = Me.txtReceiver.Text
                .Doccument = Me.txtDocument.Text
                .Number = mNumber
                .CustomerID = Me.txtObjectID.Text
                .CustomerName = Me.txtObjectName.Text
                .CustomerAddress = Me.txtAddress.Text
                .CustomerTaxCode = Me.txtTaxCode.Text
                .Extras = mGetNumBerSQL(Me.txtExtras.Text)
                .Status = 1
                .Sign = mSign
                ' Appending String.Empty turns a Nothing selection into an empty string, so a
                ' voucher with no order stores "".
                .OrderID = Me.cboOrder.SelectedValue & String.Empty
                .Debt = False
                .UserID = mUserID
                .UpdateTime = BussinessTier.GlobalBus.getServerDatetime

                ' A new voucher starts its own revision chain. Its RootID is its own ID, and the
                ' modify branch copies that value onto later revisions.
                .RootID = .ID
                ' Example: date 1 March and 30 days gives DueDayQuantity 30 and DueDate 31 March.
                ' A value of zero or less stores 0 and Date.MinValue.
                If mGetNumberDouble(Me.txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(Me.txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(Me.txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = Date.MinValue
                End If

                .ReceivedAmount = mGetNumBerSQL(Me.txtReceivedAmount.Text)
                .StoreID = mStoreID
            End With

            ' The header is inserted before any detail, and detail records take their
            ' InnerExportID from mEntity.ID.
            BussinessTier.InnerExportBus.AddNew(mEntity)
            mInnerExportID = mEntity.ID

            mListInnerExport.Add(mEntity)
            ' The new voucher becomes the last list entry, and the current index moves onto it.
            mCurIndex = mListInnerExport.Count - 1
            'Nhập Hàng Chi Tiết
            Dim mCount As Integer = 0
            ' Rows with an empty product are skipped without advancing mCount, so the numbers
            ' passed to mGetNewID count only saved lines.
            For Each mRow As DataRow In mDtbDetail.Rows
                ' Khi Đối Tượng Bi Xoá
                If mRow(col_ProductID) & String.Empty = String.Empty Then Continue For
                mCount += 1
                Dim miDetailBLE As New EntityTier.InnerExportDetailEntity
                With miDetailBLE
                    .ProductID = mRow(col_ProductID) & String.Empty
                    .Code = mRow(col_ProductCode) & String.Empty
                    .StoreID = mRow(col_StoreID) & String.Empty
                    .Note = mRow(col_Note) & String.Empty
                    .Description = mRow(col_Description) & String.Empty
                    .Spec = mRow(col_Spec) & String.Empty
                    .Quantity = mGetNumBerSQL(mRow(col_Quantity))
                    .Quantity2 = mGetNumBerSQL(mRow(col_Quantity2))
                    .UnitPrice = mGetNumBerSQL(mRow(col_UnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(mRow(col_UnitPrice2))
                    .Amount = mGetNumBerSQL(mRow(col_Amount))
                    .Amount2 = mGetNumBerSQL(mRow(col_Amount2))
                    .TaxAmount = mGetNumBerSQL(mRow(col_TaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(mRow(col_TaxAmount2))
                    ' Cost price and cost amount are copied from the row's unit price and amount
                    ' as just read.
                    .UnitCostPrice = .UnitPrice
                    .CostAmount = .Amount
                    .TaxRate = mGetNumBerSQL(mRow(col_TaxRate))
                    .QtyFinishedProduct = mGetNumBerSQL(mRow(col_QtyFinishedProduct))
                    .FinishedProductID = mRow(col_FinishedProductID) & String.Empty
                    .FinishedProductName = mRow(col_FinishedProductName) & String.Empty

                    .UnitID = mRow(col_UnitID) & String.Empty
                    .UnitID2 = mRow(col_UnitID2) & String.Empty
                    ' The tax amounts read from the row are overwritten with 0 here, so the saved
                    ' detail keeps the row's TaxRate but carries zero tax amounts.
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = BussinessTier.GlobalBus.getServerDatetime
                    .UserID = mUserID

                    .InnerExportID = mEntity.ID
                    .ID = mGetNewID(mCount)
                    ' For example, if mGetNewID(3) returns an ID already held in mProductList, it
                    ' is called again with 3 until the result is not found.
                    Do While mProductList.IndexOf(.ID) > -1
                        .ID = mGetNewID(mCount)
                    Loop
                    mProductList &= .ID
                End With
                BussinessTier.InnerExportDetailBus.AddNew(miDetailBLE)
            Next
            'Nhập Hàng Chi Tiết Import
            For Each mRow As DataRow In mDtbInnerExportImportDetail.Rows
                ' Khi Đối Tượng Bi Xoá
                If mRow(col_ProductID) & String.Empty = String.Empty Then Continue For
                ' Counted only for rows that pass the empty-product check, as in the first loop.
                mCount += 1
                Dim miDetailBLE As New EntityTier.InnerExportImportDetailEntity
                With miDetailBLE
                    .ProductID = mRow(col_ProductID) & String.Empty
                    .Code = mRow(col_ProductCode) & String.Empty
                    .ProductIDParent = mRow(col_ParentID) & String.Empty
                    .StoreID = mRow(col_StoreID) & String.Empty
                    .Note = mRow(col_Note) & String.Empty
                    .Description = mRow(col_Description) & String.Empty
                    .Spec = mRow(col_Spec) & String.Empty
                    .Quantity = mGetNumBerSQL(mRow(col_Quantity))
                    .Quantity2 = mGetNumBerSQL(mRow(col_Quantity2))
                    .UnitPrice = mGetNumBerSQL(mRow(col_UnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(mRow(col_UnitPrice2))
                    .Amount = mGetNumBerSQL(mRow(col_Amount))
                    .Amount2 = mGetNumBerSQL(mRow(col_Amount2))
                    .TaxAmount = mGetNumBerSQL(mRow(col_TaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(mRow(col_TaxAmount2))
                    .TaxRate = mGetNumBerSQL(mRow(col_TaxRate))
                    .UnitID = mRow(col_UnitID) & String.Empty
                    .UnitID2 = mRow(col_UnitID2) & String.Empty
                    ' As in the first loop, the row's tax amounts are replaced with 0 before
                    ' saving.
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = BussinessTier.GlobalBus.getServerDatetime
                    .UserID = mUserID

                    .InnerExportID = mEntity.ID
                    .ID = mGetNewID(mCount)
                    Do While mProductList.IndexOf(.ID) > -1
                        .ID = mGetNewID(mCount)
                    Loop
                    mProductList &= .ID
                End With
                BussinessTier.InnerExportImportDetailBus.AddNew(miDetailBLE)
            Next
        ElseIf mAction.ToUpper = gc_Modify Then
            ' Without a current voucher, the method returns before any write and before the order
            ' update. The blank last row has already been removed.
            If mCurIndex < 0 Then Exit Sub
            'Update Lịch Sử Phiếu Cũ
            BussinessTier.InnerExportBus.UpdateStatusByRootID(BussinessTier.InnerExportBus.GetItemByKey(mInnerExportID).RootID, 2)
            ' A revision is never saved by changing the old header. It gets a fresh ID, and every
            ' detail line is inserted again under that ID.
            Dim mEntity As New EntityTier.InnerExportEntity
            With mEntity
                .InnerExportTypeID = mBandID
                .ID = mGetNewID(0)
                .Date = CDate(Me.txtDat.Text)
                .ImportDate = CDate(Me.txtImportDate.Text)
                .Description = Me.txtContent.Text
                .EmployeeID = Me.txtEmployeeID.Text
                .Receiver = Me.txtReceiver.Text
                .Doccument = Me.txtDocument.Text
                .Number = mNumber
                .CustomerID = Me.txtObjectID.Text
                .CustomerName = Me.txtObjectName.Text
                .CustomerAddress = Me.txtAddress.Text
                .CustomerTaxCode = Me.txtTaxCode.Text
                .Extras = mGetNumBerSQL(Me.txtExtras.Text)
                .Status = 1
                .Sign = mSign
                .OrderID = Me.cboOrder.SelectedValue & String.Empty
                .Debt = False
                .UserID = mUserID
                .UpdateTime = BussinessTier.GlobalBus.getServerDatetime
                ' This reads the previous version through mInnerExportID, so it must come before
                ' that field is moved to the new ID. Every revision keeps the first version's
                ' RootID.
                .RootID = BussinessTier.InnerExportBus.GetItemByKey(mInnerExportID).RootID
                ' Same due-date rule as in the add-new branch: a positive day count sets DueDate
                ' that many days after Date, and anything else stores 0 and Date.MinValue.
                If mGetNumberDouble(Me.txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(Me.txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(Me.txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = Date.MinValue
                End If

                .ReceivedAmount = mGetNumBerSQL(Me.txtReceivedAmount.Text)
                .StoreID = mStoreID
            End With
            BussinessTier.InnerExportBus.AddNew(mEntity)
            ' The revision takes the old entry's slot, so the list length and mCurIndex stay the
            ' same.
            mListInnerExport(mCurIndex) = mEntity
            ' Moved only after RootID has been read from the old ID. Later saves and lookups then
            ' refer to this revision.
            mInnerExportID = mEntity.ID

            'Nhập Hàng Chi Tiết
            Dim mCount As Integer = 0
            ' This branch writes no detail rows for the old header. It inserts every filled grid
            ' row again under the new header ID.
            For Each mRow As DataRow In mDtbDetail.Rows
                ' Khi Đối Tượng Bi Xoá
                If mRow(col_ProductID) & String.Empty = String.Empty Then Continue For
                mCount += 1
                Dim miDetailBLE As New EntityTier.InnerExportDetailEntity
                With miDetailBLE
                    .ProductID = mRow(col_ProductID) & String.Empty
                    .Code = mRow(col_ProductCode) & String.Empty
                    .StoreID = mRow(col_StoreID) & String.Empty
                    .Note = mRow(col_Note) & String.Empty
                    .Description = mRow(col_Description) & String.Empty
                    .Spec = mRow(col_Spec) & String.Empty
                    .Quantity = mGetNumBerSQL(mRow(col_Quantity))
                    .Quantity2 = mGetNumBerSQL(mRow(col_Quantity2))
                    .UnitPrice = mGetNumBerSQL(mRow(col_UnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(mRow(col_UnitPrice2))
                    .Amount = mGetNumBerSQL(mRow(col_Amount))
                    .Amount2 = mGetNumBerSQL(mRow(col_Amount2))
                    .TaxAmount = mGetNumBerSQL(mRow(col_TaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(mRow(col_TaxAmount2))
                    .UnitCostPrice = .UnitPrice
                    .CostAmount = .Amount
                    .TaxRate = mGetNumBerSQL(mRow(col_TaxRate))
                    .QtyFinishedProduct = mGetNumBerSQL(mRow(col_QtyFinishedProduct))
                    .FinishedProductID = mRow(col_FinishedProductID) & String.Empty
                    .FinishedProductName = mRow(col_FinishedProductName) & String.Empty

                    .UnitID = mRow(col_UnitID) & String.Empty
                    .UnitID2 = mRow(col_UnitID2) & String.Empty
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = BussinessTier.GlobalBus.getServerDatetime
                    .UserID = mUserID

                    .InnerExportID = mEntity.ID
                    ' The ID-uniqueness loop works the same way as in the add-new branch.
                    .ID = mGetNewID(mCount)
                    Do While mProductList.IndexOf(.ID) > -1
                        .ID = mGetNewID(mCount)
                    Loop
                    mProductList &= .ID
                End With
                BussinessTier.InnerExportDetailBus.AddNew(miDetailBLE)
            Next
            'Nhập Hàng Chi Tiết Import
            For Each mRow As DataRow In mDtbInnerExportImportDetail.Rows
                ' Khi Đối Tượng Bi Xoá
                If mRow(col_ProductID) & String.Empty = String.Empty Then Continue For
                mCount += 1
                Dim miDetailBLE As New EntityTier.InnerExportImportDetailEntity
                With miDetailBLE
                    .ProductID = mRow(col_ProductID) & String.Empty
                    .Code = mRow(col_ProductCode) & String.Empty
                    .ProductIDParent = mRow(col_ParentID) & String.Empty
                    .StoreID = mRow(col_StoreID) & String.Empty
                    .Note = mRow(col_Note) & String.Empty
                    .Description = mRow(col_Description) & String.Empty
                    .Spec = mRow(col_Spec) & String.Empty
                    .Quantity = mGetNumBerSQL(mRow(col_Quantity))
                    .Quantity2 = mGetNumBerSQL(mRow(col_Quantity2))
                    .UnitPrice = mGetNumBerSQL(mRow(col_UnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(mRow(col_UnitPrice2))
                    .Amount = mGetNumBerSQL(mRow(col_Amount))
                    .Amount2 = mGetNumBerSQL(mRow(col_Amount2))
                    .TaxAmount = mGetNumBerSQL(mRow(col_TaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(mRow(col_TaxAmount2))
                    .TaxRate = mGetNumBerSQL(mRow(col_TaxRate))
                    .UnitID = mRow(col_UnitID) & String.Empty
                    .UnitID2 = mRow(col_UnitID2) & String.Empty
                    ' Tax amounts are again forced to 0, the same as in every detail loop.
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = BussinessTier.GlobalBus.getServerDatetime
                    .UserID = mUserID

                    .InnerExportID = mEntity.ID
                    .ID = mGetNewID(mCount)
                    Do While mProductList.IndexOf(.ID) > -1
                        .ID = mGetNewID(mCount)
                    Loop
                    mProductList &= .ID
                End With
                BussinessTier.InnerExportImportDetailBus.AddNew(miDetailBLE)
            Next
        End If
        ' Runs after either branch, and also when mAction matches neither constant. It runs only
        ' when an order is picked.
        If Me.cboOrder.SelectedValue & String.Empty <> String.Empty Then
            ' The order is loaded fresh by its key, changed in memory, and written back whole by
            ' Update.
            Dim mEntity As EntityTier.OrderEntity = BussinessTier.OrderBus.GetItemByKey(Me.cboOrder.SelectedValue & String.Empty)
            ' A checked box sets DeliveryStatus to 1; otherwise it is set to
            ' Enums.DeliveryStatus.CHUA_XUAT.
            If Me.chkIsDelivery.Checked Then
                mEntity.DeliveryStatus = 1
            Else
                mEntity.DeliveryStatus = Enums.DeliveryStatus.CHUA_XUAT
            End If
            BussinessTier.OrderBus.Update(mEntity)
        End If
    End Sub
End Class
