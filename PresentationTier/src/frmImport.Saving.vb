' Saves the import voucher shown on the form, and keeps a blank row available in its detail grid.
' mAddNew turns the header text boxes and each row of the detail table dtb into entities and hands
' them to the business layer. An edit never changes rows in place: it marks the earlier versions,
' inserts a new header that keeps the old RootID, then points linked export records at it. Both
' paths update strIDMaster, lst and recordIndex, so the form then tracks the newest version. The
' grid handlers append a row when the last row is validated or the table is empty, and mAddNew
' drops a trailing row that has no product before saving.
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Imports VELRIVIA.SMConst
Imports SMcontrol
Imports VELRIVIA.LoadhtmlByHeader

Partial Public Class frmImport
    Inherits System.Windows.Forms.Form

#Region "    Define"


#End Region

#Region "     Add New - Edit"

    ''' <summary>
    ''' Branches on action: AddNew inserts a fresh voucher, and Edit inserts a replacement version.
    ''' A save with any other action still reaches the order-vendor update at the end.
    ''' </summary>
    Private Sub mAddNew()
        ' Concatenation of every detail ID issued in this call. It is used only to reject repeats,
        ' and never holds the header ID.
        Dim strArrAllID As String = String.Empty

        ' The last row of the detail table is dropped when it has no product, and the table
        ' committed, before anything is saved.
        If dtb.Rows.Count > 0 Then
            If mIsBlankLastRow(dtb, "ProductID") Then dtb.Rows.RemoveAt((dtb.Rows.Count - 1))
            dtb.AcceptChanges()
        End If

        If action.ToUpper = gS_Command_AddNew Then
            Dim objIM As New ImportEntity

            With objIM
                ' Header IDs always come from mGetNewID(0). Detail IDs use 1 and upward.
                .ID = mGetNewID(0)

                .Date = txtDat.Text
                .Description = txtContent.Text
                .Deliverer = txtDeliverer.Text
                .Doccument = txtDocument.Text
                .Number = importNumber
                .VendorID = txtObjectID.Text
                .objectName = txtObjectName.Text
                .objectAddress = txtAddress.Text
                .objectTaxCode = txtTaxCode.Text
                .Status = 1
                .ImportTypeID = currentImportID
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                ' A new voucher is its own root. Later edits copy this RootID, which ties every
                ' version together.
                .RootID = .ID
                ' For example, 30 days stores DueDayQuantity 30 and a DueDate 30 days after Date.
                ' A value of 0, a negative value or unparsable text stores 0 and Nothing.
                If mGetNumberDouble(txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = Nothing
                End If

                .StoreID = mStoreID
                .Sign = currentImportPrefix
                ' Appending String.Empty turns a Nothing SelectedValue into an empty string, which
                ' the final block tests for.
                .OrderVendorID = cboOrderVendor.SelectedValue & String.Empty
            End With

            Call ImportBus.AddNew(objIM)
            ' strIDMaster and recordIndex now point at the inserted header, so a following Edit
            ' finds it at the end of lst.
            strIDMaster = objIM.ID
            lst.Add(objIM)
            recordIndex = lst.Count - 1
            Dim i As Integer = 0
            For Each objrow As DataRow In dtb.Rows
                ' Rows without a ProductID are skipped, and i counts only saved rows. So the first
                ' saved detail gets mGetNewID(1) even if earlier rows were blank.
                If (objrow.Item("ProductID") & String.Empty) = String.Empty Then
                Else

                    i = i + 1

                    Dim objID As New ImportDetailEntity

                    With objID
                        .ProductID = objrow.Item("ProductID") & String.Empty
                        .Code = objrow.Item("Code") & String.Empty
                        .StoreID = objrow.Item("StoreID") & String.Empty
                        .Note = objrow.Item("Note") & String.Empty
                        .Description = objrow.Item("Description") & String.Empty
                        .Spec = objrow.Item("Spec") & String.Empty
                        .Quantity = mGetNumBerSQL(objrow.Item("Quantity"))
                        .Quantity2 = mGetNumBerSQL(objrow.Item("Quantity2"))
                        .UnitPrice = mGetNumBerSQL(objrow.Item("UnitPrice"))
                        .UnitPrice2 = mGetNumBerSQL(objrow.Item("UnitPrice2"))
                        .Amount = mGetNumBerSQL(objrow.Item("Amount"))
                        .Amount2 = mGetNumBerSQL(objrow.Item("Amount2"))
                        .TaxRate = mGetNumBerSQL(objrow.Item("TaxRate"))
                        .UnitID = objrow.Item("UnitID") & String.Empty
                        .UnitID2 = objrow.Item("UnitID2") & String.Empty
                        .TaxAmount = 0
                        .TaxAmount2 = 0
                        .UpdateTime = GlobalBus.getServerDatetime()
                        .UserID = mUserID
                        .ImportID = objIM.ID
                        .ID = mGetNewID(i)
                        ' IndexOf searches the joined string. An ID that appears anywhere inside
                        ' it, even across two earlier IDs, triggers another mGetNewID call with
                        ' the same argument.
                        While strArrAllID.IndexOf(objID.ID) > -1
                            .ID = mGetNewID(i)
                        End While
                        strArrAllID = strArrAllID + .ID
                    End With

                    Call ImportDetailBus.AddNew(objID)
                End If
            Next

        ElseIf action.ToUpper = gS_Command_Edit Then
            ' A negative recordIndex means no loaded voucher to replace, so nothing is saved and
            ' the order vendor is left unchanged.
            If recordIndex < 0 Then
                Exit Sub
            End If

            ' Every record sharing the current voucher's RootID gets status 2 before the
            ' replacement is inserted with status 1. The lookup therefore uses strIDMaster before
            ' it moves to the new ID.
            Call ImportBus.UpdateStatusByRootID(ImportBus.GetItemByKey(strIDMaster).RootID, 2)
            Dim objIM As New ImportEntity
            ' The old header is read so that RootID, StoreID and Sign carry over from it rather
            ' than from mStoreID and currentImportPrefix.
            Dim objOrderMoString As ImportEntity = ImportBus.GetItemByKey(strIDMaster)
            With objIM
                .ID = mGetNewID(0)
                .Date = txtDat.Text
                .Description = txtContent.Text
                .Deliverer = txtDeliverer.Text
                .Doccument = txtDocument.Text
                .Number = importNumber
                .VendorID = txtObjectID.Text
                .objectName = txtObjectName.Text
                .objectAddress = txtAddress.Text
                .objectTaxCode = txtTaxCode.Text
                .Status = 1
                .ImportTypeID = currentImportID
                .UserID = mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                .RootID = objOrderMoString.RootID

                If mGetNumberDouble(txtDueDayQuantity.Text) > 0 Then
                    .DueDayQuantity = mGetNumBerSQL(txtDueDayQuantity.Text)
                    .DueDate = .Date.AddDays(mGetNumberDouble(txtDueDayQuantity.Text))
                Else
                    .DueDayQuantity = 0
                    .DueDate = Nothing
                End If

                .StoreID = objOrderMoString.StoreID & String.Empty
                .Sign = objOrderMoString.Sign & String.Empty
                .OrderVendorID = cboOrderVendor.SelectedValue & String.Empty

            End With

            ' The replacement gets a new ID instead of reusing strIDMaster. Data tied to the old
            ' ID must be moved by the next call.
            Call ImportBus.AddNew(objIM)

            ' Re-points export records from the old header ID to the new one. It must run while
            ' strIDMaster still holds the old ID.
            Call ExportVendorBus.UpdateImportID(strIDMaster, objIM.ID)

            ' The replacement takes the old entry's place in lst, so recordIndex stays valid for
            ' navigation.
            lst(recordIndex) = objIM
            strIDMaster = objIM.ID

            Dim j As Integer = 0
            ' Unlike the AddNew branch, every remaining row is saved with no ProductID check, and
            ' j counts each row.
            For Each objrow As DataRow In dtb.Rows
                j = j + 1

                Dim objID As New ImportDetailEntity

                With objID
                    .ProductID = objrow.Item("ProductID") & String.Empty
                    .Code = objrow.Item("Code") & String.Empty
                    .StoreID = objrow.Item("StoreID") & String.Empty
                    .Note = objrow.Item("Note") & String.Empty
                    .Description = objrow.Item("Description") & String.Empty
                    .Spec = objrow.Item("Spec") & String.Empty
                    .Quantity = mGetNumBerSQL(objrow.Item("Quantity"))
                    .Quantity2 = mGetNumBerSQL(objrow.Item("Quantity2"))
                    .UnitPrice = mGetNumBerSQL(objrow.Item("UnitPrice"))
                    .UnitPrice2 = mGetNumBerSQL(objrow.Item("UnitPrice2"))
                    .Amount = mGetNumBerSQL(objrow.Item("Amount"))
                    .Amount2 = mGetNumBerSQL(objrow.Item("Amount2"))
                    .TaxRate = mGetNumBerSQL(objrow.Item("TaxRate"))
                    .UnitID = objrow.Item("UnitID") & String.Empty
                    .UnitID2 = objrow.Item("UnitID2") & String.Empty
                    .TaxAmount = 0
                    .TaxAmount2 = 0
                    .UpdateTime = GlobalBus.getServerDatetime()
                    .UserID = mUserID
                    .ImportID = objIM.ID
                    .ID = mGetNewID(j)
                    While strArrAllID.IndexOf(objID.ID) > -1
                        .ID = mGetNewID(j)
                    End While
                    strArrAllID = strArrAllID + .ID
                End With

                Call ImportDetailBus.AddNew(objID)

            Next

        End If
        ' Runs after either branch. When an order vendor is selected, its DeliveryStatus is set
        ' from chkIsDelivery and written back through OrderVendorBus.Update.
        If cboOrderVendor.SelectedValue & String.Empty <> String.Empty Then
            Dim objEntity As OrderVendorEntity

            objEntity = OrderVendorBus.GetItemByKey(cboOrderVendor.SelectedValue & String.Empty)
            If chkIsDelivery.Checked Then '-mua đủ
                objEntity.DeliveryStatus = 1
            Else '-mua thiếu
                objEntity.DeliveryStatus = 0
            End If
            Call OrderVendorBus.Update(objEntity)
        End If

    End Sub

#End Region

#Region "    Nhận dữ liệu của lưới chi tiết"

    ''' <summary>
    ''' Handles RowValidating despite its name. Leaving the last table row in an editable mode
    ''' appends a new blank row, so the user can keep entering lines.
    ''' </summary>
    Private Sub dgdDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.RowValidating
        If action = gS_Command_View Then Exit Sub
        ' e.RowIndex is a grid row index and is compared with the table's last index, so this
        ' relies on grid rows matching dtb rows one to one.
        If e.RowIndex = dtb.Rows.Count - 1 Then
            Call mAddNewRowDatagridView()
        End If
    End Sub

#End Region

#Region "    Nạp lưới chi tiết mới"

    ''' <summary>
    ''' When the current cell changes on an empty table, the grid is seeded with a first row. View
    ''' mode adds nothing.
    ''' </summary>
    Private Sub mHandleDatagridDetailNewEdit_NewRow(sender As Object, e As System.EventArgs) Handles dgDetail.CurrentCellChanged
        If action = gS_Command_View Then Exit Sub
        If dtb.Rows.Count = 0 Then
            Call mAddNewRowDatagridView()
        End If
    End Sub

    ''' <summary>
    ''' A click hands the clicked column's name to CellEndEdit.
    ''' </summary>
    Private Sub mHandleDataGirdView(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDetail.CellClick
        ' A header click gives ColumnIndex -1, which makes Columns() throw. That exception, like
        ' any from CellEndEdit, is shown through mShowException instead of propagating.
        Try
            Dim strColumnName As String = dgDetail.Columns(e.ColumnIndex).Name
            CellEndEdit(strColumnName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

End Class
