' Saves an export voucher built from the form's fields and its detail grid, and holds grid
' handlers that keep a blank entry row available. In add mode, mSaveNormal inserts a header that
' is its own root, then one detail record per data row with a product, and one sub-record per row
' of the DataTable kept in the matching grid row's Tag. In edit or view mode, it sets status 2 on
' the old voucher's chain and inserts a new header under the same root, store and sign. It then
' repoints sale returns and receipts to the new header and inserts fresh details the same way.
' Both paths share strIdTrackingDeduction to reject IDs already handed out during this save, and
' both end by setting the chosen order's delivery status from the checkbox.
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Partial Public Class frmExport2
  Inherits Form



  ''' <summary>
  ''' Writes the voucher according to strFormMode, which is compared upper-cased. A mode other than
  ''' ADD, EDIT or VIEW writes no voucher but still reaches the order delivery update at the end.
  ''' </summary>
  Private Sub mSaveNormal()
    'Save Export
    Dim strIdTrackingDeduction As String = String.Empty
    If strFormMode.ToUpper = "ADD" Then
      Dim ExportEnt As New ExportEntity
      With ExportEnt
        ' The header takes index 0, while detail records take 1, 2, … and sub-records restart at 1
        ' under each detail.
        .ID = mGetNewID(0)
        .Date = CDate(txtDat.Text)
        .Description = txtContent.Text
        .EmployeeID = txtEmployeeID.Text
        .Receiver = txtReceiver.Text
        .Doccument = txtDocument.Text
        .Number = strOldFormNumber
        .CustomerID = txtObjectID.Text
        .CustomerName = txtObjectName.Text
        .CustomerAddress = txtAddress.Text
        .CustomerTaxCode = txtTaxCode.Text
        .Extras = mGetNumBerSQL(txtExtras.text)
        .Status = 1
        .ExportTypeID = intExportTypeID
        ' Concatenating with String.Empty turns a missing selection into an empty string instead
        ' of Nothing.
        .OrderID = Me.cboOrder.SelectedValue & String.Empty
        .Debt = False
        .UserID = mUserID
        .UpdateTime = GlobalBus.getServerDatetime()
        ' A new voucher is the root of its own revision chain, and later edits keep this RootID.
        .RootID = .ID
        ' A positive day count sets a due date, so Date plus 30 days for "30". Zero, negative or
        ' unreadable text stores 0 days and no due date.
        If mGetNumberDouble(Me.txtDueDayQuantity.Text) > 0 Then
          .DueDayQuantity = mGetNumBerSQL(Me.txtDueDayQuantity.Text)
          .DueDate = .Date.AddDays(mGetNumberDouble(Me.txtDueDayQuantity.Text))
        Else
          .DueDayQuantity = 0
          .DueDate = Nothing
        End If
        .ReceivedAmount = mGetNumBerSQL(Me.txtReceivedAmount.Text)
        .StoreID = mStoreID
        .Sign = strExportTypeSign
        .customerTel = Me.txtCustomerTel.Text
        .deliveryAddress = Me.txtDeliveryAddress.Text
      End With
      ExportBus.AddNew(ExportEnt)
      ' strIDMaster must point at the inserted header, because the edit branch looks the voucher
      ' up by this key.
      strIDMaster = ExportEnt.ID
      arListObject.Add(ExportEnt)
      ' intIndex indexes the voucher just added, so a later Edit replaces this entry in arListObject.
      intIndex = arListObject.Count - 1

      Dim detailIndex As Integer = 0
      For Each r As DataRow In dtbExportDetail.Rows
        ' Rows without a product are skipped before detailIndex advances, so saved rows are
        ' numbered consecutively: product, blank, product gives indexes 1 and 2.
        If (r(ColumnProductID) & String.Empty) = String.Empty Then
          Continue For
        End If
        detailIndex = detailIndex + 1
        Dim ExportDetailEnt As New ExportDetailEntity
        With ExportDetailEnt
          .ProductID = r(ColumnProductID) & String.Empty
          .Code = r(automaticcode.ColumnName) & String.Empty
          .StoreID = r(btb.ColumnName) & String.Empty
          .Note = r(btl.ColumnName) & String.Empty
          .Description = r(beList.ColumnName) & String.Empty
          .Spec = r(Spec.ColumnName) & String.Empty

          .Quantity = mGetNumBerSQL(r(ColumnQuantity))
          .QuantityForAmount = mGetNumBerSQL(r(QuantityForAmount.ColumnName))
          .Quantity2 = mGetNumBerSQL(r(QuantityScale.ColumnName))

          .UnitPrice = mGetNumBerSQL(r(UnitPrice.ColumnName))
          .UnitPrice2 = mGetNumBerSQL(r(UnitPrice2.ColumnName))
          .Amount = mGetNumBerSQL(r(Amount.ColumnName))
          .Amount2 = mGetNumBerSQL(r(Amount2.ColumnName))
          .UnitCostPrice = mGetNumBerSQL(r(UnitCostPrice.ColumnName))
          .CostAmount = mGetNumBerSQL(r(CostAmount.ColumnName))
          .TaxAmount = mGetNumBerSQL(r(TaxAmount.ColumnName))
          .TaxAmount2 = mGetNumBerSQL(r(TaxAmount2.ColumnName))
          .TaxRate = mGetNumBerSQL(r(TaxRate.ColumnName))
          .UnitID = r(UnitID.ColumnName) & String.Empty
          .UnitID2 = r(UnitID2.ColumnName) & String.Empty
          .ProcessingTypeID = r(ProcessingTypeID.ColumnName) & String.Empty
          .ProcessingRate = mGetNumBerSQL(r(ProcessingRate.ColumnName))
          ' The tax amounts read from the row just above are overwritten here, so detail records
          ' are stored with zero tax amounts.
          .TaxAmount = 0
          .TaxAmount2 = 0
          .UpdateTime = GlobalBus.getServerDatetime()
          .UserID = mUserID
          .ExportID = ExportEnt.ID
          .ID = mGetNewID(detailIndex)
          ' A generated ID is retried while it appears anywhere in the string of IDs already
          ' issued in this save. Detail and sub-record IDs share that string, so neither kind
          ' repeats the other.
          While strIdTrackingDeduction.IndexOf(.ID) > -1
            .ID = mGetNewID(detailIndex)
          End While
          strIdTrackingDeduction &= .ID

        End With
        ExportDetailBus.AddNew(ExportDetailEnt)
        'Add data Export Detail 2
        Dim drGrid As System.Windows.Forms.DataGridViewRow
        ' The sub-measurements come from the grid row bound to this data row, whatever rows come
        ' before it and however the grid is sorted.
        drGrid = mGetGridRowOfDataRow(Me.dgDetail, r)
        ' Only grid rows whose Tag holds a DataTable produce sub-records, and a row with no Tag
        ' saves just its detail record.
        If drGrid.Tag IsNot Nothing Then
          Dim dtsAccount As DataTable = CType(drGrid.Tag, DataTable)

          Dim subIndex As Integer = 1
          For Each drTmp As DataRow In dtsAccount.Rows

            Dim ExportDetailEnt2 As New ExportDetail2Entity
            With ExportDetailEnt2

              ' Each sub-record links to the detail ID that was generated and inserted just above.
              .exportDetailID = ExportDetailEnt.ID
              .Note = drTmp(clqNote.ColumnName) & (String.Empty)
              .Qty1 = mGetNumBerSQL(drTmp(qty.ColumnName))
              .Qty2 = mGetNumBerSQL(drTmp(Qty1.ColumnName))
              .Qty3 = mGetNumBerSQL(drTmp(clqFence.ColumnName))
              .ID = mGetNewID(subIndex)
              While strIdTrackingDeduction.IndexOf(.ID) > -1
                .ID = mGetNewID(subIndex)
              End While
              strIdTrackingDeduction &= .ID
            End With
            ExportDetail2Bus.AddNew(ExportDetailEnt2)

            subIndex += 1
          Next

        End If
      Next

    ElseIf strFormMode.ToUpper = "EDIT" Or strFormMode.ToUpper = "VIEW" Then
      ' A negative intIndex means no loaded voucher is in arListObject. The sub exits here, so
      ' neither the voucher nor the order delivery status is changed.
      If intIndex < 0 Then Return

      ' The old chain is given status 2, keyed by the current voucher's RootID, before the new
      ' revision with status 1 is inserted under that same root.
      ExportBus.UpdateStatusByRootID(ExportBus.GetItemByKey(strIDMaster).RootID, 2)

      'Add data Export
      Dim ExportEnt As New ExportEntity
      ' The old voucher is read again to copy its RootID, StoreID and Sign into the revision.
      Dim oldExportEnt As ExportEntity = ExportBus.GetItemByKey(strIDMaster)
      With ExportEnt
        .ID = mGetNewID(0)
        .Date = CDate(txtDat.Text)
        .Description = txtContent.Text
        .EmployeeID = txtEmployeeID.Text
        .Receiver = txtReceiver.Text
        .Doccument = txtDocument.Text
        .Number = strOldFormNumber
        .CustomerID = txtObjectID.Text
        .CustomerName = txtObjectName.Text
        .CustomerAddress = txtAddress.Text
        .CustomerTaxCode = txtTaxCode.Text
        .Extras = mGetNumBerSQL(txtExtras.text)
        .Status = 1
        .ExportTypeID = intExportTypeID
        .OrderID = Me.cboOrder.SelectedValue & String.Empty
        .Debt = False
        .UserID = mUserID
        .UpdateTime = GlobalBus.getServerDatetime()
        ' The root, store and sign come from the old voucher, not from mStoreID and strExportTypeSign, so the
        ' revision stays in the same chain and store.
        .RootID = oldExportEnt.RootID
        If mGetNumberDouble(Me.txtDueDayQuantity.Text) > 0 Then
          .DueDayQuantity = mGetNumBerSQL(Me.txtDueDayQuantity.Text)
          .DueDate = .Date.AddDays(mGetNumberDouble(Me.txtDueDayQuantity.Text))
        Else
          .DueDayQuantity = 0
          .DueDate = Nothing
        End If
        .ReceivedAmount = mGetNumBerSQL(Me.txtReceivedAmount.Text)
        .StoreID = oldExportEnt.StoreID & String.Empty
        .Sign = oldExportEnt.Sign & String.Empty
        .customerTel = Me.txtCustomerTel.Text
        .deliveryAddress = Me.txtDeliveryAddress.Text
      End With
      ' The new header must exist before the two calls below. They move sale returns and receipts
      ' from the old ID in strIDMaster to the new ID, so strIDMaster is only replaced afterwards.
      ExportBus.AddNew(ExportEnt)

      'Update chung tu goc = ke hoach moi
      SaleReturnBus.UpdateExportID(strIDMaster, ExportEnt.ID)
      ReceiptBus.UpdateExportID(strIDMaster, ExportEnt.ID)
      ' The list entry at intIndex is replaced in place, so the form's list holds the newest
      ' revision instead of gaining a second entry.
      arListObject(intIndex) = ExportEnt

      ' A later edit chains from this new header, whose RootID is still the original root.
      strIDMaster = ExportEnt.ID

      Dim detailIndex As Integer = 0
      ' Details are inserted fresh under the new ExportID, while the old header's detail records
      ' are left as they are.
      For Each r As DataRow In dtbExportDetail.Rows
        If (r(ColumnProductID) & String.Empty) = String.Empty Then
          Continue For
        End If
        detailIndex = detailIndex + 1
        Dim ExportDetailEnt As New ExportDetailEntity
        With ExportDetailEnt
          .ProductID = r(ColumnProductID) & String.Empty
          .Code = r(automaticcode.ColumnName) & String.Empty
          .StoreID = r(btb.ColumnName) & String.Empty
          .Note = r(btl.ColumnName) & String.Empty
          .Description = r(beList.ColumnName) & String.Empty
          .Spec = r(Spec.ColumnName) & String.Empty

          .Quantity = mGetNumBerSQL(r(ColumnQuantity))
          .QuantityForAmount = mGetNumBerSQL(r(QuantityForAmount.ColumnName))
          .Quantity2 = mGetNumBerSQL(r(QuantityScale.ColumnName))
          .UnitPrice = mGetNumBerSQL(r(UnitPrice.ColumnName))
          .UnitPrice2 = mGetNumBerSQL(r(UnitPrice2.ColumnName))
          .Amount = mGetNumBerSQL(r(Amount.ColumnName))
          .Amount2 = mGetNumBerSQL(r(Amount2.ColumnName))
          .UnitCostPrice = mGetNumBerSQL(r(UnitCostPrice.ColumnName))
          .CostAmount = mGetNumBerSQL(r(CostAmount.ColumnName))
          .TaxAmount = mGetNumBerSQL(r(TaxAmount.ColumnName))
          .TaxAmount2 = mGetNumBerSQL(r(TaxAmount2.ColumnName))
          .TaxRate = mGetNumBerSQL(r(TaxRate.ColumnName))
          .UnitID = r(UnitID.ColumnName) & String.Empty
          .UnitID2 = r(UnitID2.ColumnName) & String.Empty
          .ProcessingTypeID = r(ProcessingTypeID.ColumnName) & String.Empty
          .ProcessingRate = mGetNumBerSQL(r(ProcessingRate.ColumnName))
          .TaxAmount = 0
          .TaxAmount2 = 0
          .UpdateTime = GlobalBus.getServerDatetime()
          .UserID = mUserID
          .ExportID = ExportEnt.ID
          .ID = mGetNewID(detailIndex)
          While strIdTrackingDeduction.IndexOf(.ID) > -1
            .ID = mGetNewID(detailIndex)
          End While
          strIdTrackingDeduction &= .ID

        End With
        ExportDetailBus.AddNew(ExportDetailEnt)

        'Add data Export Detail 2
        Dim drGrid As System.Windows.Forms.DataGridViewRow
        drGrid = mGetGridRowOfDataRow(Me.dgDetail, r)
        ' As in the add branch, sub-records come only from grid rows whose Tag holds a DataTable,
        ' and subIndex restarts at 1 for each detail.
        If drGrid.Tag IsNot Nothing Then
          Dim dtsAccount As DataTable = CType(drGrid.Tag, DataTable)

          Dim subIndex As Integer = 1
          For Each drTmp As DataRow In dtsAccount.Rows

            Dim ExportDetailEnt2 As New ExportDetail2Entity
            With ExportDetailEnt2

              .exportDetailID = ExportDetailEnt.ID
              .Note = drTmp(clqNote.ColumnName) & (String.Empty)
              .Qty1 = mGetNumBerSQL(drTmp(qty.ColumnName))
              .Qty2 = mGetNumBerSQL(drTmp(Qty1.ColumnName))
              .Qty3 = mGetNumBerSQL(drTmp(clqFence.ColumnName))
              .ID = mGetNewID(subIndex)
              While strIdTrackingDeduction.IndexOf(.ID) > -1
                .ID = mGetNewID(subIndex)
              End While
              strIdTrackingDeduction &= .ID
            End With
            ExportDetail2Bus.AddNew(ExportDetailEnt2)

            subIndex += 1
          Next

        End If
      Next

    End If

    'Update delivery status
    If cboOrder.SelectedValue & String.Empty <> String.Empty Then
      ' This runs after either branch, but only when an order is selected. Checked sets
      ' DeliveryStatus to 1, and unchecked sets it to 0.
      Dim orderEnti As OrderEntity = OrderBus.GetItemByKey(cboOrder.SelectedValue & String.Empty)
      If chkIsDelivery.Checked = True Then
        orderEnti.DeliveryStatus = 1
      Else
        orderEnti.DeliveryStatus = 0
      End If
      OrderBus.Update(orderEnti)
    End If

  End Sub


  ''' <summary>
  ''' Validating the row at the last index of dtbExportDetail appends another blank row through
  ''' plINSERTProto, so the user always has an entry row. The import-from-supplier mode, matched
  ''' case-sensitively here, adds no rows.
  ''' </summary>
  Private Sub DataGridView1_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
    If strFormMode = "Import Order From Supplier" Then Return
    If e.RowIndex = dtbExportDetail.Rows.Count - 1 Then
      plINSERTProto()
    End If
  End Sub

  ''' <summary>
  ''' Guarantees at least one row in an empty detail table, again except in the import-from-supplier
  ''' mode.
  ''' </summary>
  Private Sub AddFirstRowIfEmpty(ByVal sender As Object, ByVal e As System.EventArgs)
    If strFormMode = "Import Order From Supplier" Then Return
    If dtbExportDetail.Rows.Count = 0 Then
      plINSERTProto()
    End If
  End Sub

  ''' <summary>
  ''' Passes the changed column's name to ProcessPRGrid. Any exception is shown through
  ''' mShowException and not raised out of the grid event.
  ''' </summary>
  Private Sub DataGridViewPR_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    Try
      Dim columnNames As String = dgDetail.Columns(e.ColumnIndex).Name
      ProcessPRGrid(columnNames)
    Catch ex As Exception
      mShowException(ex)
    End Try
  End Sub

End Class
