' Keeps the purchase-order side of the import form in step. LoadInvoiceNumber fills cboOrderVendor
' with undelivered orders. Picking one fills the vendor fields and rebuilds dtb from the order's
' detail lines through LoadOrderVendorDetail. The grid handlers set per-column autocomplete and
' insert blank rows. mShowEvent is shared state: it stays False while the combo box reloads, so
' cboInvoiceNumber_SelectedIndexChanged ignores the selection changes that binding causes.
#Region "Imports"
Imports SMmodule.SMmodule
Imports BussinessTier
Imports EntityTier
#End Region

Partial Public Class frmImport
    Inherits System.Windows.Forms.Form

#Region "Var"
    Dim mImport_numberCurrent As String
    Dim mVendorIDCurrent As String
    ''' <summary>
    ''' Gate for cboInvoiceNumber_SelectedIndexChanged; LoadInvoiceNumber sets it to False before
    ''' binding and back to True after clearing the selection.
    ''' </summary>
    Dim mShowEvent As Boolean
#End Region

#Region "Process invoice No"

#End Region

#Region "Process data combobox VendorID"

    ''' <summary>
    ''' The grid can reuse one TextBox editing control across columns, so each branch sets the
    ''' autocomplete state it needs. The final branch switches autocomplete off so the lists from
    ''' the first two branches do not carry over to other columns.
    ''' </summary>
    Private Sub dgrImport_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgDetail.EditingControlShowing
        Dim mColumnName As String = dgDetail.Columns(dgDetail.CurrentCell.ColumnIndex).Name
        If mColumnName.Equals(g.ax(736426012)) Then

            Dim objTextBox As TextBox = TryCast(e.Control, TextBox)
            If objTextBox IsNot Nothing Then
                objTextBox.AutoCompleteMode = AutoCompleteMode.Suggest
                objTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
                objTextBox.AutoCompleteCustomSource = DataCollection
            End If

        ElseIf mColumnName.Equals(g.ax(736426174)) Then
            Dim objTextBox As TextBox = TryCast(e.Control, TextBox)
            If objTextBox IsNot Nothing Then
                objTextBox.AutoCompleteMode = AutoCompleteMode.Suggest
                objTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
                objTextBox.AutoCompleteCustomSource = DataCollectionByName
            End If

        Else
            Dim objTextBox As TextBox = TryCast(e.Control, TextBox)
            If objTextBox IsNot Nothing Then
                objTextBox.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the current user's orders whose delivery status is 0.
    ''' </summary>
    Private Sub LoadInvoiceNumber()
        mShowEvent = False
        Dim mList As New ArrayList
        mList = OrderVendorBus.ListByDeliveryStatus_UserID(0, mUserID)
        Dim mCollection As New ArrayList
        Dim mObject As ObjectForComboBox
        Dim mItem As OrderVendorEntity
        Dim mSign As String
        For Each mItem In mList
            mObject = New ObjectForComboBox
            mObject.ValueMember = mItem.ID
            mSign = g.ax(736421853)
            ' The display text is sign, mSign and number, then date and vendor name, with
            ' mImport_numberCurrent placed between the number, the date and the name. TextVN and
            ' TextEN get the same text.
            mObject.TextVN = mItem.Sign & mSign & mItem.Number & mImport_numberCurrent & mItem.Date.ToString(g.ax(736422815)) & mImport_numberCurrent & mItem.VendorName
            mObject.TextEN = mItem.Sign & mSign & mItem.Number & mImport_numberCurrent & mItem.Date.ToString(g.ax(736422815)) & mImport_numberCurrent & mItem.VendorName
            mCollection.Add(mObject)
        Next

        ' A blank item is put at index 0 so the user can choose no order, which the selection
        ' handler treats as an empty ID.
        mObject = New ObjectForComboBox
        mObject.ValueMember = String.Empty
        mObject.TextVN = String.Empty
        mObject.TextEN = String.Empty
        mCollection.Insert(0, mObject)

        mLoadComboBox(cboOrderVendor, mCollection, g.ax(736420035), g.ax(736424710), g.ax(736424947))
        ' Clearing the selection while mShowEvent is still False means no order is filled in after
        ' a reload.
        cboOrderVendor.SelectedIndex = -1
        mShowEvent = True

    End Sub
#End Region



    Private Sub cboInvoiceNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrderVendor.SelectedIndexChanged
        If Not mShowEvent Then Exit Sub
        ' Appending String.Empty turns a Nothing SelectedValue into an empty string, so the blank
        ' item and no selection go down the same path.
        Dim mOrderVendorID As String = cboOrderVendor.SelectedValue & String.Empty
        If mOrderVendorID = String.Empty Then
            ' Only in these two action modes does clearing the order also clear the vendor fields.
            If action = g.ax(736421666) Or action = g.ax(736421660) Then
                chkIsDelivery.Checked = False
                txtAddress.Text = String.Empty
                txtObjectID.Text = String.Empty
                txtObjectName.Text = String.Empty
            End If
        Else

            Dim mObject As OrderVendorEntity = OrderVendorBus.GetItemByKey(mOrderVendorID)
            ' Status 0 leaves the box unchecked; any other value checks it.
            If mObject.DeliveryStatus = 0 Then
                chkIsDelivery.Checked = False
            Else
                chkIsDelivery.Checked = True
            End If

            ' In this action mode the delivery flag is still refreshed, but the vendor fields and
            ' detail rows are left alone.
            If Not action = g.ax(736423642) Then

                txtObjectID.ReadOnly = True
                txtObjectID.Text = mObject.VendorID
                txtObjectID.ReadOnly = False
                txtAddress.Text = mObject.VendorAddress
                txtObjectName.Text = mObject.VendorName
                txtDeliverer.Text = mObject.Receiver

                LoadOrderVendorDetail(mOrderVendorID)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces every row of dtb with the order's detail lines, then adds one empty row at the end
    ''' and recomputes the footer.
    ''' </summary>
    Private Sub LoadOrderVendorDetail(ByVal mOrderVendorID As String)
        dtb.Rows.Clear()
        Dim mTable As DataTable = OrderVendorDetailBus.ListByOrderVendorID(mOrderVendorID)
        Dim mStoreID As String = String.Empty

        ' Each line gets the default store, or else the first listed store; with no stores the ID
        ' stays empty.
        If Not StoreBus.GetItemDefault Is Nothing Then
            mStoreID = StoreBus.GetItemDefault.ID
        ElseIf StoreBus.GetListArr.Count >= 1 Then
            mStoreID = CType(StoreBus.GetListArr(0), StoreEntity).ID
        End If

        For Each mrow As DataRow In mTable.Rows
            Dim row As DataRow = dtb.NewRow
            row(g.ax(736422635)) = mrow(g.ax(736422635))
            row(g.ax(736426046)) = mrow(g.ax(736426046))
            row(g.ax(736413783)) = mrow(g.ax(736413783))
            row(g.ax(736408820)) = mrow(g.ax(736408820))
            row(g.ax(736408780)) = mStoreID
            row(g.ax(736426147)) = mrow(g.ax(736426147))
            ' Some target columns take their value from a column with a different name in the
            ' source table.
            row(g.ax(736413753)) = mrow(g.ax(736391056))
            row(g.ax(736413736)) = mrow(g.ax(736413736))
            ' The amount is the product of two source columns, formatted to mIntDigit_Amount
            ' digits; for example 3 × 12.5 gives 37.5 before formatting.
            row(g.ax(736413707)) = mFormatNumber(mGetNumberDouble(mrow(g.ax(736391045))) * mGetNumberDouble(mrow(g.ax(736426819))), mIntDigit_Amount)
            row(g.ax(736399001)) = mrow(g.ax(736399001))
            row(g.ax(736409507)) = mrow(g.ax(736390762))
            row(g.ax(736398892)) = mrow(g.ax(736398892))
            dtb.Rows.Add(row)
        Next mrow

        Dim mInsertRow As DataRow = dtb.NewRow
        dtb.Rows.Add(mInsertRow)
        SumFooter()
    End Sub

#Region " Check focus to change Exchange rate"

    Private Sub txtVendorID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtObjectID.Enter
        ' Strings.Right keeps the last four characters, or the whole text if it is shorter.
        mVendorIDCurrent = Strings.Right(txtObjectID.Text, 4)
    End Sub

    Private Sub InsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem_InsertRow.Click
        ' Rows cannot be inserted in this action mode.
        If action.ToUpper = g.ax(736423642) Then Exit Sub

        InsertRow()

    End Sub

    ''' <summary>
    ''' Inserts a blank row at the current row's index on the detail tab, pushing that row down. For
    ''' example, with row 2 current, the new row becomes 2 and the old one 3. Focus then moves to
    ''' the new row's first cell.
    ''' </summary>
    Private Sub InsertRow()
        Try
            Dim mTabName As String = tabDetail.SelectedTab.Name
            Select Case mTabName.ToLower
                Case tabImportDetail.Name.ToLower
                    If dgDetail.CurrentCell IsNot Nothing Then

                        ' No row is inserted above the first row.
                        If dgDetail.CurrentCell.RowIndex = 0 Then
                            Exit Sub
                        End If

                        Dim mIndex = dgDetail.CurrentCell.RowIndex
                        dtb.Rows.InsertAt(dtb.NewRow, mIndex)
                        dgDetail.Rows(mIndex).Cells(0).Selected = True
                        dgDetail.CurrentCell = dgDetail.Rows(mIndex).Cells(0)
                        dgDetail.Refresh()
                    End If

            End Select

            SumFooter()

        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
#End Region

End Class
