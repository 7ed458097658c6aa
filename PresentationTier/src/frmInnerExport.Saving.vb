' Saves an internal export voucher typed into this form: the header comes from the text boxes and
' combos, and the lines come from the export and import detail tables, all passed to the business
' layer. The "EDITDRAFT" state starts a new chain whose RootID is its own ID. The "ADDNEW" state
' sets status 2 on every record sharing the current record's RootID, then inserts a new record
' carrying the same RootID. mstrID, mintCurrentRecord and mlistInnerExport are updated so they
' point at the newest record. Line IDs come from mGetNewID, and the grid's edit handler adds the
' trailing blank row that Save trims.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule
Partial Public Class frmInnerExport
    Inherits Form

    Private nameScreen As String
    Private SoPhieu As String
    Private ID As String
    ''' <summary>
    ''' The position of the current record in mlistInnerExport. A negative value blocks a revision save.
    ''' </summary>
    Private Index As Integer
    Private ListObject As System.Collections.ArrayList
    Private InnerExportTypeID As Integer
    Private Sign As String
    Private dataTableMaster As DataTable
    ''' <summary>
    ''' Import lines, saved as InnerExportImportDetailEntity with the same mstrID counter as the export
    ''' lines.
    ''' </summary>
    Private dataTableMasterImport As DataTable

    Private Sub grvList_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        ' In View state the handler returns before any row is added, so a read-only voucher never
        ' gains a trailing blank line.
        If strState = "View" Then Exit Sub
        ' Beginning an edit in the last row of mdtbInnerExportDetail calls grvList_AddNewRow. Save later
        ' drops the last row when it has no product.
        If e.RowIndex = mdtbInnerExportDetail.Rows.Count - 1 Then
            grvList_AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' strState is compared upper-cased, so "AddNew" and "ADDNEW" pick the same branch. A state
    ''' matching neither writes no voucher and goes straight to the order update at the end.
    ''' </summary>
    Private Sub Save()
        ' oValue starts empty on each call, so the repeat check below covers only the line IDs
        ' issued during this one save, across both detail tables.
        Dim oValue As String = String.Empty
        ' The count guard keeps RemoveAt from receiving -1 when the export table has no rows at
        ' all.
        If mdtbInnerExportDetail.Rows.Count > 0 Then
            ' The last row of the export table is dropped before saving when it has no product.
            ' The import table is not trimmed and relies only on the empty-ProductID skip.
            If mIsBlankLastRow(mdtbInnerExportDetail, F.ProductID) Then mdtbInnerExportDetail.Rows.RemoveAt(mdtbInnerExportDetail.Rows.Count - 1)
        End If
        If strState.ToUpper() = "EDITDRAFT" Then
            Dim InnerExportBO As InnerExportEntity = New InnerExportEntity()
            With InnerExportBO
                .InnerExportTypeID = mintType
                ' The header always takes mGetNewID(0), while line IDs are requested with 1 and
                ' upward.
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Description = txtContent.Text
                .EmployeeID = txtEmployeeID.Text
                .Receiver = txtReceiver.Text
                .Doccument = txtDocument.Text
                .Number = strInnerExportNumber
                .CustomerID = txtObjectID.Text
                .CustomerName = txtObjectName.Text
                .CustomerAddress = txtAddress.Text
                .CustomerTaxCode = txtTaxCode.Text
                .Extras = mGetNumBerSQL(txtExtras.Text)
                ' Both branches write status 1, so the newest record of a chain is the one left at
                ' 1 while earlier ones are set to 2.
                .Status = 1 ''mode draft, mode waiting for approve
                .Sign = mstrSignInnerExportNumber
                ' Appending String.Empty turns a Nothing SelectedValue into an empty string, so a
                ' voucher with no chosen order stores an empty OrderID.
                .OrderID = cboOrder.SelectedValue & String.Empty
                .Debt = False
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' A draft save makes the record the root of its own chain, which is the RootID the
                ' ADDNEW branch later reads back through mstrID.
                .RootID = .ID
                'Ngay dao han
                If mGetNumberDouble(txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = DateTime.MinValue
                End If
                .ReceivedAmount = mGetNumBerSQL(txtReceivedAmount.Text)
                .StoreID = mStoreID
            End With
            ' The header is written first, and each line below carries InnerExportBO.ID as its
            ' InnerExportID.
            InnerExportBus.AddNew(InnerExportBO)
            ' mstrID and mintCurrentRecord now point at the new record, so a later revision save finds it.
            mstrID = InnerExportBO.ID
            mlistInnerExport.Add(InnerExportBO)
            mintCurrentRecord = mlistInnerExport.Count - 1
            ' iResult is shared by the export loop and the import loop. With three export rows
            ' that have products, those lines use 1 to 3, and the first import line asks for 4.
            Dim iResult As Integer = 0
            For Each dr As DataRow In mdtbInnerExportDetail.Rows
                ' Rows with no ProductID are skipped and do not advance the mstrID counter.
                If dr(F.ProductID) & String.Empty = String.Empty Then Continue For
                iResult += 1
                Dim InnerExportDetailBO As InnerExportDetailEntity = New InnerExportDetailEntity()
                With InnerExportDetailBO
                    .ProductID = dr(F.ProductID) & String.Empty
                    .Code = dr(F.Code) & String.Empty
                    .StoreID = dr(F.storeID) & String.Empty
                    .Note = dr(F.Note) & String.Empty
                    .Description = dr(F.Description) & String.Empty
                    .Spec = dr(F.Spec) & String.Empty
                    .Quantity = mGetNumBerSQL(dr(F.Quantity))
                    .Quantity2 = mGetNumBerSQL(dr(F.Quantity2))
                    .UnitPrice = mGetNumBerSQL(dr(F.UnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(dr(F.UnitPrice2))
                    .Amount = mGetNumBerSQL(dr(F.Amount))
                    .Amount2 = mGetNumBerSQL(dr(F.Amount2))
                    .TaxAmount = mGetNumBerSQL(dr(F.TaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(dr(F.TaxAmount2))
                    ' The cost fields are copied from the row's selling price and amount, so the
                    ' stored cost equals the price entered in the grid.
                    .UnitCostPrice = .UnitPrice
                    .CostAmount = .Amount
                    .TaxRate = mGetNumBerSQL(dr(F.TaxRate))
                    .QtyFinishedProduct = mGetNumBerSQL(dr(F.QtyFinishedProduct))
                    .FinishedProductID = dr(F.FinishedProductID) & String.Empty
                    .FinishedProductName = dr(F.FinishedProductName) & String.Empty
                    .UnitID = dr(F.unitID) & String.Empty
                    .UnitID2 = dr(F.UnitID2) & String.Empty
                    ' The tax amounts read from the row a few lines above are overwritten here.
                    ' Every saved line keeps its TaxRate but stores zero in both tax amounts.
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime
                    .UserID = mUserID
                    .InnerExportID = InnerExportBO.ID
                    .ID = mGetNewID(iResult)
                    ' oValue holds every line mstrID issued in this save. IndexOf is a substring test,
                    ' so an mstrID found anywhere in the joined text, even across two IDs, is
                    ' rejected. The loop ends only once mGetNewID returns an unused value. The
                    ' header mstrID is not part of oValue.
                    While oValue.IndexOf(.ID) > -1
                        .ID = mGetNewID(iResult)
                    End While
                    oValue &= .ID
                End With
                InnerExportDetailBus.AddNew(InnerExportDetailBO)
            Next
            ' Import lines continue the same iResult count and the same oValue, so their IDs are
            ' checked against the export lines issued just before.
            For Each dr As DataRow In mdtbInnerExportImportDetail.Rows
                If dr(F.ProductID) & String.Empty = String.Empty Then Continue For
                iResult += 1
                Dim exportImportDetailBO As InnerExportImportDetailEntity = New InnerExportImportDetailEntity()
                With exportImportDetailBO
                    .ProductID = dr(F.ProductID) & String.Empty
                    .Code = dr(F.Code) & String.Empty
                    ' Import lines also store ProductIDParent. Unlike export lines, they set no
                    ' cost or finished-product fields.
                    .ProductIDParent = dr(F.ProductIDParent) & String.Empty
                    .StoreID = dr(F.storeID) & String.Empty
                    .Note = dr(F.Note) & String.Empty
                    .Description = dr(F.Description) & String.Empty
                    .Spec = dr(F.Spec) & String.Empty
                    .Quantity = mGetNumBerSQL(dr(F.Quantity))
                    .Quantity2 = mGetNumBerSQL(dr(F.Quantity2))
                    .UnitPrice = mGetNumBerSQL(dr(F.UnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(dr(F.UnitPrice2))
                    .Amount = mGetNumBerSQL(dr(F.Amount))
                    .Amount2 = mGetNumBerSQL(dr(F.Amount2))
                    .TaxAmount = mGetNumBerSQL(dr(F.TaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(dr(F.TaxAmount2))
                    .TaxRate = mGetNumBerSQL(dr(F.TaxRate))
                    .UnitID = dr(F.unitID) & String.Empty
                    .UnitID2 = dr(F.UnitID2) & String.Empty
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
        ElseIf strState.ToUpper() = "ADDNEW" Then
            ' With no current record, the method returns at once, which also skips the order
            ' delivery update at the end.
            If mintCurrentRecord < 0 Then Exit Sub
            ' Every record in the current chain is set to status 2 before the new one is added.
            ' The new record therefore keeps status 1 and is not caught by this update.
            InnerExportBus.UpdateStatusByRootID(InnerExportBus.GetItemByKey(mstrID).RootID, 2)
            Dim InnerExportBO As InnerExportEntity = New InnerExportEntity()
            With InnerExportBO
                .InnerExportTypeID = mintType
                ' As in the draft branch, the replacement header gets a fresh ID rather than
                ' reusing mstrID.
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Description = txtContent.Text
                .EmployeeID = txtEmployeeID.Text
                .Receiver = txtReceiver.Text
                .Doccument = txtDocument.Text
                .Number = strInnerExportNumber
                .CustomerID = txtObjectID.Text
                .CustomerName = txtObjectName.Text
                .CustomerAddress = txtAddress.Text
                .CustomerTaxCode = txtTaxCode.Text
                .Extras = mGetNumBerSQL(txtExtras.Text)
                .Status = 1 ''mode draft, mode waiting for approve
                .Sign = mstrSignInnerExportNumber
                .OrderID = cboOrder.SelectedValue & String.Empty
                .Debt = False
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime
                ' This reads the record that mstrID still points to, so it must stay before mstrID is
                ' reassigned below.
                .RootID = InnerExportBus.GetItemByKey(mstrID).RootID
                'Ngay dao han
                If mGetNumberDouble(txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = DateTime.MinValue
                End If
                .ReceivedAmount = mGetNumBerSQL(txtReceivedAmount.Text)
                .StoreID = mStoreID
            End With
            ' The new record is inserted while the old ones stay stored with status 2.
            InnerExportBus.AddNew(InnerExportBO)
            ' The list entry is replaced in place, so mintCurrentRecord still indexes the same
            ' position and now holds the replacement.
            mlistInnerExport(mintCurrentRecord) = InnerExportBO
            ' From here on, mstrID names the replacement. A later ADDNEW save reads its RootID,
            ' which is still the chain's original root.
            mstrID = InnerExportBO.ID
            ' Line numbering restarts at 0 for this save, as in the draft branch, with oValue
            ' guarding against repeats.
            Dim iResult As Integer = 0
            For Each dr As DataRow In mdtbInnerExportDetail.Rows
                If dr(F.ProductID) & String.Empty = String.Empty Then Continue For
                iResult += 1
                Dim InnerExportDetailBO As InnerExportDetailEntity = New InnerExportDetailEntity()
                With InnerExportDetailBO
                    .ProductID = dr(F.ProductID) & String.Empty
                    .Code = dr(F.Code) & String.Empty
                    .StoreID = dr(F.storeID) & String.Empty
                    .Note = dr(F.Note) & String.Empty
                    .Description = dr(F.Description) & String.Empty
                    .Spec = dr(F.Spec) & String.Empty
                    .Quantity = mGetNumBerSQL(dr(F.Quantity))
                    .Quantity2 = mGetNumBerSQL(dr(F.Quantity2))
                    .UnitPrice = mGetNumBerSQL(dr(F.UnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(dr(F.UnitPrice2))
                    .Amount = mGetNumBerSQL(dr(F.Amount))
                    .Amount2 = mGetNumBerSQL(dr(F.Amount2))
                    .TaxAmount = mGetNumBerSQL(dr(F.TaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(dr(F.TaxAmount2))
                    .UnitCostPrice = .UnitPrice
                    .CostAmount = .Amount
                    .TaxRate = mGetNumBerSQL(dr(F.TaxRate))
                    .QtyFinishedProduct = mGetNumBerSQL(dr(F.QtyFinishedProduct))
                    .FinishedProductID = dr(F.FinishedProductID) & String.Empty
                    .FinishedProductName = dr(F.FinishedProductName) & String.Empty
                    .UnitID = dr(F.unitID) & String.Empty
                    .UnitID2 = dr(F.UnitID2) & String.Empty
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
            ' Import lines follow the same rules as in the draft branch: blank ProductID rows are
            ' skipped, and numbering continues from the export lines.
            For Each dr As DataRow In mdtbInnerExportImportDetail.Rows
                If dr(F.ProductID) & String.Empty = String.Empty Then Continue For
                iResult += 1
                Dim exportImportDetailBO As InnerExportImportDetailEntity = New InnerExportImportDetailEntity()
                With exportImportDetailBO
                    .ProductID = dr(F.ProductID) & String.Empty
                    .Code = dr(F.Code) & String.Empty
                    .ProductIDParent = dr(F.ProductIDParent) & String.Empty
                    .StoreID = dr(F.storeID) & String.Empty
                    .Note = dr(F.Note) & String.Empty
                    .Description = dr(F.Description) & String.Empty
                    .Spec = dr(F.Spec) & String.Empty
                    .Quantity = mGetNumBerSQL(dr(F.Quantity))
                    .Quantity2 = mGetNumBerSQL(dr(F.Quantity2))
                    .UnitPrice = mGetNumBerSQL(dr(F.UnitPrice))
                    .UnitPrice2 = mGetNumBerSQL(dr(F.UnitPrice2))
                    .Amount = mGetNumBerSQL(dr(F.Amount))
                    .Amount2 = mGetNumBerSQL(dr(F.Amount2))
                    .TaxAmount = mGetNumBerSQL(dr(F.TaxAmount))
                    .TaxAmount2 = mGetNumBerSQL(dr(F.TaxAmount2))
                    .TaxRate = mGetNumBerSQL(dr(F.TaxRate))
                    .UnitID = dr(F.unitID) & String.Empty
                    .UnitID2 = dr(F.UnitID2) & String.Empty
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

        ' This runs after either branch, and also when strState matches neither. An unchecked
        ' box writes 0, so it clears an earlier delivered mark.
        If cboOrder.SelectedValue & String.Empty <> String.Empty Then
            ' The order is read, given its new delivery status and written back whole. It is only
            ' touched when the combo has a selected value.
            Dim OrderBO As OrderEntity = OrderBus.GetItemByKey(cboOrder.SelectedValue & String.Empty)
            If chkIsDelivery.Checked Then
                OrderBO.DeliveryStatus = 1
            Else
                OrderBO.DeliveryStatus = 0
            End If
            OrderBus.Update(OrderBO)
        End If
    End Sub

End Class
