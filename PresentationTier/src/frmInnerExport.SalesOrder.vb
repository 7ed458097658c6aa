' Form logic for an inner export document: it loads the export for the month picked in dtpMonth,
' fills the order picker, copies a chosen order's lines into the detail grid, and shows or checks
' stock for a product in a store. The grid dgDetail feeds the stock figures. strState picks one of
' three ways to count against it, and mstrID names the export already saved. _IsHasEvent keeps
' OrderReference_Changed quiet while the order combo is being filled. Several steps end with
' UpdateTotal so the totals follow each change to the detail table or amounts.
Imports BussinessTier
Imports EntityTier
Imports DataAccessTier
Imports SMmodule.SMmodule
Partial Public Class frmInnerExport
    Inherits Form

    Dim _Type As String
    Dim _InnerExportID As String
    Dim _InnerExportDateMonth As Integer
    Dim _InnerExportDateYear As Integer
    Dim _Position As Integer
    Dim _ListInnerExports As ArrayList
    Dim _IsHasEvent As Boolean
    ''' <summary>
    ''' Text placed between the order number, the order date and the customer name in each order
    ''' combo entry.
    ''' </summary>
    Dim _ParentName As String
    Dim _ListDetailInnerExport As DataTable
    Dim _ListInnerExport_InnerExportImport As DataTable
    ''' <summary>
    ''' Passed to mSetRightForm when the form loads.
    ''' </summary>
    Dim _ResourceFileName As String

    ''' <summary>
    ''' Builds the stock text for one product in one store over the given dates. It gives the amount
    ''' in the product's first unit, and also in its second unit when the two unit IDs differ. An
    ''' empty productID gives an empty string before any lookup. A null stock column counts as 0.
    ''' The first strState case shows the stored figure unchanged. The other two take the grid's
    ''' amounts into account.
    ''' </summary>
    Private Function GetQuantityInventoryText(ByVal productID As String, ByVal storeID As String, ByVal InnerExportFromDate As DateTime, ByVal InnerExportToDate As DateTime) As String
        Dim string_ As String = String.Empty
        Dim _LangExportText As String = StringDecoder.Get(736397731)
        If productID = String.Empty Then Return string_
        Dim drQuantity As System.Data.DataRow
        drQuantity = BussinessTier.GlobalBus.getQuantityInventory_2Unit(productID, storeID, String.Empty, InnerExportFromDate, InnerExportToDate)
        Dim dblQuantity As Double = 0
        Dim dblQuantity2 As Double = 0
        ' The figures come back as one row holding both units, so each column is read on its own.
        If Not IsDBNull(drQuantity(StringDecoder.Get(736407197))) Then
            dblQuantity = drQuantity(StringDecoder.Get(736407197))
        End If
        If Not IsDBNull(drQuantity(StringDecoder.Get(736397432))) Then
            dblQuantity2 = drQuantity(StringDecoder.Get(736397432))
        End If

        Dim dblQuantityOutOfInnerExport As Double = 0 'so luong xuatdi o phieu xuat noi bo nay
        Dim dblQuantityOutOfInnerExport2 As Double = 0  'so luong xuatdi o phieu xuat noi bo nay
        Dim doubleQuantityin As Double = 0
        Dim doubleQuantityin2 As Double = 0
        Dim unitID As String = String.Empty
        Dim unitID2 As String = String.Empty
        With BussinessTier.ProductBus.GetItemByKey(productID)
            unitID = .UnitID
            unitID2 = .UnitID2
        End With
        ' All three branches build the same text shape from dblQuantity and dblQuantity2. Only the
        ' amounts taken off or added back differ.
        Select Case strState
            Case StringDecoder.Get(736423642)
                ' A product whose two unit IDs are equal shows one figure, so the same stock is
                ' not printed twice.
                If unitID <> unitID2 Then
                    Return _LangExportText & mFormatNumber(dblQuantity, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID).Name & StringDecoder.Get(736397636) & mFormatNumber(dblQuantity2, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID2).Name & StringDecoder.Get(736397629)
                Else
                    Return _LangExportText & mFormatNumber(dblQuantity, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID).Name
                End If

            Case StringDecoder.Get(736421666)
                ' Every grid row with this product and store adds to the totals for both units. A
                ' row whose unit column matches the product's first unit adds colQuantity. A row
                ' whose second unit column matches adds colQuantity2. For example, if units are A
                ' and B and a row has colUnit B with 3 and colUnit2 A with 12, then 12 goes to the
                ' first-unit total and 3 to the second-unit total.
                For Each row As DataGridViewRow In dgDetail.Rows
                    If (row.Cells(colProductID.Name).Value & String.Empty) = productID And (row.Cells(colStoreID.Name).Value & String.Empty) = storeID Then
                        If unitID = (row.Cells(colUnit.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf unitID = (row.Cells(colUnit2.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If

                        If unitID2 = (row.Cells(colUnit.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport2 += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf unitID2 = (row.Cells(colUnit2.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport2 += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If
                    End If
                Next

                ' In this case nothing is added back for mstrID; only the amounts in the
                ' grid are taken off the stock figure.
                dblQuantity -= dblQuantityOutOfInnerExport
                dblQuantity2 -= dblQuantityOutOfInnerExport2

                If unitID <> unitID2 Then
                    Return _LangExportText & mFormatNumber(dblQuantity, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID).Name & StringDecoder.Get(736397636) & mFormatNumber(dblQuantity2, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID2).Name & StringDecoder.Get(736397629)
                Else
                    Return _LangExportText & mFormatNumber(dblQuantity, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID).Name
                End If


            Case StringDecoder.Get(736421660)
                For Each row As DataGridViewRow In dgDetail.Rows
                    If (row.Cells(colProductID.Name).Value & String.Empty) = productID And (row.Cells(colStoreID.Name).Value & String.Empty) = storeID Then
                        If unitID = (row.Cells(colUnit.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf unitID = (row.Cells(colUnit2.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If

                        If unitID2 = (row.Cells(colUnit.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport2 += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf unitID2 = (row.Cells(colUnit2.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport2 += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If
                    End If
                Next
                ' This asks for the amount stored for this product and store under mstrID, once
                ' for each unit, so an edit is not counted twice.
                doubleQuantityin = BussinessTier.GlobalBus.getOutQuantityByInnerExportID_UnitID(productID, storeID, mstrID, unitID)
                doubleQuantityin2 = BussinessTier.GlobalBus.getOutQuantityByInnerExportID_UnitID(productID, storeID, mstrID, unitID2)

                ' The amount already stored for mstrID is added back and the grid's
                ' current amounts are taken off, so the figure follows what the grid holds now.
                ' For example, stock 100, stored for this export 30, grid now 40, gives 100 + 30 -
                ' 40 = 90.
                dblQuantity = dblQuantity + doubleQuantityin - dblQuantityOutOfInnerExport
                dblQuantity2 = dblQuantity2 + doubleQuantityin2 - dblQuantityOutOfInnerExport2
                If unitID <> unitID2 Then
                    Return _LangExportText & mFormatNumber(dblQuantity, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID).Name & StringDecoder.Get(736397636) & mFormatNumber(dblQuantity2, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID2).Name & StringDecoder.Get(736397629)
                Else
                    Return _LangExportText & mFormatNumber(dblQuantity, mIntDigit_Quantity) & StringDecoder.Get(736410673) & UnitBus.GetItemByKey(unitID).Name
                End If

        End Select
        ' A strState that matches none of the cases gives an empty string.
        Return string_
    End Function

#Region "Event: Key Enter or Keydown => Focus Next Control"
    ''' <summary>
    ''' Enter or Down moves focus to the next tab stop, wrapping at the end. SuppressKeyPress stops
    ''' the key from also acting inside the text box.
    ''' </summary>
    Private Sub FocusNext_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtTaxCode.KeyDown, txtEmployeeID.KeyDown, txtDueDayQuantity.KeyDown, txtDeposit.KeyDown, txtExtras.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs InitControls before anything reads dtpMonth, then takes the month and year used by the
    ''' rest of the form from it.
    ''' </summary>
    Private Sub LoadForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mstrID = String.Empty
        InitControls()
        mintMonth = dtpMonth.Value.Month
        mintYear = dtpMonth.Value.Year

        ' mintCurrentRecord stays -1 when no export exists for the chosen date.
        mintCurrentRecord = -1
        mlistInnerExport = mGetListInnerExport()
        mEmtileDataGridView(strState)
        mSetRightForm(Me, _ResourceFileName)
        ' When exports exist, the last one in the list is shown and LoadInfo binds its details.
        If mlistInnerExport.Count > 0 Then
            mintCurrentRecord = mlistInnerExport.Count - 1
            LoadInfo(CType(mlistInnerExport(mintCurrentRecord), InnerExportEntity).ID)
        Else

            ' With nothing to show, both grids are bound to the tables returned for an empty ID.
            ' This gives them their columns so the user can start entering a new export.
            mdtbInnerExportDetail = BussinessTier.InnerExportDetailBus.ListByInnerExportID(String.Empty)
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mdtbInnerExportDetail

            mdtbInnerExportImportDetail = BussinessTier.InnerExportImportDetailBus.ListByInnerExportID(String.Empty)
            dgImportDetail.AutoGenerateColumns = False
            dgImportDetail.DataSource = mdtbInnerExportImportDetail
        End If

        ' Runs on both branches, so the bindings and totals are set whether or not an export was
        ' loaded.
        BindDetail()
        UpdateTotal()

        ' Runs after the form has been filled, for the month and year that dtpMonth shows.
        BussinessTier.GlobalBus.UpdateCloseInventories2(dtpMonth.Value.Month, dtpMonth.Value.Year)
    End Sub

#Region "Drop Down Order"
    ''' <summary>
    ''' Fills cboOrder with the orders whose delivery status is 0. Each entry uses the same text for
    ''' both languages.
    ''' </summary>
    Private Sub LoadOrderComboBox()
        ' Cleared while the combo is filled, so SelectedIndexChanged firing during the load does
        ' not clear or overwrite the form fields.
        _IsHasEvent = False
        Dim listOrder As New ArrayList  'list of cho ksd drowdown 
        listOrder = BussinessTier.OrderBus.ListByDeliveryStatus(0)
        Dim listArr As New ArrayList
        For Each odr As OrderEntity In listOrder
            Dim objComboBox As New ObjectForComboBox()
            objComboBox.ValueMember = odr.ID
            objComboBox.TextVN = odr.Sign & StringDecoder.Get(736421853) & odr.Number & _ParentName & odr.Date.ToString(StringDecoder.Get(736422815)) & _ParentName & odr.CustomerName
            objComboBox.TextEN = odr.Sign & StringDecoder.Get(736421853) & odr.Number & _ParentName & odr.Date.ToString(StringDecoder.Get(736422815)) & _ParentName & odr.CustomerName
            listArr.Add(objComboBox)
        Next
        Dim objComboBoxNull As New ObjectForComboBox()
        objComboBoxNull.ValueMember = String.Empty
        objComboBoxNull.TextVN = String.Empty
        objComboBoxNull.TextEN = String.Empty
        ' A blank entry goes first with an empty value, so choosing it runs the clear-fields
        ' branch of OrderReference_Changed.
        listArr.Insert(0, objComboBoxNull)
        mLoadComboBox(cboOrder, listArr, StringDecoder.Get(736420035), StringDecoder.Get(736424710), StringDecoder.Get(736424947))
        ' Leaves no order selected after loading. This happens while _IsHasEvent is still False,
        ' so no handler work runs.
        cboOrder.SelectedIndex = -1
        _IsHasEvent = True
    End Sub

#End Region

#Region "Get Order Info"
    ''' <summary>
    ''' Only Enter moves focus here. Down is left to the combo so it can still change the selection.
    ''' </summary>
    Private Sub Enter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboOrder.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' An empty selected value clears the order-related fields. Any other value loads that order
    ''' and copies its data into the form.
    ''' </summary>
    Private Sub OrderReference_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOrder.SelectedIndexChanged
        If _IsHasEvent = False Then Exit Sub
        Dim _OrderID As String = cboOrder.SelectedValue & String.Empty
        ' SelectedValue may be Nothing; appending String.Empty turns it into a string that can be
        ' compared.
        If _OrderID = String.Empty Then

            chkReceipt.Checked = False
            txtDeposit.Text = String.Empty
            txtExtras.Text = String.Empty
            chkIsDelivery.Checked = False
            txtAddress.Text = String.Empty
            txtObjectID.Text = String.Empty

            txtObjectName.Text = String.Empty
            txtReceiver.Text = String.Empty

        Else
            'Get Info Order
            Dim _OrderEntity As OrderEntity = BussinessTier.OrderBus.GetItemByKey(_OrderID)
            'Display Info Oder

            txtDeposit.Text = mFormatNumber(_OrderEntity.Deposit, 0)
            ' Any delivery status other than 0 checks the delivery box.
            If _OrderEntity.DeliveryStatus = 0 Then
                chkIsDelivery.Checked = False
            Else
                chkIsDelivery.Checked = True
            End If
            ' For the first strState value only the deposit and delivery status are filled. Customer
            ' fields and order lines are not loaded.
            If strState <> StringDecoder.Get(736423642) Then
                ' txtObjectID is read-only while its text is set and becomes editable again
                ' straight after.
                txtObjectID.ReadOnly = True
                txtObjectID.Text = _OrderEntity.CustomerID

                txtObjectID.ReadOnly = False
                txtAddress.Text = _OrderEntity.CustomerAddress

                txtObjectName.Text = _OrderEntity.CustomerName
                txtReceiver.Text = _OrderEntity.CustomerName

                txtExtras.Text = mFormatNumber(_OrderEntity.Extras, 0)

                ' This replaces every line in the detail table with the order's lines.
                LoadDetailFromOrder(_OrderID)
                'Get List Order Detail
                LoadOrderDetail()
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Called with the selected order's ID. It rebuilds mdtbInnerExportDetail from that order's
    ''' detail rows and then refreshes the totals.
    ''' </summary>
    Private Sub LoadDetailFromOrder(ByVal InnerExportID As String)
        ' Existing detail rows are dropped first, so the lines of two orders are never mixed.
        mdtbInnerExportDetail.Rows.Clear()
        Dim listDetail As DataTable
        listDetail = BussinessTier.OrderDetailBus.ListByOrderID(InnerExportID)
        Dim storeID As String = String.Empty
        ' Every copied line gets the first store from the store list. When there are no stores,
        ' the store is left empty.
        If BussinessTier.StoreBus.GetListArr().Count >= 1 Then
            storeID = CType(BussinessTier.StoreBus.GetListArr()(0), StoreEntity).ID
        End If

        For Each drOrderDetail As DataRow In listDetail.Rows
            Dim drInnerExportDetail As DataRow
            drInnerExportDetail = mdtbInnerExportDetail.NewRow
            ' Each copied column keeps the same name in both tables, so the order detail and
            ' export detail schemas must share these column names.
            drInnerExportDetail(StringDecoder.Get(736422635)) = drOrderDetail(StringDecoder.Get(736422635))
            drInnerExportDetail(StringDecoder.Get(736426046)) = drOrderDetail(StringDecoder.Get(736426046))
            drInnerExportDetail(StringDecoder.Get(736413783)) = drOrderDetail(StringDecoder.Get(736413783))
            drInnerExportDetail(StringDecoder.Get(736408820)) = drOrderDetail(StringDecoder.Get(736408820))
            drInnerExportDetail(StringDecoder.Get(736408780)) = storeID
            drInnerExportDetail(StringDecoder.Get(736426147)) = drOrderDetail(StringDecoder.Get(736426147))
            drInnerExportDetail(StringDecoder.Get(736413753)) = drOrderDetail(StringDecoder.Get(736413753))
            drInnerExportDetail(StringDecoder.Get(736413736)) = drOrderDetail(StringDecoder.Get(736413736))
            drInnerExportDetail(StringDecoder.Get(736413707)) = drOrderDetail(StringDecoder.Get(736413707))
            drInnerExportDetail(StringDecoder.Get(736399001)) = drOrderDetail(StringDecoder.Get(736399001))
            drInnerExportDetail(StringDecoder.Get(736409507)) = drOrderDetail(StringDecoder.Get(736409507))
            drInnerExportDetail(StringDecoder.Get(736398892)) = drOrderDetail(StringDecoder.Get(736398892))
            mdtbInnerExportDetail.Rows.Add(drInnerExportDetail)
        Next
        ' An empty row is added at the end as the next line for the user to fill in.
        Dim drInnerExportDetailNull As DataRow
        drInnerExportDetailNull = mdtbInnerExportDetail.NewRow()
        mdtbInnerExportDetail.Rows.Add(drInnerExportDetailNull)
        UpdateTotal()
    End Sub

    ''' <summary>
    ''' Warns when exporting this product from this store would take its stock below zero. It counts
    ''' only the product's first unit, unlike GetQuantityInventoryText. The first strState value has
    ''' no case here, so nothing is checked for it.
    ''' </summary>
    Private Sub CheckQuantityInventory(ByVal productID As String, ByVal storeID As String, ByVal InnerExportFromDate As DateTime, ByVal InnerExportToDate As DateTime)
        If productID = String.Empty Then Return
        ' The check runs only when this configuration value matches the expected setting.
        ' Otherwise it returns with no message.
        If BussinessTier.ConfigBus.GetItemByKey(StringDecoder.Get(736397416)).Value & String.Empty <> StringDecoder.Get(736421892) Then Return
        Dim dblQuantityOutOfInnerExport As Double
        Dim dblQuantityOutOfInnerExport2 As Double
        Dim dblQuantity As Double = BussinessTier.GlobalBus.GetQuantityInventory(productID, storeID, String.Empty, InnerExportFromDate, InnerExportToDate)
        Dim doubleQuantityin As Double = 0
        Dim doubleQuantityin2 As Double = 0
        dblQuantityOutOfInnerExport = 0
        dblQuantityOutOfInnerExport2 = 0
        Dim product As ProductEntity
        Dim unitID As String = String.Empty
        Dim unitID2 As String = String.Empty
        product = BussinessTier.ProductBus.GetItemByKey(productID)
        unitID = product.UnitID
        unitID2 = product.UnitID2
        ' Products in a service category hold no stock, so they are skipped.
        If BussinessTier.CategoriesBus.GetItemByKey(product.CategoryID) IsNot Nothing AndAlso BussinessTier.CategoriesBus.GetItemByKey(product.CategoryID).IsService Then Return
        Select Case strState
            Case StringDecoder.Get(736421666)
                For Each row As DataGridViewRow In dgDetail.Rows
                    If (row.Cells(colProductID.Name).Value & String.Empty) = productID And (row.Cells(colStoreID.Name).Value & String.Empty) = storeID Then
                        If unitID = (row.Cells(colUnit.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf unitID = (row.Cells(colUnit2.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If
                    End If
                Next
                ' The grid's amounts are taken off the stock. For example, stock 20 with 25 in the
                ' grid gives -5, and the warning is shown.
                dblQuantity -= dblQuantityOutOfInnerExport
                If dblQuantity < 0 Then
                    mShowMessage(String.Empty, String.Empty, StringDecoder.Get(736397384), mStrCaptionMessage)
                End If

            Case StringDecoder.Get(736421660)
                For Each row As DataGridViewRow In dgDetail.Rows
                    If (row.Cells(colProductID.Name).Value & String.Empty) = productID And (row.Cells(colStoreID.Name).Value & String.Empty) = storeID Then
                        If unitID = (row.Cells(colUnit.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport += mGetNumberDouble(row.Cells(colQuantity.Name).Value)
                        ElseIf unitID = (row.Cells(colUnit2.Name).Value & String.Empty) Then
                            dblQuantityOutOfInnerExport += mGetNumberDouble(row.Cells(colQuantity2.Name).Value)
                        End If
                    End If
                Next
                doubleQuantityin = BussinessTier.GlobalBus.getOutQuantityByInnerExportID_UnitID(productID, storeID, mstrID, unitID)
                ' The amount stored for mstrID is added back before the grid is taken off, as in
                ' GetQuantityInventoryText. For example, 20 + 10 - 25 = 5 gives no warning.
                dblQuantity = dblQuantity + doubleQuantityin - dblQuantityOutOfInnerExport
                If dblQuantity < 0 Then
                    mShowMessage(String.Empty, String.Empty, StringDecoder.Get(736397384), mStrCaptionMessage)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs when focus leaves txtReceivedAmount. A negative remaining amount shows a message,
    ''' resets the label text and moves focus to the label. UpdateTotal then runs whether or not the
    ''' amount was negative.
    ''' </summary>
    Private Sub CheckQuantity2(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceivedAmount.Leave
        If mGetNumberDouble(lblRemain_value.Text) < 0 Then
            mShowMessage(StringDecoder.Get(736420196), StringDecoder.Get(736419948), StringDecoder.Get(736397534), mStrCaptionMessage)
            lblRemain_value.Text = StringDecoder.Get(736420043)
            lblRemain_value.Focus()
        End If
        UpdateTotal()
    End Sub


    Private Sub EditorCellEditing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) 'cellEditing

    End Sub

    Private Sub UpdateTotalOrders()

    End Sub


    Private Sub LoadOrderDetail()

    End Sub



    ''' <summary>
    ''' Remaining amount equals the summed amount minus the deposit, with no decimals. For example,
    ''' 1,000,000 - 300,000 shows 700,000. It is recomputed on every change to the deposit text,
    ''' then UpdateTotal runs.
    ''' </summary>
    Private Sub CalculateRemain(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeposit.TextChanged
        Dim total As Double = mGetNumberDouble(lblSumAmount_value.Text) - mGetNumberDouble(txtDeposit.Text)

        lblRemain_value.Text = mFormatNumber(total, 0)


        UpdateTotal()
    End Sub

#Region "Create autocomplete collection"
    ''' <summary>
    ''' Adds each material product's ID to col and its name to col2 in the same order, so the two
    ''' collections stay index-aligned. Entries are appended without clearing, so callers supply
    ''' empty collections if repeats are not wanted.
    ''' </summary>
    Public Sub addItems(ByVal col As System.Windows.Forms.AutoCompleteStringCollection, ByVal col2 As System.Windows.Forms.AutoCompleteStringCollection)

        Dim MaterialList As New ArrayList()
        MaterialList = BussinessTier.ProductBus.GetListByMaterial()
        For Each _Material As ProductEntity In MaterialList
            col.Add(_Material.ID)
            col2.Add(_Material.Name) 'them vao collection
        Next

    End Sub
#End Region

End Class
