' Saves an export-vendor document from the form and its detail grid through ExportVendorBus and
' ExportVendorDetailBus, and keeps a blank entry row in the grid. In add mode SaveData creates a
' master that is its own root, appends it to arrListExportVendor and writes one detail per product
' row. In edit mode it does not overwrite the current master: it sets that record's status to 2
' and adds a new status-1 master that copies the old Sign, RootID and StoreID. It then replaces
' the list entry and writes the details under the new ID. strIDMaster and intIndex point at the
' current master across saves.
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports BussinessTier.GlobalBus


Partial Public Class frmExportVendor
        Inherits System.Windows.Forms.Form

#Region "Khai bao bien"

        Private strAction As String
        Private strMaxNumberSO As String ' Bien giu so SO lon nhat hien tai cua loai so nhay ky tu
        Private indexExportVendor As Integer
        Private lstExportVendor As ArrayList
        ''' <summary>
        ''' Optional second signature line; when it is non-empty, new documents store it after a
        ''' line break under strSign.
        ''' </summary>
        Private strSignContact As String
        Private dtDetail As DataTable
#End Region

#Region "Private methods"


    ''' <summary>
    ''' Needs txtDat to hold text that CDate can parse. Modes other than add or edit write nothing,
    ''' though the blank-row trimming below still runs.
    ''' </summary>
    Private Sub SaveData()
        Dim myInvoice As ExportVendorEntity
        Dim myInvoiceDetail As ExportVendorDetailEntity
        Dim dataRowCur As DataRow
        Dim strIdDetail As String = String.Empty
        ' The grid usually ends with a blank entry row. A last row without a product is dropped
        ' here so it is never saved; AcceptChanges then marks the remaining rows as unchanged.
        If tbl.Rows.Count > 0 Then
            If mIsBlankLastRow(tbl, colProductID.DataPropertyName) Then tbl.Rows.RemoveAt(tbl.Rows.Count - 1)
            tbl.AcceptChanges()
        End If
        If strMode.ToUpper = common.ADD_STATE Then
            myInvoice = New ExportVendorEntity

            With myInvoice
                .ID = mGetNewID(0)
                .Date = CDate(txtDat.Text)
                .Description = txtContent.Text
                .Doccument = txtDocument.Text
                .Number = strNumber
                .ObjectAddress = txtAddress.Text
                .ObjectID = txtObjectID.Text
                .ObjectName = txtObjectName.Text
                .Status = 1
                ' Example: strSign "A" with strSignContact "B" gives "A" & vbCrLf & "B". With an
                ' empty strSignContact the result is just "A".
                .Sign = strSign & IIf(strSignContact = String.Empty, String.Empty, vbCrLf & strSignContact)
                .Deliverer = txtDeliverer.Text
                ' Concatenating String.Empty turns a missing combo selection into an empty string
                ' instead of Nothing.
                .ImportID = cboImport.SelectedValue & String.Empty
                .UserID = mUserID
                .UpdateTime = getServerDatetime
                ' A new document is its own root; edits copy this RootID forward, so every saved
                ' version of one document shares it.
                .RootID = .ID
                .StoreID = mStoreID
            End With

            ExportVendorBus.AddNew(myInvoice)
            ' Pointing strIDMaster and intIndex at the new record lets a later edit-mode save find
            ' and supersede it.
            strIDMaster = myInvoice.ID
            arrListExportVendor.Add(myInvoice)
            intIndex = arrListExportVendor.Count - 1

            ' i counts only the rows actually saved and is passed to mGetNewID when building each
            ' detail ID.
            Dim i As Integer = 0
            For Each dataRowCur In tbl.Rows
                ' Rows whose product is empty or null are skipped, so they do not advance i.
                If dataRowCur(colProductID.DataPropertyName) & String.Empty = String.Empty Then Continue For
                i += 1
                myInvoiceDetail = New ExportVendorDetailEntity
                With myInvoiceDetail
                    .ProductID = dataRowCur(colProductID.DataPropertyName) & String.Empty
                    .Code = dataRowCur(colCode.DataPropertyName) & String.Empty
                    .UnitID = dataRowCur(colUnit.DataPropertyName) & String.Empty
                    .UnitID2 = dataRowCur(colUnit2.DataPropertyName) & String.Empty
                    .StoreID = dataRowCur(colStoreID.DataPropertyName) & String.Empty
                    .Note = String.Empty
                    .Description = dataRowCur(colProductName.DataPropertyName) & String.Empty
                    .Quantity = mGetNumBerSQL(dataRowCur(colQuantity.DataPropertyName))
                    .Quantity2 = mGetNumBerSQL(dataRowCur(colQuantity2.DataPropertyName))
                    .UnitPrice = mGetNumBerSQL(dataRowCur(colUnitPrice.DataPropertyName))
                    .Amount = mGetNumBerSQL(dataRowCur(colAmount.DataPropertyName))
                    .TaxRate = mGetNumBerSQL(dataRowCur(colTaxRate.DataPropertyName))
                    .TaxAmount = mGetNumBerSQL(dataRowCur(colTaxAmount.DataPropertyName))
                    .QtyInven = mGetNumBerSQL(dataRowCur(colQtyInven.DataPropertyName))
                    .UpdateTime = getServerDatetime
                    .UserID = mUserID
                    .ExportVendorID = myInvoice.ID
                    .ID = mGetNewID(i)
                    ' strIdDetail is one concatenated string of every detail ID issued in this
                    ' save. A new ID is regenerated while it occurs anywhere inside that string.
                    ' For example, if "X1" was already issued, a second "X1" is rejected and
                    ' another is drawn.
                    While strIdDetail.IndexOf(.ID) > -1
                        .ID = mGetNewID(i)
                    End While
                    strIdDetail &= .ID
                End With
                ExportVendorDetailBus.AddNew(myInvoiceDetail)
            Next

        ElseIf strMode.ToUpper = common.EDIT_STATE Then

            ' With no current list position there is no master to supersede, so nothing is
            ' written.
            If intIndex < 0 Then Exit Sub
            ' The old version is kept with status 2 and is not updated; the new record added below
            ' becomes the active one.
            ExportVendorBus.UpdateStatus(strIDMaster, 2)

            myInvoice = New ExportVendorEntity

            With myInvoice
                .ID = mGetNewID(0)
                .Date = CDate(txtDat.Text)
                .Description = txtContent.Text
                .Doccument = txtDocument.Text
                .Number = strNumber
                .ObjectAddress = txtAddress.Text
                .ObjectID = txtObjectID.Text
                .ObjectName = txtObjectName.Text
                .Status = 1
                ' These lookups read the previous master, so they must run before strIDMaster is
                ' reassigned after AddNew.
                .Sign = ExportVendorBus.GetItemByKey(strIDMaster).Sign
                .Deliverer = txtDeliverer.Text
                .ImportID = cboImport.SelectedValue & String.Empty
                .UserID = mUserID
                .UpdateTime = getServerDatetime
                .RootID = ExportVendorBus.GetItemByKey(strIDMaster).RootID
                .StoreID = ExportVendorBus.GetItemByKey(strIDMaster).StoreID & String.Empty
            End With

            ExportVendorBus.AddNew(myInvoice)
            ' Replacing the entry at the same index keeps intIndex valid for the next save.
            arrListExportVendor(intIndex) = myInvoice
            strIDMaster = myInvoice.ID

            Dim i As Integer = 0
            For Each dataRowCur In tbl.Rows
                If dataRowCur(colProductID.DataPropertyName) & String.Empty = String.Empty Then Continue For
                i += 1
                myInvoiceDetail = New ExportVendorDetailEntity
                With myInvoiceDetail
                    .ProductID = dataRowCur(colProductID.DataPropertyName) & String.Empty
                    .Code = dataRowCur(colCode.DataPropertyName) & String.Empty
                    .UnitID = dataRowCur(colUnit.DataPropertyName) & String.Empty
                    .UnitID2 = dataRowCur(colUnit2.DataPropertyName) & String.Empty
                    .StoreID = dataRowCur(colStoreID.DataPropertyName) & String.Empty
                    .Note = String.Empty
                    .Description = dataRowCur(colProductName.DataPropertyName) & String.Empty
                    .Quantity = mGetNumBerSQL(dataRowCur(colQuantity.DataPropertyName))
                    .Quantity2 = mGetNumBerSQL(dataRowCur(colQuantity2.DataPropertyName))
                    .UnitPrice = mGetNumBerSQL(dataRowCur(colUnitPrice.DataPropertyName))
                    .Amount = mGetNumBerSQL(dataRowCur(colAmount.DataPropertyName))
                    .TaxRate = mGetNumBerSQL(dataRowCur(colTaxRate.DataPropertyName))
                    .TaxAmount = mGetNumBerSQL(dataRowCur(colTaxAmount.DataPropertyName))
                    .QtyInven = mGetNumBerSQL(dataRowCur(colQtyInven.DataPropertyName))
                    .UpdateTime = getServerDatetime
                    .UserID = mUserID
                    .ExportVendorID = myInvoice.ID
                    .ID = mGetNewID(i)
                    While strIdDetail.IndexOf(.ID) > -1
                        .ID = mGetNewID(i)
                    End While
                    strIdDetail &= .ID
                End With

                ExportVendorDetailBus.AddNew(myInvoiceDetail)
            Next
        End If
    End Sub

#End Region

#Region "Event Handle"

    ''' <summary>
    ''' Runs when a cell starts editing. Editing the last row appends a new one, so a blank entry
    ''' row always follows the rows in use. View mode adds no rows.
    ''' </summary>
    Private Sub grdDetail_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit

        If strMode = common.VIEW_STATE Then Exit Sub
        If e.RowIndex = tbl.Rows.Count - 1 Then
            NewRow()
        End If
    End Sub

    ''' <summary>
    ''' Each value change is routed by column name to CellEndEditCommon. Any exception is shown to
    ''' the user and not rethrown, so the grid keeps working.
    ''' </summary>
    Private Sub grdDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgDetail.CellValueChanged

        Try
            Dim strGetColumnName As String
            strGetColumnName = dgDetail.Columns(e.ColumnIndex).Name
            CellEndEditCommon(strGetColumnName)

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' On load, an empty grid gets one entry row outside view mode, so the user has a row to start
    ''' typing in.
    ''' </summary>
    Private Sub frmNordInvoiceTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If strMode = common.VIEW_STATE Then Exit Sub
        If tbl.Rows.Count = 0 Then
            NewRow()
        End If

    End Sub

#End Region

End Class
