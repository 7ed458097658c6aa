' Checks and saves the order form. mCheckInput only reads data and may renumber a new order, while
' mInsertDetail writes the order header, one detail record per grid row that has a product, and
' the child rows kept in each grid row's Tag. The creating action adds an order whose RootID is
' its own ID. The other action passes status 2 for the current RootID and adds a new revision that
' keeps the earlier sign, root, store and number. Both paths share mDtbData, mArrList,
' mIntPosition and strIDMaster with the rest of the form, and the grid handlers add entry rows or
' open child forms.
Imports BussinessTier
Imports SMmodule

Partial Public Class frmOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Optional second part of the sign. When it is empty it is left out of both Sign and the
    ''' number text; otherwise it is joined with the g.ax(736421853) separator.
    ''' </summary>
    Dim mSign2 As String
    ''' <summary>
    ''' True only while mCheckInput refreshes the grid, and set back to False before any check runs.
    ''' </summary>
    Dim bolExit As Boolean

#Region "Functions & Subs"
    ''' <summary>
    ''' Runs the checks in a fixed order: closed period, month match, required product fields, then
    ''' number clash. It returns False at the first failure, after a message and after moving focus
    ''' to where the fix belongs. True lets the save go on.
    ''' </summary>
    Private Function mCheckInput() As Boolean
        bolExit = True
        Me.dgDetail.Refresh()
        bolExit = False
        Dim drwD As DataRow
        ' CDate throws if txtDat holds no valid date, and nothing here catches it. When no record
        ' exists for the date (Nothing), saving is allowed; only a record marked closed blocks it.
        Dim Ed As EntityTier.CloseDateEntity = BussinessTier.CloseDateBus.GetItemByKey(CDate(Me.txtDat.Text))
        If Ed IsNot Nothing AndAlso Ed.IsClosed Then
            mShowMessage(String.Empty, String.Empty, g.ax(736421817) + Ed.Date.ToString(g.ax(736422815)) + g.ax(736420335), mStrCaptionMessage)
            Return False
        End If
        ' Month and year are compared separately, so month 3 of one year against month 3 of the
        ' year before still prompts.
        If (CDate(Me.txtDat.Text).Month <> Me.dtpMonth.Value.Month Or CDate(Me.txtDat.Text).Year <> Me.dtpMonth.Value.Year) Then
            ' Only a No answer stops the save; any other answer carries on with the date as
            ' entered.
            If mShowMessage(g.ax(736420196), g.ax(736420190), g.ax(736398525), mStrCaptionMessage) = Windows.Forms.DialogResult.No Then
                Me.txtDat.Focus()
                Return False
            End If
        End If

        If mStrAction = g.ax(736421666) Or mStrAction = g.ax(736421660) Then
            ' The bound Count - 2 skips the last row, which is the blank entry row. With one row
            ' or none, the loop does not run.
            For i As Integer = 0 To mDtbData.Rows.Count - 2
                drwD = mDtbData.Rows(i)
                ' Concatenating with String.Empty turns a null cell into an empty string, so null
                ' and empty cells both fail this check.
                If drwD(g.ax(736426046)) & String.Empty = String.Empty Then
                    mShowMessage(g.ax(736380139), g.ax(736406899), g.ax(736390345), mStrCaptionMessage)
                    Me.tabDetail.SelectedIndex = 0
                    Me.dgDetail.Focus()
                    Me.dgDetail.CurrentCell = Me.dgDetail.Rows(i).Cells(colProductID.Name)
                    Return False
                End If
                If drwD(g.ax(736425062)) & String.Empty = String.Empty Then
                    mShowMessage(g.ax(736380139), g.ax(736406899), g.ax(736398952), mStrCaptionMessage)
                    Me.tabDetail.SelectedIndex = 0
                    Me.dgDetail.Focus()
                    Me.dgDetail.CurrentCell = Me.dgDetail.Rows(i).Cells(colProductName.Name)
                    Return False
                End If
            Next
        End If

        ' Only the creating action reaches this. If the number is already taken, the user is told,
        ' a new number is fetched, and txtNumber is rebuilt from the sign, the optional second
        ' sign, the formatted order date and the new number. True is still returned, so the save
        ' goes on under the new number.
        If mStrAction = g.ax(736421666) Then
            If BussinessTier.OrderBus.IsExistNumber(mStrOldNumber, month, year, mStoreID) Then
                mShowMessage(g.ax(736419960), g.ax(736419948), g.ax(736419943) + txtNumber.Text + g.ax(736419910), mStrCaptionMessage)
                mStrOldNumber = BussinessTier.OrderBus.GetNewNumberOrder(month, year, mStoreID)
                txtNumber.Text = mStrSign & g.ax(736421853) & IIf(mSign2 = String.Empty, String.Empty, mSign2 & g.ax(736421853)) & CDate(Me.txtDat.Text).ToString(g.ax(736421845)).Replace(g.ax(736421825), String.Empty) & mStrOldNumber
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Does nothing for any action other than the two handled below. strIDDeleted collects every ID
    ''' issued during this call, so that detail and child IDs issued here do not repeat one another.
    ''' </summary>
    Private Sub mInsertDetail()
        ' The IDs are joined with no separator and tested with IndexOf. An ID that appears
        ' anywhere inside the joined text, even across a boundary, is rejected and drawn again.
        Dim strIDDeleted As String = String.Empty
        Dim drw As DataRow
        If mDtbData.Rows.Count > 0 Then
            ' Drops the trailing blank entry row (a last row without a product) from the table
            ' before saving. An empty table is left as it is.
            If mIsBlankLastRow(mDtbData, g.ax(736426046)) Then mDtbData.Rows.RemoveAt(mDtbData.Rows.Count - 1)
        End If
        If mStrAction.ToUpper = g.ax(736421666) Then
            Dim objEntiMaster As New EntityTier.OrderEntity
            With objEntiMaster
                ' The delivery checkbox maps to DeliveryStatus 1 when checked and 0 when not.
                If chkIsDelivery.Checked = True Then .DeliveryStatus = 1 Else .DeliveryStatus = 0
                ' The header uses mGetNewID(0). Detail rows pass j, which counts from 1, and child
                ' rows pass k, which also counts from 1.
                .ID = mGetNewID(0)
                .Date = CDate(Me.txtDat.Text)
                .Note = Me.txtContent.Text
                .Receiver = Me.txtReceiver.Text
                .Sign = mStrSign & IIf(mSign2 = String.Empty, String.Empty, g.ax(736421853) & mSign2)
                .Number = mStrOldNumber
                .EmployeeID = Me.txtEmployeeID.Text
                .CustomerID = Me.txtObjectID.Text
                .CustomerName = Me.txtObjectName.Text
                .CustomerAddress = Me.txtAddress.Text
                .Deposit = mGetNumBerSQL(Me.txtDeposit.Text)
                .Extras = mGetNumBerSQL(Me.txtExtras.Text)
                .Status = 1
                .UserID = mUserID
                .UpdateTime = BussinessTier.GlobalBus.getServerDatetime()
                ' A new order is its own root. Later revisions copy this RootID, so all revisions
                ' of one order share it.
                .RootID = .ID
                ' An empty delivery date is stored as DateTime.MinValue, not left unset.
                If Me.txtDeliveryDate.Text <> String.Empty Then .DeliveryDate = CDate(Me.txtDeliveryDate.Text) Else .DeliveryDate = DateTime.MinValue
                .StoreID = mStoreID
                .QuotationID = cboQuotation.SelectedValue & String.Empty
                ' CInt(True) is -1 in Visual Basic, so a checked cancel box gives OrderStatus -1
                ' and an unchecked one gives 0.
                .OrderStatus = CInt(chkIsCancel.Checked)
            End With
            BussinessTier.OrderBus.AddNew(objEntiMaster)
            strIDMaster = objEntiMaster.ID
            ' The new order is appended to mArrList and mIntPosition points at it, so a later revision
            ' replaces this entry.
            mArrList.Add(objEntiMaster)
            mIntPosition = mArrList.Count - 1
            Dim j As Integer = 0
            ' Rows without a product are skipped and do not advance j, so detail numbering counts
            ' only saved rows.
            For Each drw In mDtbData.Rows
                If drw(g.ax(736426046)) & String.Empty = String.Empty Then GoTo NextRow
                j += 1
                Dim objEntiDetail As New EntityTier.OrderDetailEntity
                With objEntiDetail
                    .ProductID = drw(g.ax(736426046)) & String.Empty
                    .Note = drw(g.ax(736398892)) & String.Empty
                    .Description = drw(g.ax(736413783)) & String.Empty
                    .Spec = drw(g.ax(736408820)) & String.Empty
                    .Quantity = mGetNumBerSQL(drw(g.ax(736413753)))
                    .Quantity2 = mGetNumBerSQL(drw(g.ax(736409507)))
                    .UnitPrice = mGetNumBerSQL(drw(g.ax(736413736)))
                    .Amount = mGetNumBerSQL(drw(g.ax(736413707)))
                    .TaxAmount = mGetNumBerSQL(drw(g.ax(736399050)))
                    .TaxRate = mGetNumBerSQL(drw(g.ax(736399019)))
                    .UnitID = drw(g.ax(736426147)) & String.Empty
                    .UnitID2 = drw(g.ax(736399001)) & String.Empty
                    .TaxAmount = 0
                    .OrderID = objEntiMaster.ID

                    .ID = mGetNewID(j)
                    Do While strIDDeleted.IndexOf(.ID) > -1
                        .ID = mGetNewID(j)
                    Loop
                    strIDDeleted += .ID
                End With
                BussinessTier.OrderDetailBus.AddNew(objEntiDetail)
                ' The grid row is the one bound to this table row, whatever rows come before it
                ' and however the grid is sorted.
                Dim row As Windows.Forms.DataGridViewRow = mGetGridRowOfDataRow(dgDetail, drw)
                ' A detail row whose grid row has no Tag is saved without child records.
                If row.Tag Is Nothing Then GoTo NextRow

                ' The Tag holds a DataTable of child rows. k restarts at 1 for every detail row,
                ' so the strIDDeleted check is what keeps child IDs apart across rows.
                Dim tblChild As DataTable = row.Tag
                Dim k As Integer = 1
                For Each drwChild As DataRow In tblChild.Rows
                    Dim objEntiChild As New EntityTier.OrderDetail2Entity
                    With objEntiChild
                        .OrderDetailID = objEntiDetail.ID
                        .Note = drwChild(g.ax(736426996)) & String.Empty
                        .Qty1 = mGetNumBerSQL(drwChild(g.ax(736397667)))
                        .Qty2 = mGetNumBerSQL(drwChild(g.ax(736397662)))
                        .Qty3 = mGetNumBerSQL(drwChild(g.ax(736397641)))
                        .Description = drwChild(g.ax(736413783)) & String.Empty
                        .ID = mGetNewID(k)
                        Do While strIDDeleted.IndexOf(.ID) > -1
                            .ID = mGetNewID(k)
                        Loop

                        strIDDeleted += .ID
                    End With
                    BussinessTier.OrderDetail2Bus.AddNew(objEntiChild)

                    k += 1
                Next

NextRow:
            Next
        ElseIf mStrAction.ToUpper = g.ax(736421660) Then
            ' With no order selected (mIntPosition below 0) nothing is saved.
            If mIntPosition < 0 Then Exit Sub
            ' Runs before the new revision is added, so only the earlier records with this RootID
            ' get status 2. The new header is then written with Status 1.
            BussinessTier.OrderBus.UpdateStatusByRootID(BussinessTier.OrderBus.GetItemByKey(strIDMaster).RootID, 2)
            Dim objEntiMaster As New EntityTier.OrderEntity
            With objEntiMaster
                If chkIsDelivery.Checked = True Then .DeliveryStatus = 1 Else .DeliveryStatus = 0
                ' The revision gets a fresh ID; only RootID ties it to the earlier records.
                .ID = mGetNewID(0)
                .Date = CDate(Me.txtDat.Text)
                .Note = Me.txtContent.Text
                .Receiver = Me.txtReceiver.Text
                ' Sign, RootID and StoreID come from the previous revision, not from the form. The
                ' order number stays mStrOldNumber.
                .Sign = BussinessTier.OrderBus.GetItemByKey(strIDMaster).Sign
                .Number = mStrOldNumber
                .EmployeeID = Me.txtEmployeeID.Text
                .CustomerID = Me.txtObjectID.Text
                .CustomerName = Me.txtObjectName.Text
                .CustomerAddress = Me.txtAddress.Text
                .Deposit = mGetNumBerSQL(Me.txtDeposit.Text)
                .Extras = mGetNumBerSQL(Me.txtExtras.Text)
                .Status = 1
                .UserID = mUserID
                .UpdateTime = BussinessTier.GlobalBus.getServerDatetime()
                .RootID = BussinessTier.OrderBus.GetItemByKey(strIDMaster).RootID
                If Me.txtDeliveryDate.Text <> String.Empty Then .DeliveryDate = CDate(Me.txtDeliveryDate.Text) Else .DeliveryDate = DateTime.MinValue
                .StoreID = BussinessTier.OrderBus.GetItemByKey(strIDMaster).StoreID
                .QuotationID = cboQuotation.SelectedValue & String.Empty
                .OrderStatus = CInt(chkIsCancel.Checked)
            End With
            ' The ExportBus update takes the old ID (still in strIDMaster) and the new one. That
            ' is why strIDMaster is reassigned only after this.
            BussinessTier.OrderBus.AddNew(objEntiMaster)
            BussinessTier.ExportBus.UpdateOrderID(strIDMaster, objEntiMaster.ID) 'Cap nhat loi ID moi cua phieu va ID cu
            mArrList(mIntPosition) = objEntiMaster
            ' Reassigned last because the GetItemByKey calls above must still find the previous
            ' revision by its old ID.
            strIDMaster = objEntiMaster.ID
            Dim j As Integer = 0
            ' Details are written again in full under the new header ID. Rows are skipped and
            ' numbered by the same rules as in the creating branch.
            For Each drw In mDtbData.Rows
                If drw(g.ax(736426046)) & String.Empty = String.Empty Then GoTo NextRow2
                j += 1
                Dim objEntiDetail As New EntityTier.OrderDetailEntity
                With objEntiDetail
                    .ProductID = drw(g.ax(736426046)) & String.Empty
                    .Note = drw(g.ax(736398892)) & String.Empty
                    .Description = drw(g.ax(736413783)) & String.Empty
                    .Spec = drw(g.ax(736408820)) & String.Empty
                    .Quantity = mGetNumBerSQL(drw(g.ax(736413753)))
                    .Quantity2 = mGetNumBerSQL(drw(g.ax(736409507)))
                    .UnitPrice = mGetNumBerSQL(drw(g.ax(736413736)))
                    .Amount = mGetNumBerSQL(drw(g.ax(736413707)))
                    .TaxAmount = mGetNumBerSQL(drw(g.ax(736399050)))
                    .TaxRate = mGetNumBerSQL(drw(g.ax(736399019)))
                    .UnitID = drw(g.ax(736426147)) & String.Empty
                    .UnitID2 = drw(g.ax(736399001)) & String.Empty
                    .TaxAmount = 0
                    .OrderID = objEntiMaster.ID

                    .ID = mGetNewID(j)
                    Do While strIDDeleted.IndexOf(.ID) > -1
                        .ID = mGetNewID(j)
                    Loop
                    strIDDeleted += .ID
                End With
                BussinessTier.OrderDetailBus.AddNew(objEntiDetail)
                Dim row As Windows.Forms.DataGridViewRow = mGetGridRowOfDataRow(dgDetail, drw)
                If row.Tag Is Nothing Then GoTo NextRow2

                Dim tblChild As DataTable = row.Tag
                Dim k As Integer = 1
                For Each drwChild As DataRow In tblChild.Rows
                    Dim objEntiChild As New EntityTier.OrderDetail2Entity
                    With objEntiChild
                        .OrderDetailID = objEntiDetail.ID
                        .Note = drwChild(g.ax(736426996)) & String.Empty
                        .Qty1 = mGetNumBerSQL(drwChild(g.ax(736397667)))
                        .Qty2 = mGetNumBerSQL(drwChild(g.ax(736397662)))
                        .Qty3 = mGetNumBerSQL(drwChild(g.ax(736397641)))
                        .Description = drwChild(g.ax(736413783)) & String.Empty
                        .ID = mGetNewID(k)
                        Do While strIDDeleted.IndexOf(.ID) > -1
                            .ID = mGetNewID(k)
                        Loop

                        strIDDeleted += .ID
                    End With
                    BussinessTier.OrderDetail2Bus.AddNew(objEntiChild)

                    k += 1
                Next

NextRow2:
            Next

        End If
    End Sub
#End Region
    ''' <summary>
    ''' Does nothing under the g.ax(736423642) action. Starting an edit in the last table row calls
    ''' AddRow, so a further row follows the one being edited.
    ''' </summary>
    Private Sub dtgDetail_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        If mStrAction = g.ax(736423642) Then Exit Sub
        If (e.RowIndex = mDtbData.Rows.Count - 1) Then
            AddRow()
        End If
    End Sub

    Private Sub dtgDetail_EditingControlShowing(ByVal sender As Object, ByVal e As System.EventArgs)
        If mStrAction = g.ax(736423642) Then Exit Sub
        ' Creates the first row when the table is empty, so the editing control has a row to work
        ' on.
        If mDtbData.Rows.Count = 0 Then
            AddRow()
            Return
        End If

    End Sub

    ''' <summary>
    ''' The clicked column's name selects which child form ProcessOpenChildForm opens. Any exception
    ''' is shown through mShowException and does not leave the event handler.
    ''' </summary>
    Private Sub dtgDetail_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            Dim fName As String = dgDetail.Columns(e.ColumnIndex).Name
            ProcessOpenChildForm(fName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

End Class
