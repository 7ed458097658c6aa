' Saves an export document from the form, writing header records, detail rows and second-level
' detail rows through the business-tier classes. AddItem handles two modes, chosen by mStrStatus.
' In the first mode it inserts a new header that starts its own RootID chain. In the second mode
' it sets the whole chain to status 2 and inserts a replacement header with the old RootID, then
' moves sale returns and receipts onto the new header. In both modes details come from mdtDetail,
' and the second-level lines come from a DataTable kept in each matching grid row's Tag;
' strIDMaster and mIntRowIndex track the current header inside arListObject. The grid handlers
' call dgvList_New_In at the end of or on entering an empty grid, and pass changed column names to
' the totals calculation.
Imports EntityTier
Imports BussinessTier
Imports System.Windows.Forms.DataGridView
Imports DataAccessTier
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports SMmodule

Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Vị trí array list Exporty của master
    ''' </summary>
    ''' <remarks></remarks>
    ''' <summary>
    ''' Xác định kiểu của đối tượng export: DHB, PNK trả tiền ngay, ..
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub AddItem()
        ' Collects every detail and detail-2 ID generated in this call, so the While loops can
        ' reject an ID already handed out. IndexOf is a substring search, so an ID that occurs
        ' anywhere inside the joined string is also rejected.
        Dim strIDVchar As String = String.Empty
        'kiem tra
        If mStrStatus.ToUpper = g.ax(736421666) Then 'add moi
            'add export
            Dim export As New ExportEntity
            With export
                ' The header asks mGetNewID for argument 0, while the detail rows use a running
                ' counter starting at 1.
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Description = txtContent.Text
                .EmployeeID = txtEmployeeID.Text
                .Receiver = txtReceiver.Text
                .Doccument = txtDocument.Text
                .Number = Me.mStrNumber
                .CustomerID = txtObjectID.Text
                .CustomerName = txtObjectName.Text
                .CustomerAddress = txtAddress.Text
                .CustomerTaxCode = txtTaxCode.Text
                .Extras = mGetNumBerSQL(txtExtras.Text)
                ' A new header always goes in with Status 1.
                .Status = 1    'Chưa gửi
                .ExportTypeID = mIntExportTypeID
                .OrderID = cboOrder.SelectedValue & String.Empty
                .Debt = False
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                ' Pointing RootID at its own ID starts a chain. The edit mode copies this RootID
                ' into each replacement header, so UpdateStatusByRootID can reach every version at
                ' once.
                .RootID = .ID        'Xuat kho lan dau
                'due date
                If mGetNumberDouble(txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDayQuantity.Text)
                    ' This reads the header Date assigned a few lines above, so that assignment
                    ' must come first.
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = Date.MinValue
                End If

                .ReceivedAmount = mGetNumBerSQL(txtReceivedAmount.Text)
                .StoreID = mStoreID
                .Sign = mStrSign 'mau xuat kho
                .customerTel = txtCustomerTel.Text
                .deliveryAddress = txtDeliveryAddress.Text
                'ghi nhan giam gia
                .DiscountAmount = mGetNumBerSQL(txtDiscountAmount.Text)
                .DiscountRate = mGetNumBerSQL(txtDiscountRate.Text)
                .isSaleKg = chkIsSaleKg.Checked
            End With
            ' The header is inserted before any detail, because every detail carries export.ID as
            ' its ExportID.
            ExportBus.AddNew(export)
            ' After this, strIDMaster and mIntRowIndex point at the entry just appended to
            ' arListObject. The edit mode later replaces the entry at that same index.
            Me.strIDMaster = export.ID 'add xong export
            arListObject.Add(export)
            Me.mIntRowIndex = arListObject.Count - 1
            'add details
            Dim collect As Int32 = 0
            For Each dRow As DataRow In mdtDetail.Rows
                ' Rows with an empty product column are skipped without advancing collect, so
                ' collect counts only the rows actually saved.
                If dRow(g.ax(736426046)) & String.Empty = String.Empty Then Continue For
                collect += 1
                Dim eDetail As New ExportDetailEntity
                With eDetail
                    .ProductID = dRow(g.ax(736426046)) & String.Empty
                    .Code = dRow(g.ax(736425999)) & String.Empty
                    .StoreID = dRow(g.ax(736408780)) & String.Empty
                    .Note = dRow(g.ax(736398892)) & String.Empty
                    .Description = dRow(g.ax(736413783)) & String.Empty
                    .Spec = dRow(g.ax(736398887)) & String.Empty
                    .Quantity = mGetNumBerSQL(dRow(g.ax(736413753)))
                    .QuantityForAmount = mGetNumBerSQL(dRow(g.ax(736398866)))
                    .Quantity2 = mGetNumBerSQL(dRow(g.ax(736409507)))
                    .UnitPrice = mGetNumBerSQL(dRow(g.ax(736413736)))
                    .UnitPrice2 = mGetNumBerSQL(dRow(g.ax(736399098)))
                    .Amount = mGetNumBerSQL(dRow(g.ax(736413707)))
                    .Amount2 = mGetNumBerSQL(dRow(g.ax(736399083)))
                    .UnitCostPrice = mGetNumBerSQL(dRow(g.ax(736409214)))
                    .CostAmount = mGetNumBerSQL(dRow(g.ax(736399065)))
                    .TaxAmount = mGetNumBerSQL(dRow(g.ax(736399050)))
                    .TaxAmount2 = mGetNumBerSQL(dRow(g.ax(736399034)))
                    .TaxRate = mGetNumBerSQL(dRow(g.ax(736399019)))
                    .UnitID = dRow(g.ax(736426147)) & String.Empty
                    .UnitID2 = dRow(g.ax(736399001)) & String.Empty
                    .ProcessingTypeID = dRow(g.ax(736398999)) & String.Empty
                    .ProcessingRate = mGetNumBerSQL(dRow(g.ax(736397694)))
                    ' Whatever tax amounts the row held, both are set to 0 here, after being read
                    ' above.
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ExportID = export.ID
                    ' mGetNewID is called again with the same counter until it returns a value not
                    ' found in strIDVchar. Each accepted ID is then appended so that later rows
                    ' avoid it.
                    .ID = mGetNewID(collect)
                    While strIDVchar.IndexOf(.ID) > -1
                        .ID = mGetNewID(collect)
                    End While
                    strIDVchar += .ID
                End With
                ExportDetailBus.AddNew(eDetail)
                'detail 2
                Dim detailRow As DataGridViewRow = mGetGridRowOfDataRow(dgDetail, dRow)
                If Not detailRow.Tag Is Nothing Then
                    Dim dtDetail2 As DataTable = CType(detailRow.Tag, DataTable)
                    ' This counter restarts at 1 for each detail. Second-level IDs are kept apart
                    ' across details only by the shared strIDVchar check.
                    Dim collectDetail2 As Int32 = 1
                    For Each dRowDetail2 As DataRow In dtDetail2.Rows
                        Dim detail2 As New ExportDetail2Entity
                        With detail2
                            ' This link uses eDetail.ID, so the detail ID must be settled before
                            ' the second-level lines are built.
                            .exportDetailID = eDetail.ID
                            .Note = dRowDetail2(g.ax(736426996)) & String.Empty
                            .Qty1 = mGetNumBerSQL(dRowDetail2(g.ax(736397667)))
                            .Qty2 = mGetNumBerSQL(dRowDetail2(g.ax(736397662)))
                            .Qty3 = mGetNumBerSQL(dRowDetail2(g.ax(736397641)))
                            .Description = dRowDetail2(g.ax(736413783)) & String.Empty
                            .ID = mGetNewID(collectDetail2)
                            While strIDVchar.IndexOf(.ID) > -1
                                .ID = mGetNewID(collectDetail2)
                            End While
                            strIDVchar += .ID
                        End With
                        ExportDetail2Bus.AddNew(detail2)
                        collectDetail2 += 1
                    Next
                End If
            Next
        ElseIf mStrStatus.ToUpper = g.ax(736421660) Or mStrStatus.ToUpper = g.ax(736408270) Then 'edit 2 khi tra tien
            'kiem tra
            ' Apply for DHB : m_iIndex Not found
            ' eg DHB sau nhung chua qua duoc khau export
            ' Bug fixing for case m_index not found
            If mIntRowIndex < 0 Then
                Exit Sub
            End If
            'cap nhat status = 2 (Han che update va xoa)
            ExportBus.UpdateStatusByRootID(ExportBus.GetItemByKey(strIDMaster).RootID, 2)
            'add ban ghi export moi
            Dim export As New ExportEntity
            ' The old header is read after the status update. Its RootID, StoreID and Sign are
            ' carried over rather than taken from the form or from mStoreID.
            Dim eOld As ExportEntity = ExportBus.GetItemByKey(strIDMaster)
            With export
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Description = txtContent.Text
                .EmployeeID = txtEmployeeID.Text
                .Receiver = txtReceiver.Text
                .Doccument = txtDocument.Text
                .Number = Me.mStrNumber
                .CustomerID = txtObjectID.Text
                .CustomerName = txtObjectName.Text
                .CustomerAddress = txtAddress.Text
                .CustomerTaxCode = txtTaxCode.Text
                .Extras = mGetNumBerSQL(txtExtras.Text)
                .Status = 1    '1=Chưa gửi
                .ExportTypeID = mIntExportTypeID
                .OrderID = cboOrder.SelectedValue & String.Empty
                .Debt = False
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                .RootID = eOld.RootID
                'due date
                If mGetNumberDouble(txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = Date.MinValue
                End If

                .ReceivedAmount = mGetNumBerSQL(txtReceivedAmount.Text)
                ' Concatenating String.Empty turns a Nothing store or sign into an empty string.
                .StoreID = eOld.StoreID + String.Empty
                .Sign = eOld.Sign + String.Empty 'mau xuat kho
                .customerTel = txtCustomerTel.Text
                .deliveryAddress = txtDeliveryAddress.Text
                'ghi nhan thêm chiết khấu
                .DiscountAmount = mGetNumBerSQL(txtDiscountAmount.Text)
                .DiscountRate = mGetNumBerSQL(txtDiscountRate.Text)
                .isSaleKg = chkIsSaleKg.Checked
            End With
            ' strIDMaster still holds the old header ID after this insert. The two UpdateExportID
            ' calls need it to move sale returns and receipts onto export.ID, so strIDMaster is
            ' overwritten only after them.
            ExportBus.AddNew(export)
            'sua cac ban ghi sale return--> update export id
            SaleReturnBus.UpdateExportID(strIDMaster, export.ID)
            'sua cac ban ghi receipt -> update export id
            ReceiptBus.UpdateExportID(strIDMaster, export.ID)
            'update last index
            arListObject(mIntRowIndex) = export
            'update id master
            strIDMaster = export.ID
            'add details
            Dim collect As Int32 = 0
            ' Details are inserted fresh under the new export ID. This branch does not touch the
            ' old header's detail rows.
            For Each dRow As DataRow In mdtDetail.Rows
                If dRow(g.ax(736426046)) & String.Empty = String.Empty Then Continue For
                collect += 1
                Dim eDetail As New ExportDetailEntity
                With eDetail
                    .ProductID = dRow(g.ax(736426046)) & String.Empty
                    .Code = dRow(g.ax(736425999)) & String.Empty
                    .StoreID = dRow(g.ax(736408780)) & String.Empty
                    .Note = dRow(g.ax(736398892)) & String.Empty
                    .Description = dRow(g.ax(736413783)) & String.Empty
                    .Spec = dRow(g.ax(736398887)) & String.Empty
                    .Quantity = mGetNumBerSQL(dRow(g.ax(736413753)))
                    .QuantityForAmount = mGetNumBerSQL(dRow(g.ax(736398866)))
                    .Quantity2 = mGetNumBerSQL(dRow(g.ax(736409507)))
                    .UnitPrice = mGetNumBerSQL(dRow(g.ax(736413736)))
                    .UnitPrice2 = mGetNumBerSQL(dRow(g.ax(736399098)))
                    .Amount = mGetNumBerSQL(dRow(g.ax(736413707)))
                    .Amount2 = mGetNumBerSQL(dRow(g.ax(736399083)))
                    .UnitCostPrice = mGetNumBerSQL(dRow(g.ax(736409214)))
                    .CostAmount = mGetNumBerSQL(dRow(g.ax(736399065)))
                    .TaxAmount = mGetNumBerSQL(dRow(g.ax(736399050)))
                    .TaxAmount2 = mGetNumBerSQL(dRow(g.ax(736399034)))
                    .TaxRate = mGetNumBerSQL(dRow(g.ax(736399019)))
                    .UnitID = dRow(g.ax(736426147)) & String.Empty
                    .UnitID2 = dRow(g.ax(736399001)) & String.Empty
                    .ProcessingTypeID = dRow(g.ax(736398999)) & String.Empty
                    .ProcessingRate = mGetNumBerSQL(dRow(g.ax(736397694)))
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ExportID = export.ID
                    .ID = mGetNewID(collect)
                    While strIDVchar.IndexOf(.ID) > -1
                        .ID = mGetNewID(collect)
                    End While
                    strIDVchar += .ID
                End With
                ExportDetailBus.AddNew(eDetail)
                'detail 2
                Dim detailRow As DataGridViewRow = mGetGridRowOfDataRow(dgDetail, dRow)
                If Not detailRow.Tag Is Nothing Then
                    Dim dtDetail2 As DataTable = CType(detailRow.Tag, DataTable)
                    Dim collectDetail2 As Int32 = 1
                    For Each dRowDetail2 As DataRow In dtDetail2.Rows
                        Dim detail2 As New ExportDetail2Entity
                        With detail2
                            .exportDetailID = eDetail.ID
                            .Note = dRowDetail2(g.ax(736426996)) & String.Empty
                            .Qty1 = mGetNumBerSQL(dRowDetail2(g.ax(736397667)))
                            .Qty2 = mGetNumBerSQL(dRowDetail2(g.ax(736397662)))
                            .Qty3 = mGetNumBerSQL(dRowDetail2(g.ax(736397641)))
                            .Description = dRowDetail2(g.ax(736413783)) & String.Empty
                            .ID = mGetNewID(collectDetail2)
                            While strIDVchar.IndexOf(.ID) > -1
                                .ID = mGetNewID(collectDetail2)
                            End While
                            strIDVchar += .ID
                        End With
                        ExportDetail2Bus.AddNew(detail2)
                        collectDetail2 += 1
                    Next
                End If
            Next
        End If
#Region "Cập nhật đơn hàng tự động khi tạo phiếu xuất kho theo đơn hàng bán"
        ' Cập nhật trạng thái thành đã giao nếu checkbox được tick bởi người dùng
        If cboOrder.SelectedValue & String.Empty <> String.Empty Then
            ' Appending String.Empty turns a Nothing SelectedValue into an empty string, so the
            ' block runs only when an order is chosen. It runs after both branches, but not after
            ' the early Exit Sub.
            Dim anOrder As OrderEntity = OrderBus.GetItemByKey(cboOrder.SelectedValue & String.Empty)
            ' The whole order entity is written back with DeliveryStatus set to 1 when the box is
            ' ticked and 0 when it is not.
            If chkIsDelivery.Checked Then
                anOrder.DeliveryStatus = 1
            Else
                anOrder.DeliveryStatus = 0
            End If
            OrderBus.Update(anOrder)
        End If
#End Region
    End Sub

    ''' <summary>
    ''' This handler runs when the user starts editing a cell.
    ''' </summary>
    Private Sub dgDetail_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit
        'ChaythisubKhiLoadDuLieulen
        If mStrStatus = g.ax(736423642) Then Exit Sub
        ' Calls dgvList_New_In only when the event row is the last row of mdtDetail. Nothing is done in the mode
        ' tested above.
        If e.RowIndex = mdtDetail.Rows.Count - 1 Then
            ' The check compares the event row with the mdtDetail row count, so dgvList_New_In is
            ' called only when the last data row is edited.
            dgvList_New_In()
        End If
    End Sub

    ''' <summary>
    ''' This handler runs when focus enters the grid, and it does nothing in the status value tested
    ''' on the first line.
    ''' </summary>
    Private Sub dgDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDetail.Enter
        If mStrStatus = g.ax(736423642) Then Exit Sub
        ' dgvList_New_In runs only while mdtDetail has no rows.
        If mdtDetail.Rows.Count <> 0 Then
            Exit Sub
        End If
        dgvList_New_In()
    End Sub

#Region "validateColumn cua grid view"
    ''' <summary>
    ''' The handler passes only the column name, so the totals calculation decides by column what to
    ''' recompute.
    ''' </summary>
    Private Sub dgDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            ' Errors from the column lookup or from dgvList_CellValueChanged_CaculatorTotal are shown to the user instead of being
            ' raised.
            Dim columnName As String = dgDetail.Columns(e.ColumnIndex).Name
            dgvList_CellValueChanged_CaculatorTotal(columnName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region
End Class
