' Saves the vendor order form to the business layer and keeps a trailing entry row in the detail
' grid. SaveDetailTable branches on the form mode. In add-new mode it inserts a new master record
' that is its own root, appends it to the cached list and inserts one detail per grid row that has
' a product. In edit mode it flags the current master as edited, inserts a replacement master that
' keeps the old root and store, repoints import records to the new ID, swaps the cached entry and
' inserts the details again under the new ID. The grid handlers add a blank row when the last row
' starts editing or when the empty grid gains focus, except in view-only mode, and validate each
' cell after editing.
Imports SMmodule.SMmodule
Imports EntityTier
Imports BussinessTier
Imports PresentationTier.clsReportController
Partial Public Class frmOrderVendor
    Inherits System.Windows.Forms.Form


    '============Grid===============

    Private Sub SaveDetailTable()
        ' Collects every detail ID made during this call as one concatenated string, so a repeated
        ' ID from mGetNewID is caught by a substring search.
        Dim mIDDetails As String = String.Empty

        ' The grid keeps one trailing row for new entry, added by the edit handlers below. A last
        ' row without a product is removed from the table before the rows are read.
        If mTable.Rows.Count > 0 AndAlso mIsBlankLastRow(mTable, cProductID) Then mTable.Rows.RemoveAt(mTable.Rows.Count - 1)
        ' Any other mode, such as view-only, writes nothing, although the blank trailing row has
        ' already been removed from the table.
        If mTypeNumber.ToUpper = mstrOrderVendorStateAddNew Then
            'Master
            Dim mItem As New OrderVendorEntity
            With mItem
                ' The checkbox maps to DeliveryStatus 1 when checked and 0 otherwise.
                If chkIsDelivery.Checked = True Then
                    .DeliveryStatus = 1
                Else
                    .DeliveryStatus = 0
                End If

                ' The master always asks mGetNewID for index 0, and detail rows pass their 1-based
                ' count.
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Note = txtContent.Text
                .Receiver = txtReceiver.Text
                .Sign = mTypeNumber2
                .Number = mNumber
                .VendorID = txtObjectID.Text
                .VendorName = txtObjectName.Text
                .VendorAddress = txtAddress.Text

                .Deposit = mGetNumBerSQL(txtDeposit.Text)
                .Extras = mGetNumBerSQL(txtExtras.Text)

                .Status = 1
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' A new order is the root of its own chain, and the edit branch copies this RootID
                ' forward so that every version shares it.
                .RootID = .ID

                If txtDeliveryDate.Text <> String.Empty Then
                    .DeliveryDate = txtDeliveryDate.Text
                Else
                    ' An empty delivery date box is stored as DateTime.MinValue instead of leaving
                    ' the field unset.
                    .DeliveryDate = DateTime.MinValue
                End If

                .StoreID = mStoreID
                .DeliveryTime = txtDeliveryTime.Text
                .DeliveryAddress = txtDeliveryAddress.Text
                .ReceiverTel = txtReceverTel.Text
                .ReceiverIDNumber = txtReceiverIDNumber.Text
                .ReceiverIDDate = txtReceiverIDDate.Text
                .ReceiverIDAddress = txtReceiverIDAddress.Text
                .NoteOther = txtNoteOther.Text

            End With

            ' The master is inserted first, and every detail below carries its ID in
            ' OrderVendorID.
            OrderVendorBus.AddNew(mItem)
            mCurrentID = mItem.ID
            _mListOrderVendor.Add(mItem)
            ' Points mPosition at the item just appended, so a later edit replaces this entry in
            ' the list.
            mPosition = _mListOrderVendor.Count - 1
            'Master detail


            'Grid
            Dim mNumberRow As Integer = 0
            For Each mRow As DataRow In mTable.Rows
                ' Concatenating String.Empty turns a null or DBNull cell into "", so rows without
                ' a product are skipped and do not advance mNumberRow. For example, products A,
                ' blank, B get row numbers 1 and 2.
                If mRow(cProductID) & String.Empty = String.Empty Then
                    'Do nothing
                Else
                    mNumberRow += 1
                    'Insert tables here
                    Dim mItemDT As New OrderVendorDetailEntity
                    With mItemDT
                        .ProductID = mRow(cProductID) & String.Empty
                        .Note = mRow(cDetailClassify) & String.Empty
                        .Description = mRow(cDescription) & String.Empty
                        .Spec = mRow(cDetailSpec) & String.Empty
                        .Quantity = mGetNumBerSQL(mRow(cDetailQuantity1))
                        .Quantity2 = mGetNumBerSQL(mRow(cDetailQuantity2))
                        .UnitPrice = mGetNumBerSQL(mRow(cDetailPrice))
                        .Amount = mGetNumBerSQL(mRow(cDetailAmount))
                        .TaxAmount = mGetNumBerSQL(mRow(cDetailTax))
                        .TaxRate = mGetNumBerSQL(mRow(cDetailTaxRate))
                        .UnitID = mRow(cDetailUnit) & String.Empty
                        .UnitID2 = mRow(cDetailUnit2) & String.Empty
                        .TaxAmount = 0
                        .OrderVendorID = mItem.ID

                        .ID = mGetNewID(mNumberRow)
                        ' Regenerates with the same row number until the ID is not already in
                        ' mIDDetails; the loop ends only when mGetNewID returns an unseen value.
                        Do While mIDDetails.IndexOf(.ID) > -1
                            .ID = mGetNewID(mNumberRow)
                        Loop
                        mIDDetails &= .ID
                    End With

                    OrderVendorDetailBus.AddNew(mItemDT)
                End If

            Next

        ElseIf mTypeNumber.ToUpper = mstrOrderVendorStateEdit Then
            'Grid
            If mPosition < 0 Then Exit Sub
            ' The position check above stops the save before any write when no order is selected.
            ' The old master is not rewritten; only its status is set to OrderStatus.VoucherEdit.
            OrderVendorBus.UpdateStatus(mCurrentID, OrderStatus.VoucherEdit)
            'Master 
            Dim mItemNew As New OrderVendorEntity
            With mItemNew
                If chkIsDelivery.Checked = True Then
                    .DeliveryStatus = 1
                Else
                    .DeliveryStatus = 0
                End If
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Note = txtContent.Text
                .Receiver = txtReceiver.Text
                .Sign = mTypeNumber2
                .Number = mNumber
                .VendorID = txtObjectID.Text
                .VendorName = txtObjectName.Text
                .VendorAddress = txtAddress.Text

                .Deposit = mGetNumBerSQL(txtDeposit.Text)
                .Extras = mGetNumBerSQL(txtExtras.Text)

                .Status = 1
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' RootID and StoreID come from the stored old record, not from mStoreID, so the
                ' new version stays in the same chain and store.
                .RootID = OrderVendorBus.GetItemByKey(mCurrentID).RootID

                If txtDeliveryDate.Text <> String.Empty Then
                    .DeliveryDate = txtDeliveryDate.Text
                Else
                    .DeliveryDate = DateTime.MinValue
                End If
                .StoreID = OrderVendorBus.GetItemByKey(mCurrentID).StoreID
                .DeliveryTime = txtDeliveryTime.Text
                .DeliveryAddress = txtDeliveryAddress.Text
                .ReceiverTel = txtReceverTel.Text
                .ReceiverIDNumber = txtReceiverIDNumber.Text
                .ReceiverIDDate = txtReceiverIDDate.Text
                .ReceiverIDAddress = txtReceiverIDAddress.Text
                .NoteOther = txtNoteOther.Text

            End With

            ' The replacement is inserted under a fresh ID, and import records that pointed at the
            ' old ID are then moved to it.
            OrderVendorBus.AddNew(mItemNew)
            ' Change OrderVendorID in ImportTable
            ImportBus.UpdateOrderVendorID(mCurrentID, mItemNew.ID)

            ' Replaces the cached entry in place, so mPosition stays valid. mCurrentID now names
            ' the new version, so a further edit chains from it.
            _mListOrderVendor.Item(mPosition) = mItemNew
            mCurrentID = mItemNew.ID
            'Grid
            Dim nNumberRow As Integer = 0
            ' Same row handling as the add-new branch. Details of the old version are not removed
            ' here; new ones are inserted under mItemNew.ID, and mIDDetails is still empty at this
            ' point.
            For Each xRow As DataRow In mTable.Rows
                If xRow(cProductID) & String.Empty = String.Empty Then
                    'Do nothing
                Else
                    nNumberRow += 1
                    'Insert tables here
                    Dim mItemDT As New OrderVendorDetailEntity
                    With mItemDT
                        .ProductID = xRow(cProductID) & String.Empty
                        .Note = xRow(cDetailClassify) & String.Empty
                        .Description = xRow(cDescription) & String.Empty
                        .Spec = xRow(cDetailSpec) & String.Empty
                        .Quantity = mGetNumBerSQL(xRow(cDetailQuantity1))
                        .Quantity2 = mGetNumBerSQL(xRow(cDetailQuantity2))
                        .UnitPrice = mGetNumBerSQL(xRow(cDetailPrice))
                        .Amount = mGetNumBerSQL(xRow(cDetailAmount))
                        .TaxAmount = mGetNumBerSQL(xRow(cDetailTax))
                        .TaxRate = mGetNumBerSQL(xRow(cDetailTaxRate))
                        .UnitID = xRow(cDetailUnit) & String.Empty
                        .UnitID2 = xRow(cDetailUnit2) & String.Empty
                        .TaxAmount = 0
                        .OrderVendorID = mItemNew.ID
                        .ID = mGetNewID(nNumberRow)
                        Do While mIDDetails.IndexOf(.ID) > -1
                            .ID = mGetNewID(nNumberRow)
                        Loop
                        mIDDetails &= .ID
                    End With
                    OrderVendorDetailBus.AddNew(mItemDT)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Starting to edit the last row appends another blank row, so there is always one empty row
    ''' for entry. This assumes grid row indexes match table row indexes.
    ''' </summary>
    Private Sub grdVendorDetail_CellBeginEdit(ByVal e As Object, ByVal E1 As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        ' In mode mstrOrderVendorStateViewOnly no blank row is added.
        If mTypeNumber = mstrOrderVendorStateViewOnly Then Exit Sub
        If E1.RowIndex = mTable.Rows.Count - 1 Then
            AddDetailRow()
        End If
    End Sub

    Private Sub grdVendorDetail_Enter(ByVal e As Object, ByVal E1 As System.EventArgs) Handles dgDetail.Enter
        If mTypeNumber = mstrOrderVendorStateViewOnly Then Exit Sub
        ' Focus adds the first entry row only when the table has no rows, so re-entering a filled
        ' grid adds nothing.
        If mTable.Rows.Count <> 0 Then Exit Sub
        AddDetailRow()
    End Sub

    Private Sub grdVendorDetail_CellEndEdit(ByVal e As Object, ByVal E1 As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellEndEdit
        Try
            ' Validation is keyed by column name. Any exception is shown through mShowException
            ' instead of leaving the event handler.
            Dim mColumnName As String = dgDetail.Columns(E1.ColumnIndex).Name
            ValidateGridCell(mColumnName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
End Class
