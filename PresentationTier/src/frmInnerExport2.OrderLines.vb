' Handles the inner export slip form's loading and its order-driven detail entry. Load builds
' mListInnerExport and either loads its last slip or binds both grids to empty detail tables.
' Picking an order in cboOrder fills the header fields and copies that order's lines into
' mDtbDetail; this is gated by _formLoadOK, which getListStockIn clears while it refills the
' combo. Grid events keep a blank row at the end of each bound table, and set autocomplete per
' column. checkRemainQuantity warns when grid quantities exceed stock, and mAction decides what
' each handler may change.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

#Region "Members"
    Private _pageCaption As String
    Private _tmpID As String
    Private _oldPositionIndex As Int32
    Private _yearClose As Int32
    Private _monthClose As Int32
    Private _listFlag As ArrayList
    ''' <summary>
    ''' False while cboOrder is being refilled, so the SelectedIndexChanged events raised during the
    ''' refill return at once instead of loading an order.
    ''' </summary>
    Private _formLoadOK As Boolean
    Private _sign As String
    Private _detailTable As DataTable
    Private _detailTable2 As DataTable
    Private _locationID As String
    ''' <summary>
    ''' Custom autocomplete source for the product ID column of dgImportDetail.
    ''' </summary>
    Private _autoComplete As AutoCompleteStringCollection

#End Region

#Region "Method"
    ''' <summary>
    ''' The order of steps matters: mMonth and mYear are read from dtpMonth after getInfoFiscal, and
    ''' the slip list comes from mList before mSetAction(mAction) is applied. A mCurIndex of -1
    ''' means no slip is selected until the list proves non-empty.
    ''' </summary>
    Private Sub frmInnerExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mInnerExportID = String.Empty
        getInfoFiscal()
        mMonth = dtpMonth.Value.Month
        mYear = dtpMonth.Value.Year
        mCurIndex = -1
        mListInnerExport = mList()
        mSetAction(mAction)
        If mListInnerExport.Count > 0 Then
            'Get info cua phieu xuat kho cuoi
            mSetRightForm(Me, _locationID)
            ' Points at the last entry, e.g. index 4 when the list holds 5 slips.
            mCurIndex = mListInnerExport.Count - 1
            LoadInfo(CType(mListInnerExport(mCurIndex), InnerExportEntity).ID)
        Else
            ' With no slip to show, both grids are still bound to tables listed by an empty ID, so
            ' later row additions have a table to go into.
            mDtbDetail = InnerExportDetailBus.ListByInnerExportID(String.Empty)
            ' Turned off so the grid keeps its designer columns instead of generating one per
            ' table column.
            dgDetail.AutoGenerateColumns = False
            dgDetail.DataSource = mDtbDetail

            mDtbInnerExportImportDetail = InnerExportImportDetailBus.ListByInnerExportID(String.Empty)
            dgImportDetail.AutoGenerateColumns = False
            dgImportDetail.DataSource = mDtbInnerExportImportDetail

        End If
        loadComboBoxData()
        ShowLineTotals()
        ' Runs after the slip is loaded, for the month and year of dtpMonth.
        GlobalBus.UpdateCloseInventories2(dtpMonth.Value.Month, dtpMonth.Value.Year)
    End Sub

    Private Sub getListStockIn()
        _formLoadOK = False
        Dim listFlag As ArrayList = New ArrayList
        ' Only orders whose DeliveryStatus is CHUA_XUAT are offered.
        listFlag = OrderBus.ListByDeliveryStatus(Enums.DeliveryStatus.CHUA_XUAT)

        Dim listCustomerID As ArrayList = New ArrayList
        Dim tmpEntity As ObjectForComboBox
        For Each objInnerExport As OrderEntity In listFlag
            tmpEntity = New ObjectForComboBox
            tmpEntity.ValueMember = objInnerExport.ID
            ' The display text is Sign, the character Chr(8), Number, then the date in
            ' ConstDateFormat and CustomerName, each separated by _sign. TextEN is built the same
            ' way, so both languages show the same text.
            tmpEntity.TextVN = objInnerExport.Sign & Chr(8).ToString & objInnerExport.Number & _sign & objInnerExport.Date.ToString(ConstDateFormat) & _sign & objInnerExport.CustomerName
            tmpEntity.TextEN = objInnerExport.Sign & Chr(8).ToString & objInnerExport.Number & _sign & objInnerExport.Date.ToString(ConstDateFormat) & _sign & objInnerExport.CustomerName
            listCustomerID.Add(tmpEntity)
        Next

        tmpEntity = New ObjectForComboBox
        tmpEntity.ValueMember = String.Empty
        tmpEntity.TextVN = String.Empty
        tmpEntity.TextEN = String.Empty
        ' A blank entry at position 0 lets the user clear the chosen order; the change handler
        ' treats its empty value as "no order".
        listCustomerID.Insert(0, tmpEntity)
        mLoadComboBox(cboOrder, listCustomerID, gc_ValueMember, gc_TextVN, gc_TextEN)
        ' Leaves nothing selected after loading. Because _formLoadOK is still False here, no order
        ' is loaded.
        cboOrder.SelectedIndex = -1

        _formLoadOK = True

    End Sub

#End Region

    ''' <summary>
    ''' Makes Enter in these text boxes move focus forward as Tab would. Suppressing the key press
    ''' keeps the Return key from reaching the box itself.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContent.KeyDown, txtDocument.KeyDown, txtEmployeeID.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            ' The arguments ask for forward order, tab stops only, nested controls, and
            ' wrap-around past the last control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub cboCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOrder.SelectedIndexChanged
        If _formLoadOK = False Then Exit Sub
        ' Appending String.Empty turns a Nothing SelectedValue into an empty string, so the blank
        ' entry and no selection take the same branch.
        Dim tmpStockIn As String = cboOrder.SelectedValue & String.Empty
        ' With no order chosen, every field an order would fill is cleared.
        If tmpStockIn = String.Empty Then
            chkReceipt.Checked = False
            txtDeposit.Text = String.Empty
            txtExtras.Text = String.Empty

            chkIsDelivery.Checked = False
            txtAddress.Text = String.Empty
            txtObjectID.Text = String.Empty

            txtObjectName.Text = String.Empty
            txtReceiver.Text = String.Empty
        Else
            Dim objCustomer As OrderEntity
            objCustomer = OrderBus.GetItemByKey(tmpStockIn)
            ' Deposit and the delivery check are filled in every mode. chkIsDelivery is ticked for
            ' any status other than CHUA_XUAT.
            txtDeposit.Text = mFormatNumber(objCustomer.Deposit)
            If objCustomer.DeliveryStatus = Enums.DeliveryStatus.CHUA_XUAT Then
                chkIsDelivery.Checked = False
            Else
                chkIsDelivery.Checked = True
            End If

            ' In view mode nothing past this point runs, so the customer fields and the grid lines
            ' of the shown slip are left untouched.
            If mAction <> Consts.VIEW_INNER_EXPORT_ENG Then
                'bo sung 
                txtObjectID.ReadOnly = True
                txtObjectID.Text = objCustomer.CustomerID

                txtObjectID.ReadOnly = False

                'bổ sung
                txtAddress.Text = objCustomer.CustomerAddress
                txtObjectName.Text = objCustomer.CustomerName
                txtReceiver.Text = objCustomer.CustomerName

                txtExtras.Text = mFormatNumber(objCustomer.Extras)

                'lay gia theo ma
                loadDetailByPatientName(tmpStockIn)
                loadDetailByPatientNameForImportDetail()

            End If

        End If
    End Sub

    ''' <summary>
    ''' e holds an order ID. Existing grid rows are discarded first, so lines from a previously
    ''' chosen order never mix with the new ones.
    ''' </summary>
    Private Sub loadDetailByPatientName(ByVal e As String)
        mDtbDetail.Rows.Clear()
        Dim tmpOrderDetailTable As DataTable
        Dim tmpOrderRow As DataRow
        Dim tmpDetailRow As DataRow

        tmpOrderDetailTable = OrderDetailBus.ListByOrderID(e)
        Dim locationID As String = String.Empty
        ' Each copied line is given the first store's ID as its location, or an empty location
        ' when no store exists.
        If StoreBus.GetListArr().Count >= 1 Then
            Dim objLocation As StoreEntity
            objLocation = StoreBus.GetListArr()(0)
            locationID = objLocation.ID
        End If

        For Each tmpOrderRow In tmpOrderDetailTable.Rows
            tmpDetailRow = mDtbDetail.NewRow
            tmpDetailRow(gc_ProductID) = tmpOrderRow(gc_ProductID)
            tmpDetailRow(gc_ProductName) = tmpOrderRow(gc_ProductName)
            tmpDetailRow(gc_Unit) = tmpOrderRow(gc_Unit)
            tmpDetailRow(gc_Unit2) = tmpOrderRow(gc_Unit2)
            tmpDetailRow(gc_LocationID) = locationID

            tmpDetailRow(gc_ndc) = tmpOrderRow.Item(gc_ndc)
            tmpDetailRow(gc_hsd) = tmpOrderRow.Item(gc_hsd)
            tmpDetailRow(gc_Quantity) = tmpOrderRow.Item(gc_Quantity)
            tmpDetailRow("Price") = tmpOrderRow.Item("Price")
            tmpDetailRow(gc_Vat) = tmpOrderRow.Item(gc_Vat)
            tmpDetailRow(gc_Discount) = tmpOrderRow.Item(gc_Discount)
            tmpDetailRow("Money") = tmpOrderRow.Item("Money")
            mDtbDetail.Rows.Add(tmpDetailRow)
        Next

        ' A trailing blank row is added after the copied lines. This matches the CellBeginEdit
        ' handler, which adds a new row when editing starts on the last row.
        tmpDetailRow = mDtbDetail.NewRow
        mDtbDetail.Rows.Add(tmpDetailRow)
        ShowLineTotals()
    End Sub

    ''' <summary>
    ''' Only shows a warning and never changes quantities. It returns early for an empty product,
    ''' when the output valuation setting is not INNER_EXPORT_EXACT_ENG, or when the product's
    ''' category is a service. Modes other than add and edit do nothing.
    ''' </summary>
    Private Sub checkRemainQuantity(ByVal productID As String, ByVal locationID As String, ByVal fromDate As DateTime, ByVal toDate As DateTime)
        If productID = String.Empty Then
            Exit Sub
        End If
        If ConfigBus.GetItemByKey(gc_OutValuationMethod).Value & String.Empty <> Consts.INNER_EXPORT_EXACT_ENG Then
            Exit Sub
        End If

        ' Stock on hand for the product and location over fromDate to toDate.
        Dim remainQuantity As Double = GlobalBus.GetQuantityInventory(productID, locationID, String.Empty, fromDate, toDate)
        Dim exportQuantityOther As Double 'Cac GD khac lam giam TCK
        exportQuantityOther = 0

        Dim tmpGridViewRow As DataGridViewRow
        Dim countStepOther As Double = 0
        Dim _detailUnit As String = String.Empty
        Dim tmpProduct As ProductEntity = ProductBus.GetItemByKey(productID)
        ' Grid quantities are compared in this unit.
        _detailUnit = tmpProduct.UnitID
        If Not CategoriesBus.GetItemByKey(tmpProduct.CategoryID) Is Nothing AndAlso CategoriesBus.GetItemByKey(tmpProduct.CategoryID).IsService = True Then Exit Sub

        Select Case mAction
            Case Consts.ADD_INNER_EXPORT_ENG
                ' Sums grid quantities for the same product and location, read in the product's
                ' own unit: colQuantity when colUnit matches it, colQuantity2 when
                ' colUnit2 matches it. Rows in neither unit add nothing.
                For Each tmpGridViewRow In dgDetail.Rows
                    If tmpGridViewRow.Cells(colProductID.Name).Value & String.Empty = productID _
                    And tmpGridViewRow.Cells(colStoreID.Name).Value & String.Empty = locationID Then
                        If _detailUnit = tmpGridViewRow.Cells(colUnit.Name).Value & String.Empty Then
                            countStepOther = countStepOther + mGetNumberDouble(tmpGridViewRow.Cells(colQuantity.Name).Value)
                        ElseIf _detailUnit = tmpGridViewRow.Cells(colUnit2.Name).Value & String.Empty Then
                            countStepOther = countStepOther + mGetNumberDouble(tmpGridViewRow.Cells(colQuantity2.Name).Value)
                        End If
                    End If
                Next
                ' Example: stock 10 with grid rows of 6 and 5 in the product's unit gives 10 - 11
                ' = -1, so the warning appears. The row being edited is counted as well.
                remainQuantity = remainQuantity - countStepOther
                If remainQuantity < 0 Then
                    mShowMessage(String.Empty, String.Empty, gc_NotInInventory, mStrCaptionMessage)
                End If
            ' Same grid sum as in add mode, but stock already reflects this slip's saved lines.
            Case Consts.EDIT_INNER_EXPORT_ENG
                For Each tmpGridViewRow In dgDetail.Rows
                    If tmpGridViewRow.Cells(colProductID.Name).Value & String.Empty = productID _
                    And tmpGridViewRow.Cells(colStoreID.Name).Value & String.Empty = locationID Then
                        If _detailUnit = tmpGridViewRow.Cells(colUnit.Name).Value & String.Empty Then
                            countStepOther = countStepOther + mGetNumberDouble(tmpGridViewRow.Cells(colQuantity.Name).Value)
                        ElseIf _detailUnit = tmpGridViewRow.Cells(colUnit2.Name).Value & String.Empty Then
                            countStepOther = countStepOther + mGetNumberDouble(tmpGridViewRow.Cells(colQuantity2.Name).Value)
                        End If
                    End If
                Next
                exportQuantityOther = GlobalBus.getOutQuantityByInnerExportID_UnitID(productID, locationID, mInnerExportID, _detailUnit)
                ' The slip's saved quantity is added back so it is not subtracted twice. Example:
                ' stock 10, saved 4, grid 12 gives 10 + 4 - 12 = 2 with no warning; a grid of 15
                ' gives -1 and warns.
                remainQuantity = remainQuantity + exportQuantityOther - countStepOther
                If remainQuantity < 0 Then
                    mShowMessage(String.Empty, String.Empty, gc_NotInInventory, mStrCaptionMessage)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs when focus leaves txtExtras. A negative remaining amount is reported, reset to zero and
    ''' focused before the totals are recomputed.
    ''' </summary>
    Private Sub txtDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtras.LostFocus
        If mGetNumberDouble(lblRemain_value.Text) < 0 Then
            mShowMessage(msg_import001, msg_import002, gc_msgInValidInputData, mStrCaptionMessage)
            lblRemain_value.Text = gc_ZeroInString
            lblRemain_value.Focus()
        End If

        ShowLineTotals()

    End Sub

    Private Sub dgrProduct_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub loadImportDetail()

    End Sub

    Private Sub loadDetailByPatientNameForImportDetail()

    End Sub

    Private Sub txtDebit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Remaining is the summed amount less the deposit, e.g. 1,000 - 300 = 700.
        Dim remainInnerExport As Double = mGetNumberDouble(lblSumAmount_value.Text) - mGetNumberDouble(txtDeposit.Text)
        lblRemain_value.Text = mFormatNumber(remainInnerExport)
        ShowLineTotals()
    End Sub

    ''' <summary>
    ''' Fills col with product IDs and col2 with product names, in the same order, from
    ''' ProductBus.GetListByMaterial.
    ''' </summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim listProduct As ArrayList = New ArrayList
        listProduct = ProductBus.GetListByMaterial

        For Each tmpProduct As ProductEntity In listProduct
            col.Add(tmpProduct.ID)
            col2.Add(tmpProduct.Name)
        Next
    End Sub

    ''' <summary>
    ''' DataGridView reuses one editing TextBox across columns. Each column must therefore set its
    ''' own autocomplete, and every other column switches it off, so suggestions from the note or
    ''' product-name columns do not carry over.
    ''' </summary>
    Private Sub dgrProduct_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgDetail.EditingControlShowing
        Dim name As String = dgDetail.Columns(dgDetail.CurrentCell.ColumnIndex).Name

        If name.Equals(colNote.Name) Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If Not tb Is Nothing Then

                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollection

            End If
            Return
        End If

        If name.Equals(colProductName.Name) Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If Not tb Is Nothing Then

                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollectionByName

            End If
            Return
        End If

        Dim others As TextBox = TryCast(e.Control, TextBox)
        If Not others Is Nothing Then
            others.AutoCompleteMode = AutoCompleteMode.None
        End If
    End Sub

    ''' <summary>
    ''' Same per-column autocomplete scheme for dgImportDetail, with the product ID column drawing
    ''' on _autoComplete.
    ''' </summary>
    Private Sub dgrImport_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgImportDetail.EditingControlShowing
        Dim name As String = dgImportDetail.Columns(dgImportDetail.CurrentCell.ColumnIndex).Name

        If name.Equals(colNote_.Name) Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If Not tb Is Nothing Then

                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollection

            End If
            Return
        End If

        If name.Equals(colProductID_.Name) Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If Not tb Is Nothing Then

                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = _autoComplete

            End If
            Return
        End If

        If name.Equals(colProductName_.Name) Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If Not tb Is Nothing Then

                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollectionByName

            End If
            Return
        End If

        Dim others As TextBox = TryCast(e.Control, TextBox)
        If Not others Is Nothing Then
            others.AutoCompleteMode = AutoCompleteMode.None
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, handles CellBeginEdit on both grids. Starting an edit on the last row of
    ''' the bound table adds another row, so a blank row always stays below the one being typed in.
    ''' Example: a table of 3 rows edited at index 2 gets a fourth row.
    ''' </summary>
    Private Sub dgrProduct_RowValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgDetail.CellBeginEdit, dgImportDetail.CellBeginEdit
        If mAction = Consts.VIEW_INNER_EXPORT_ENG Then Return
        ' sender is late-bound here; its DataSource is read as a table with a Rows collection.
        If e.RowIndex <> sender.DataSource.Rows.Count - 1 Then Return
        addDetailRow(sender)
    End Sub

    ''' <summary>
    ''' Together with the CellBeginEdit handler, this gives a row to type into as soon as focus
    ''' enters either grid.
    ''' </summary>
    Private Sub dgrImport_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgImportDetail.Enter, dgDetail.Enter
        If mAction = Consts.VIEW_INNER_EXPORT_ENG Then Return
        ' Adds a first row only when the grid is empty, and not in view mode.
        If sender.DataSource.Rows.Count <> 0 Then Return
        addDetailRow(sender)
    End Sub

    ''' <summary>
    ''' The changed column's name tells calculateImportDetail which values to recompute. Any
    ''' exception is shown through mShowException instead of leaving the grid event.
    ''' </summary>
    Private Sub dgrImport_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgImportDetail.CellValueChanged
        Try
            Dim columnName As String = dgImportDetail.Columns(e.ColumnIndex).Name
            calculateImportDetail(columnName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

End Class
