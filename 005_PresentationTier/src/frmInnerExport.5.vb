Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Partial Public Class frmInnerExport
    Inherits Form

    Private nameScreen As String
    ''' <summary>
    ''' Copied unchanged into Number on every saved version.
    ''' </summary>
    Private SoPhieu As String
    Private ID As String
    ''' <summary>
    ''' The position of the current record in ListObject. A negative value blocks a revision save.
    ''' </summary>
    Private Index As Integer
    Private ListObject As System.Collections.ArrayList
    Private InnerExportTypeID As Integer
    Private Sign As String
    ''' <summary>
    ''' Export lines. Save removes its last row.
    ''' </summary>
    Private dataTableMaster As DataTable
    ''' <summary>
    ''' Import lines, saved as InnerExportImportDetailEntity with the same ID counter as the export
    ''' lines.
    ''' </summary>
    Private dataTableMasterImport As DataTable

    Private Sub grvList_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles MyBase.Load
        ' In view mode no rows are added.
        If nameScreen = "View" Then Exit Sub
        ' Beginning an edit in the last row of dataTableMaster calls grvList_AddNewRow. Save later
        ' drops the last row.
        If e.RowIndex = dataTableMaster.Rows.Count - 1 Then
            grvList_AddNewRow()
        End If
    End Sub

    Private Sub Save()
        Dim oValue As String = String.Empty
        If dataTableMaster.Rows.Count > 0 Then
            ' The last row of the export table is always dropped before saving, even if it holds
            ' data. The import table is not trimmed and relies only on the empty-ProductID skip.
            dataTableMaster.Rows.RemoveAt(dataTableMaster.Rows.Count - 1)
        End If
        ' This comparison ignores case, while the "View" check at the start of
        ' grvList_CellBeginEdit does not.
        If nameScreen.ToUpper() = "EDITDRAFT" Then
            Dim InnerExportBO As InnerExportEntity = New InnerExportEntity()
            With InnerExportBO
                .InnerExportTypeID = InnerExportTypeID
                .ID = mGetNewID(0)
                .Date = dtpDate.Text
                .Description = txtDescription.Text
                .EmployeeID = txtEmployeeID.Text
                .Receiver = txtReceiver.Text
                .Doccument = txtDoccument.Text
                .Number = SoPhieu
                .CustomerID = txtCustomerID.Text
                .CustomerName = txtCustomerName.Text
                .CustomerAddress = txtAddress.Text
                .CustomerTaxCode = txtTaxCode.Text
                .Extras = mGetNumBerSQL(txtExtra.Text)
                .Status = 1 ''mode draft, mode waiting for approve
                .Sign = Sign
                ' Concatenating with String.Empty turns a missing selection into an empty string,
                ' which means no linked order.
                .OrderID = cboMasterExport.SelectedValue & String.Empty
                .Debt = False
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' A new document is the root of its own version chain.
                .RootID = .ID
                'Ngay dao han
                If mGetNumberDouble(txtDueDay.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDay.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDay.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = DateTime.MinValue
                End If
                .ReceivedAmount = mGetNumBerSQL(txtReceivedAmount.Text)
                .StoreID = mStoreID
            End With
            InnerExportBus.AddNew(InnerExportBO)
            ' ID and Index now point at the new record, so a later revision save finds it.
            ID = InnerExportBO.ID
            ListObject.Add(InnerExportBO)
            Index = ListObject.Count - 1
            ' The counter is shared with the import loop, so import line IDs continue from it.
            ' With 3 export lines, the first import line uses 4.
            Dim iResult As Integer = 0
            For Each dr As DataRow In dataTableMaster.Rows
                ' Rows with no ProductID are skipped and do not advance the ID counter.
                If dr(InnerExportDetailEntity.fldProductID) & String.Empty = String.Empty Then Continue For
                iResult += 1
                Dim InnerExportDetailBO As InnerExportDetailEntity = New InnerExportDetailEntity()
                With InnerExportDetailBO
                    .ProductID = dr(InnerExportDetailEntity.fldProductID) & String.Empty
                    .Code = dr(InventoryEntity.fldCode) & String.Empty
                    .StoreID = dr(StoreEntity.fldID) & String.Empty
                    .Note = dr(InnerExportDetailEntity.fldNote) & String.Empty
                    .Description = dr(InnerExportDetailEntity.fldDescription) & String.Empty
                    .Spec = dr(InnerExportDetailEntity.fldSpec) & String.Empty
                    .Quantity = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQuantity))
                    .Quantity2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQuantity2))
                    .UnitPrice = mGetNumBerSQL(dr(InnerExportDetailEntity.fldUnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldUnitPrice2))
                    .Amount = mGetNumBerSQL(dr(InnerExportDetailEntity.fldAmount))
                    .Amount2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldAmount2))
                    .TaxAmount = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxAmount2))
                    ' The cost price and cost amount are copied from the sale price and amount of
                    ' the same line.
                    .UnitCostPrice = .UnitPrice
                    .CostAmount = .Amount
                    .TaxRate = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxRate))
                    .QtyFinishedProduct = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQtyFinishedProduct))
                    .FinishedProductID = dr(InnerExportDetailEntity.fldFinishedProductID) & String.Empty
                    .FinishedProductName = dr(InnerExportDetailEntity.fldFinishedProductName) & String.Empty
                    .UnitID = dr(UnitEntity.fldID) & String.Empty
                    .UnitID2 = dr(InnerExportDetailEntity.fldUnitID2) & String.Empty
                    ' The tax amounts read above are overwritten, so every line is saved with zero
                    ' tax amounts. TaxRate keeps the grid value.
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .InnerExportID = InnerExportBO.ID
                    .ID = mGetNewID(iResult)
                    ' oValue holds every line ID issued in this save. IndexOf is a substring test,
                    ' so an ID found anywhere in the joined text, even across two IDs, is
                    ' rejected. The loop ends only once mGetNewID returns an unused value. The
                    ' header ID is not part of oValue.
                    While oValue.IndexOf(.ID) > -1
                        .ID = mGetNewID(iResult)
                    End While
                    oValue &= .ID
                End With
                InnerExportDetailBus.AddNew(InnerExportDetailBO)
            Next
            For Each dr As DataRow In dataTableMasterImport.Rows
                If dr(InnerExportDetailEntity.fldProductID) & String.Empty = String.Empty Then Continue For
                iResult += 1
                ' Unlike export lines, import lines also keep ProductIDParent and carry no cost or
                ' finished-product fields.
                Dim exportImportDetailBO As InnerExportImportDetailEntity = New InnerExportImportDetailEntity()
                With exportImportDetailBO
                    .ProductID = dr(InnerExportDetailEntity.fldProductID) & String.Empty
                    .Code = dr(InventoryEntity.fldCode) & String.Empty
                    .ProductIDParent = dr(InnerExportDetailEntity.fldProductIDParent) & String.Empty
                    .StoreID = dr(StoreEntity.fldID) & String.Empty
                    .Note = dr(InnerExportDetailEntity.fldNote) & String.Empty
                    .Description = dr(InnerExportDetailEntity.fldDescription) & String.Empty
                    .Spec = dr(InnerExportDetailEntity.fldSpec) & String.Empty
                    .Quantity = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQuantity))
                    .Quantity2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQuantity2))
                    .UnitPrice = mGetNumBerSQL(dr(InnerExportDetailEntity.fldUnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldUnitPrice2))
                    .Amount = mGetNumBerSQL(dr(InnerExportDetailEntity.fldAmount))
                    .Amount2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldAmount2))
                    .TaxAmount = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxAmount2))
                    .TaxRate = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxRate))
                    .UnitID = dr(UnitEntity.fldID) & String.Empty
                    .UnitID2 = dr(InnerExportDetailEntity.fldUnitID2) & String.Empty
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .InnerExportID = InnerExportBO.ID
                    .ID = mGetNewID(iResult)
                    While oValue.IndexOf(.ID) > -1
                        .ID = mGetNewID(iResult)
                    End While
                    oValue &= .ID
                End With
                InnerExportImportDetailBus.AddNew(exportImportDetailBO)
            Next
        ElseIf nameScreen.ToUpper() = "ADDNEW" Then
            ' With no current record there is nothing to revise. The trailing export row has
            ' already been removed by this point.
            If Index < 0 Then Exit Sub
            ' Every version sharing this RootID is set to status 2 before the new version is
            ' added. Keep this ahead of AddNew, or the new version would share the RootID and be
            ' retired with the rest.
            InnerExportBus.UpdateStatusByRootID(InnerExportBus.GetItemByKey(ID).RootID, 2)
            Dim InnerExportBO As InnerExportEntity = New InnerExportEntity()
            With InnerExportBO
                .InnerExportTypeID = InnerExportTypeID
                .ID = mGetNewID(0)
                .Date = dtpDate.Text
                .Description = txtDescription.Text
                .EmployeeID = txtEmployeeID.Text
                .Receiver = txtReceiver.Text
                .Doccument = txtDoccument.Text
                .Number = SoPhieu
                .CustomerID = txtCustomerID.Text
                .CustomerName = txtCustomerName.Text
                .CustomerAddress = txtAddress.Text
                .CustomerTaxCode = txtTaxCode.Text
                .Extras = mGetNumBerSQL(txtExtra.Text)
                .Status = 1 ''mode draft, mode waiting for approve
                .Sign = Sign
                .OrderID = cboMasterExport.SelectedValue & String.Empty
                .Debt = False
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' This reads the record that ID still points to, so it must stay before ID is
                ' reassigned below.
                .RootID = InnerExportBus.GetItemByKey(ID).RootID
                'Ngay dao han
                If mGetNumberDouble(txtDueDay.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDay.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDay.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = DateTime.MinValue
                End If
                .ReceivedAmount = mGetNumBerSQL(txtReceivedAmount.Text)
                .StoreID = mStoreID
            End With
            InnerExportBus.AddNew(InnerExportBO)
            ' A revision replaces its list entry in place instead of appending.
            ListObject(Index) = InnerExportBO
            ID = InnerExportBO.ID
            Dim iResult As Integer = 0
            For Each dr As DataRow In dataTableMaster.Rows
                If dr(InnerExportDetailEntity.fldProductID) & String.Empty = String.Empty Then Continue For
                iResult += 1
                Dim InnerExportDetailBO As InnerExportDetailEntity = New InnerExportDetailEntity()
                With InnerExportDetailBO
                    .ProductID = dr(InnerExportDetailEntity.fldProductID) & String.Empty
                    .Code = dr(InventoryEntity.fldCode) & String.Empty
                    .StoreID = dr(StoreEntity.fldID) & String.Empty
                    .Note = dr(InnerExportDetailEntity.fldNote) & String.Empty
                    .Description = dr(InnerExportDetailEntity.fldDescription) & String.Empty
                    .Spec = dr(InnerExportDetailEntity.fldSpec) & String.Empty
                    .Quantity = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQuantity))
                    .Quantity2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQuantity2))
                    .UnitPrice = mGetNumBerSQL(dr(InnerExportDetailEntity.fldUnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldUnitPrice2))
                    .Amount = mGetNumBerSQL(dr(InnerExportDetailEntity.fldAmount))
                    .Amount2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldAmount2))
                    .TaxAmount = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxAmount2))
                    .UnitCostPrice = .UnitPrice
                    .CostAmount = .Amount
                    .TaxRate = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxRate))
                    .QtyFinishedProduct = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQtyFinishedProduct))
                    .FinishedProductID = dr(InnerExportDetailEntity.fldFinishedProductID) & String.Empty
                    .FinishedProductName = dr(InnerExportDetailEntity.fldFinishedProductName) & String.Empty
                    .UnitID = dr(UnitEntity.fldID) & String.Empty
                    .UnitID2 = dr(InnerExportDetailEntity.fldUnitID2) & String.Empty
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .InnerExportID = InnerExportBO.ID
                    .ID = mGetNewID(iResult)
                    While oValue.IndexOf(.ID) > -1
                        .ID = mGetNewID(iResult)
                    End While
                    oValue &= .ID
                End With
                InnerExportDetailBus.AddNew(InnerExportDetailBO)
            Next
            For Each dr As DataRow In dataTableMasterImport.Rows
                If dr(InnerExportDetailEntity.fldProductID) & String.Empty = String.Empty Then Continue For
                iResult += 1
                Dim exportImportDetailBO As InnerExportImportDetailEntity = New InnerExportImportDetailEntity()
                With exportImportDetailBO
                    .ProductID = dr(InnerExportDetailEntity.fldProductID) & String.Empty
                    .Code = dr(InventoryEntity.fldCode) & String.Empty
                    .ProductIDParent = dr(InnerExportDetailEntity.fldProductIDParent) & String.Empty
                    .StoreID = dr(StoreEntity.fldID) & String.Empty
                    .Note = dr(InnerExportDetailEntity.fldNote) & String.Empty
                    .Description = dr(InnerExportDetailEntity.fldDescription) & String.Empty
                    .Spec = dr(InnerExportDetailEntity.fldSpec) & String.Empty
                    .Quantity = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQuantity))
                    .Quantity2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldQuantity2))
                    .UnitPrice = mGetNumBerSQL(dr(InnerExportDetailEntity.fldUnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldUnitPrice2))
                    .Amount = mGetNumBerSQL(dr(InnerExportDetailEntity.fldAmount))
                    .Amount2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldAmount2))
                    .TaxAmount = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxAmount2))
                    .TaxRate = mGetNumBerSQL(dr(InnerExportDetailEntity.fldTaxRate))
                    .UnitID = dr(UnitEntity.fldID) & String.Empty
                    .UnitID2 = dr(InnerExportDetailEntity.fldUnitID2) & String.Empty
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .InnerExportID = InnerExportBO.ID
                    .ID = mGetNewID(iResult)
                    While oValue.IndexOf(.ID) > -1
                        .ID = mGetNewID(iResult)
                    End While
                    oValue &= .ID
                End With
                InnerExportImportDetailBus.AddNew(exportImportDetailBO)
            Next
        End If

        ' This runs after either branch, and also when nameScreen matches neither. An unchecked
        ' box writes 0, so it clears an earlier delivered mark.
        If cboMasterExport.SelectedValue & String.Empty <> String.Empty Then
            Dim OrderBO As OrderEntity = OrderBus.GetItemByKey(cboMasterExport.SelectedValue & String.Empty)
            If chkDeliveryStatus.Checked Then
                OrderBO.DeliveryStatus = 1
            Else
                OrderBO.DeliveryStatus = 0
            End If
            OrderBus.Update(OrderBO)
        End If
    End Sub

End Class
