' Saves the quotation on the form and keeps the detail grid ready for input. mSave writes a header
' from the form's text boxes, then one detail record per row of tblData, then a sub-detail record
' for each row of any table held in that row's grid Tag. Inserting starts a new chain of
' revisions. Editing retires the current chain, adds a fresh header under the same RootID and
' moves linked orders to it. The grid handlers keep a blank row at the end of tblData for new
' entries and recalculate a line when a cell edit ends, and mSave drops that blank row before
' saving.
Imports VELRIVIA.UserCtr
Imports EntityTier
Imports VELRIVIA.Protect
Imports BussinessTier
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form

#Region "Declare"

    ''' <summary>
    ''' Name of the signer, which on insert starts the quotation's Sign value.
    ''' </summary>
    Private iFullName As String
    ''' <summary>
    ''' Optional ID card number, added to Sign after " - " when not empty: a name X with a card 123
    ''' gives "X - 123", and an empty card gives just "X".
    ''' </summary>
    Private iIDCard As String


#End Region

    ''' <summary>
    ''' Persists the form according to mState, and saves nothing in any other state. strQuotID,
    ''' arrQuotation and indexItem are updated to point at the header saved here, so later calls act
    ''' on it.
    ''' </summary>
    Private Sub mSave()

        ' Every detail and sub-detail ID issued during this save is appended here. A candidate ID
        ' is regenerated while it still appears in this string, so IDs made within one call do not
        ' repeat.
        Dim iDetailID As String = String.Empty
        If tblData.Rows.Count > 0 Then
            ' The grid keeps one trailing blank row (see grdView_CellLeave), so a last row without
            ' a product is dropped here so that it is not saved. It is removed from tblData
            ' itself, so it stays removed even if the Edit branch exits early.
            If SMmodule.mIsBlankLastRow(tblData, "ProductID") Then tblData.Rows.RemoveAt(tblData.Rows.Count - 1)
        End If

        ' mState is compared in upper case, so any casing of INSERT or EDIT selects a branch,
        ' while the grid handlers compare VIEW as written.
        If mState.ToUpper = "INSERT" Then

            Dim iEntity As New QuotationEntity

            With iEntity
                .ID = SMmodule.mGetNewID()
                .Date = txtDat.Text
                .EndDate = txtEndDate.Text
                .DeliveryTerm = txtDeliveryTerm.Text
                .Contact = txtReceiver.Text
                .paymentTerm = txtPaymentTerm.Text ''''Saturday, November 10, 2018 
                .Number = mStrQuotationNumber
                .Sign = iFullName & IIf(iIDCard = String.Empty, String.Empty, " - " & iIDCard)
                .CustomerID = txtObjectID.Text
                .CustomerName = txtObjectName.Text
                .CustomerAddress = txtAddress.Text
                .Tel = txtTel.Text 'tel
                .Note = txtNote.Text
                .Fax = txtFax.Text
                ' Status 1 marks the current revision, and the Edit branch sets older revisions of
                ' the same root to 2.
                .Status = 1
                .UserID = SMmodule.mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                ' A new quotation is its own root, and later edits reuse this RootID to group
                ' every revision of it.
                .RootID = .ID
                .Email = txtContactEmail.Text
                .Tolerance = txtTolerance.Text
                .Chat = txtChat.Text
                .contactMobile = txtContactMobile.Text
                .offered = txtOffered.Text
                .offeredEmail = txtOfferedemail.Text
                .offeredMobile = txtOfferedMobile.Text
                .StoreID = SMmodule.mStoreID
            End With
            QuotationBus.AddNew(iEntity)
            ' The new header is kept in strQuotID and at the end of arrQuotation, with indexItem
            ' pointing at it, so a following save in EDIT state finds it.
            strQuotID = iEntity.ID
            arrQuotation.Add(iEntity)
            indexItem = arrQuotation.Count - 1

            Dim I As Integer = 0
            For Each r As DataRow In tblData.Rows
                I += 1
                Dim iDetailEntity As New QuotationDetailEntity
                With iDetailEntity
                    .QuotationID = iEntity.ID
                    .ProductID = r("ProductID") & String.Empty
                    .Note = r("Note") & String.Empty
                    .Description = r("Description") & String.Empty
                    .Quantity = SMmodule.mGetNumBerSQL(r("Quantity"))
                    .UnitPrice = SMmodule.mGetNumBerSQL(r("UnitPrice"))
                    .Amount = SMmodule.mGetNumBerSQL(r("Amount"))
                    .TaxAmount = SMmodule.mGetNumBerSQL(r("TaxAmount"))
                    .TaxRate = SMmodule.mGetNumBerSQL(r("TaxRate"))
                    .UnitPriceNoneVAT = SMmodule.mGetNumBerSQL(r("UnitPriceNoneVAT"))
                    .AmountNoneVAT = SMmodule.mGetNumBerSQL(r("AmountNoneVAT"))
                    .UnitID = r("UnitID") & String.Empty
                    .UnitID2 = r("UnitID2") & String.Empty
                    .QuantityRate = SMmodule.mGetNumBerSQL(r("QuantityRate"))
                    .Quantity2 = SMmodule.mGetNumBerSQL(r("Quantity2"))
                    .TaxAmount = 0
                    .ID = SMmodule.mGetNewID(I)
                    Do While iDetailID.IndexOf(.ID) > -1
                        .ID = SMmodule.mGetNewID(I)
                    Loop
                    iDetailID += .ID
                End With

                QuotationDetailBus.AddNew(iDetailEntity)

                'QA2
                Dim iGridRow As DataGridViewRow = SMmodule.mGetGridRowOfDataRow(dgDetail, r)
                ' The grid row bound to the DataRow is read, however the grid is sorted. Its Tag,
                ' when set, holds the table of sub-quantities for that line.
                If iGridRow.Tag Is Nothing = False Then
                    ' The Tag is read as a DataTable with note, Qty1 and Qty2 columns, and each of
                    ' its rows becomes one sub-detail linked to this detail's ID, numbered from 1
                    ' by J.
                    Dim iDT2 As DataTable = iGridRow.Tag
                    Dim J As Integer = 1 'Index Row
                    For Each R2 As DataRow In iDT2.Rows
                        Dim iDetail2Entity As New QuotationDetail2Entity
                        With iDetail2Entity
                            .QuotationDetailID = iDetailEntity.ID
                            .Note = R2("note") & String.Empty
                            .Qty1 = SMmodule.mGetNumBerSQL(R2("Qty1"))
                            .Qty2 = SMmodule.mGetNumBerSQL(R2("Qty2"))
                            .ID = SMmodule.mGetNewID(J)
                            Do While iDetailID.IndexOf(.ID) > -1
                                .ID = SMmodule.mGetNewID(J)
                            Loop
                            iDetailID += .ID
                        End With

                        QuotationDetail2Bus.AddNew(iDetail2Entity)
                        J += 1
                    Next
                End If
                'QA2
            Next

        ElseIf mState.ToUpper = "EDIT" Then
            ' Editing needs a loaded quotation, so with indexItem below 0 the save ends without
            ' writing anything.
            If indexItem < 0 Then Exit Sub
            'Update Old Order
            QuotationBus.UpdateStatusByRootID(QuotationBus.GetItemByKey(strQuotID).RootID, 2)

            ' Editing does not overwrite the header: every header sharing the old RootID was set
            ' to status 2 above, and a new header with a new ID becomes the current revision.
            ' Details are written fresh below under that ID, and nothing here deletes the old
            ' ones.
            Dim iEntity As New QuotationEntity

            With iEntity
                .ID = SMmodule.mGetNewID()
                .Date = txtDat.Text
                .EndDate = txtEndDate.Text
                .DeliveryTerm = txtDeliveryTerm.Text
                .Contact = txtReceiver.Text
                .paymentTerm = txtPaymentTerm.Text ''''Saturday, November 10, 2018 
                .Number = mStrQuotationNumber
                ' The signer comes from the existing header rather than the current iFullName, so
                ' a revision keeps its original Sign.
                .Sign = QuotationBus.GetItemByKey(strQuotID).Sign
                .CustomerID = txtObjectID.Text
                .CustomerName = txtObjectName.Text
                .CustomerAddress = txtAddress.Text
                .Tel = txtTel.Text 'tel
                .Note = txtNote.Text
                .Fax = txtFax.Text
                .Status = 1
                .UserID = SMmodule.mUserID
                .UpdateTime = GlobalBus.getServerDatetime()
                ' Reusing the old RootID ties the new header to the same chain of revisions.
                .RootID = QuotationBus.GetItemByKey(strQuotID).RootID
                .Email = txtContactEmail.Text
                .Tolerance = txtTolerance.Text
                .Chat = txtChat.Text
                .contactMobile = txtContactMobile.Text
                .offered = txtOffered.Text
                .offeredEmail = txtOfferedemail.Text
                .offeredMobile = txtOfferedMobile.Text
                .StoreID = SMmodule.mStoreID
            End With

            ' The new header is added before orders are moved onto its ID.
            QuotationBus.AddNew(iEntity)

            'update order

            OrderBus.UpdateQuationtionID(strQuotID, iEntity.ID)

            ' Orders are relinked above while strQuotID still holds the old ID. It may only be
            ' replaced after that call.
            arrQuotation(indexItem) = iEntity
            strQuotID = iEntity.ID

            ' Detail saving follows the Insert branch, but every row is attached to the new
            ' header's ID.
            Dim I As Integer = 0
            For Each r As DataRow In tblData.Rows
                I += 1
                Dim iDetailEntity As New QuotationDetailEntity
                With iDetailEntity
                    .QuotationID = iEntity.ID
                    .ProductID = r("ProductID") & String.Empty
                    .Note = r("Note") & String.Empty
                    .Description = r("Description") & String.Empty
                    .Quantity = SMmodule.mGetNumBerSQL(r("Quantity"))
                    .UnitPrice = SMmodule.mGetNumBerSQL(r("UnitPrice"))
                    .Amount = SMmodule.mGetNumBerSQL(r("Amount"))
                    .TaxAmount = SMmodule.mGetNumBerSQL(r("TaxAmount"))
                    .TaxRate = SMmodule.mGetNumBerSQL(r("TaxRate"))
                    .UnitPriceNoneVAT = SMmodule.mGetNumBerSQL(r("UnitPriceNoneVAT"))
                    .AmountNoneVAT = SMmodule.mGetNumBerSQL(r("AmountNoneVAT"))
                    .UnitID = r("UnitID") & String.Empty
                    .UnitID2 = r("UnitID2") & String.Empty
                    .QuantityRate = SMmodule.mGetNumBerSQL(r("QuantityRate"))
                    .Quantity2 = SMmodule.mGetNumBerSQL(r("Quantity2"))
                    .TaxAmount = 0
                    .ID = SMmodule.mGetNewID(I)
                    Do While iDetailID.IndexOf(.ID) > -1
                        .ID = SMmodule.mGetNewID(I)
                    Loop
                    iDetailID += .ID
                End With

                QuotationDetailBus.AddNew(iDetailEntity)

                'QA2
                Dim iGridRow As DataGridViewRow = SMmodule.mGetGridRowOfDataRow(dgDetail, r)
                If iGridRow.Tag Is Nothing = False Then
                    Dim iDT2 As DataTable = iGridRow.Tag
                    Dim J As Integer = 1 'Index Row
                    For Each R2 As DataRow In iDT2.Rows
                        Dim iDetail2Entity As New QuotationDetail2Entity
                        With iDetail2Entity
                            .QuotationDetailID = iDetailEntity.ID
                            .Note = R2("note") & String.Empty
                            .Qty1 = SMmodule.mGetNumBerSQL(R2("Qty1"))
                            .Qty2 = SMmodule.mGetNumBerSQL(R2("Qty2"))
                            .ID = SMmodule.mGetNewID(J)
                            Do While iDetailID.IndexOf(.ID) > -1
                                .ID = SMmodule.mGetNewID(J)
                            Loop
                            iDetailID += .ID
                        End With

                        QuotationDetail2Bus.AddNew(iDetail2Entity)
                        J += 1
                    Next
                End If
                'QA2
            Next
        End If


    End Sub

    ''' <summary>
    ''' Handles CellBeginEdit. Starting to edit the last row of tblData adds a row through
    ''' InitNewRow, so a blank row stays below the one being filled. In VIEW state the grid is left
    ''' unchanged.
    ''' </summary>
    Private Sub grdView_CellLeave(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit

        If (mState = "VIEW") Then Exit Sub

        If e.RowIndex = tblData.Rows.Count - 1 Then

            InitNewRow()
        End If
    End Sub
    ''' <summary>
    ''' Handles the grid's Enter event. When tblData is empty, a first row is created so the user
    ''' has somewhere to type.
    ''' </summary>
    Private Sub grdView_RowEnter(sender As Object, e As EventArgs) Handles dgDetail.Enter
        If (mState = "VIEW") Then Exit Sub

        ' A nonzero row count converts to True, so any existing row skips creating one.
        If tblData.Rows.Count Then Exit Sub

        Call InitNewRow()
    End Sub
    ''' <summary>
    ''' Handles CellEndEdit, so recalculation runs each time an edit of a cell is finished.
    ''' </summary>
    Private Sub grdView_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgDetail.CellEndEdit

        Try
            ' The column name tells CalculateDetail which values to recalculate. Errors are shown to
            ' the user rather than raised out of the grid event.
            Dim iColName As String = dgDetail.Columns(e.ColumnIndex).Name
            Call CalculateDetail(iColName)
        Catch ex As Exception
            SMmodule.mShowException(ex)
        End Try

    End Sub


End Class
