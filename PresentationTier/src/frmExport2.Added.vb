Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

''' <summary>
''' Members the compiled parts of frmExport2 call and do not declare. The parts left out of the
''' build (see the README) held some of them under other names: these members do what their
''' names and callers say, and no more.
''' </summary>
Partial Public Class frmExport2
    ''' <summary>The form's modes as its save (frmExport2.Saving) spells them: adding, editing, viewing.</summary>
    Private Class FormMode
        Public Const AddNew As String = "ADD"
        Public Const New_Existed As String = "ADD"
        Public Const Editting As String = "EDIT"
        Public Const Normal As String = "VIEW"
    End Class
    ''' <summary>The two icons of a button (SMmodule.mSetIconButton): at rest, and while a voucher is entered.</summary>
    Private Enum IconStyle
        NormalIcon = 1
        ListIcon = 2
    End Enum
    ''' <summary>The configuration key that says whether vouchers carry the store's sign, and its "yes" (as frmExport reads it).</summary>
    Private Class CFGR
        Public Const AutoSignExportDataEntry As String = "283101"
    End Class
    Private Class CFVL
        Public Const CFValueTY As String = "38"
    End Class
    ''' <summary>Closed-period message parts (no text is kept for them).</summary>
    Private strMessageDate As String
    Private strMessageClosed As String
    ''' <summary>The English display member of the order list.</summary>
    Private Const strVniAndUnicode As String = "TextEN"

    ''' <summary>Columns of the lines (ExportDetail) and of their sub-lines (ExportDetail2) that the save reads.</summary>
    Private Const ColumnProductID As String = "ProductID"
    Private Const ColumnQuantity As String = "Quantity"
    Private automaticcode As New DataColumn("Code")
    Private btb As New DataColumn("StoreID")
    Private btl As New DataColumn("Note")
    Private beList As New DataColumn("Description")
    Private Spec As New DataColumn("Spec")
    Private QuantityForAmount As New DataColumn("QuantityForAmount")
    Private QuantityScale As New DataColumn("Quantity2")
    Private UnitPrice As New DataColumn("UnitPrice")
    Private UnitPrice2 As New DataColumn("UnitPrice2")
    Private Amount As New DataColumn("Amount")
    Private Amount2 As New DataColumn("Amount2")
    Private UnitCostPrice As New DataColumn("UnitCostPrice")
    Private CostAmount As New DataColumn("CostAmount")
    Private TaxAmount As New DataColumn("TaxAmount")
    Private TaxAmount2 As New DataColumn("TaxAmount2")
    Private TaxRate As New DataColumn("TaxRate")
    Private UnitID As New DataColumn("UnitID")
    Private UnitID2 As New DataColumn("UnitID2")
    Private ProcessingTypeID As New DataColumn("ProcessingTypeID")
    Private ProcessingRate As New DataColumn("ProcessingRate")
    Private clqNote As New DataColumn("Note")
    Private qty As New DataColumn("Qty1")
    Private Qty1 As New DataColumn("Qty2")
    Private clqFence As New DataColumn("Qty3")

    ''' <summary>Boxes frmExport2.VoucherCommands clears for a new voucher (created hidden).</summary>
    Friend WithEvents txtNumberStock As TextBox
    Friend WithEvents txtCurrency As TextBox
    Friend WithEvents txtExchangeRate As TextBox

    Private Sub InitializeAddedControls()
        txtNumberStock = New TextBox With {.Visible = False}
        txtCurrency = New TextBox With {.Visible = False}
        txtExchangeRate = New TextBox With {.Visible = False}
        panMaster.Controls.AddRange(New Control() {txtNumberStock, txtCurrency, txtExchangeRate})
    End Sub

    ''' <summary>The lines grid starts on an empty line table.</summary>
    Private Sub SetupGrid()
        dtbExportDetail = ExportDetailBus.ListByExportID(String.Empty)
        dgDetail.AutoGenerateColumns = False
        dgDetail.DataSource = dtbExportDetail
    End Sub

    ''' <summary>The lists the voucher's fields pick from: open orders, customers, employees.</summary>
    Private Sub SetupCommand()
        Dim orders As New ArrayList
        orders.Add(New ObjectForComboBox(String.Empty, String.Empty, String.Empty))
        For Each order As OrderEntity In OrderBus.ListByDeliveryStatus_UserID(0, mUserID)
            Dim text As String = order.Sign & " - " & order.Number & " - " & order.CustomerName
            orders.Add(New ObjectForComboBox(order.ID, text, text))
        Next
        mLoadComboBox(cboOrder, orders, "ValueMember", "TextVN", "TextEN")
        cboOrder.SelectedIndex = -1
        Dim customers As New ArrayList
        For Each obj As CustomerEntity In CustomerBus.GetListArrByUserID(mUserID)
            customers.Add(New UserCtr.ObjectForListBox(obj.ID, obj.ID & " - " & obj.Name))
        Next
        txtObjectID.SetArrSoucre = customers
        Dim employees As New ArrayList
        For Each obj As EmployeeEntity In EmployeeBus.GetListArr
            employees.Add(New UserCtr.ObjectForListBox(obj.ID, obj.ID & " - " & obj.Name))
        Next
        txtEmployeeID.SetArrSoucre = employees
    End Sub

    ''' <summary>Joins the lines grid to the handlers of frmExport2.Saving.</summary>
    Private Sub AddHandlerGrid()
        AddHandler dgDetail.RowValidating, AddressOf DataGridView1_RowValidated
        AddHandler dgDetail.Enter, AddressOf AddFirstRowIfEmpty
        AddHandler dgDetail.CellValueChanged, AddressOf DataGridViewPR_CellValueChanged
    End Sub

    ''' <summary>Product IDs into col and their names into col2, for the line cells' suggestions.</summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        For Each info As ProductEntity In ProductBus.GetListArr
            col.Add(info.ID)
            col2.Add(info.Name)
        Next
    End Sub

    ''' <summary>The vouchers of the month picked (dtpMonth); the last one is shown.</summary>
    Private Sub dtpMonth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpMonth.ValueChanged
        month = dtpMonth.Value.Month
        year = dtpMonth.Value.Year
        arListObject = ListAllObject()
        intIndex = arListObject.Count - 1
        strFormMode = FormMode.Normal
        If intIndex >= 0 Then LoadInfo(CType(arListObject(intIndex), ExportEntity).ID) Else SetupGrid()
        mSetFormMode(strFormMode)
        mSetStatusForButton()
    End Sub

    ''' <summary>
    ''' The vouchers of the month (frmExport2.EntryPanel reads them so); when they cannot be read (ExportEntity
    ''' reads its columns by hidden names), the error is shown and the list is empty, as for a month
    ''' without vouchers, so that new ones can still be added to it.
    ''' </summary>
    Private Function ListAllObject() As ArrayList
        Try
            Return ExportBus.ListByExportTypeID_Month_Year(intExportTypeID, month, year, mUserID)
        Catch ex As Exception
            mShowException(ex)
            Return New ArrayList
        End Try
    End Function

    ''' <summary>
    ''' Lines and fields can be typed in only while a voucher is added or edited; the buttons that
    ''' leave or act on the shown voucher work only when none is.
    ''' </summary>
    Private Sub mSetFormMode(ByVal mode As String)
        Dim entering As Boolean = mode <> FormMode.Normal
        dgDetail.ReadOnly = Not entering
        For Each box As TextBoxBase In New TextBoxBase() {txtDat, txtObjectID, txtObjectName, txtAddress, txtTaxCode, txtContent, txtDocument, txtReceiver, txtEmployeeID, txtCustomerTel, txtDeliveryAddress, txtDueDayQuantity, txtReceivedAmount, txtExtras}
            box.ReadOnly = Not entering
        Next
        cboOrder.Enabled = entering
        For Each btn As Button In New Button() {btnAdd, btnCopy, btnDelete, btnPrint, btnSearch, btnPre, btnNext}
            btn.Enabled = Not entering
        Next
    End Sub

    ''' <summary>The voucher's currency: the default one.</summary>
    Private Sub mSetCurrency()
        txtCurrency.Text = mStrCurrencyDefault
    End Sub

    ''' <summary>The employee's name next to the employee ID.</summary>
    Private Sub mSetName()
        Dim employee As EmployeeEntity = EmployeeBus.GetItemByKey(txtEmployeeID.Text)
        If employee IsNot Nothing Then txtEmployeeName.Text = employee.Name
    End Sub

    ''' <summary>Number columns show their values formatted (UserCtr's number columns do it on repaint).</summary>
    Private Sub mSetFormat()
        dgDetail.Refresh()
    End Sub

    ''' <summary>Saving needs a voucher date (the save reads it with CDate).</summary>
    Private Function ValidateForm() As Boolean
        Return IsDate(txtDat.Text)
    End Function

    ''' <summary>Adds an empty line at the end of the lines.</summary>
    Private Sub plINSERTProto()
        dtbExportDetail.Rows.Add(dtbExportDetail.NewRow)
    End Sub

    ''' <summary>
    ''' A product code fills its line's name, unit and sale price (as frmQuotation's lines); a
    ''' line's amount follows its quantity and unit price.
    ''' </summary>
    Private Sub ProcessPRGrid(ByVal columnName As String)
        Dim row As DataGridViewRow = dgDetail.CurrentRow
        If row Is Nothing Then Exit Sub
        If columnName = colProductID.Name Then
            Dim product As ProductEntity = ProductBus.GetItemByKey(row.Cells(colProductID.Name).Value & String.Empty)
            If product Is Nothing Then Exit Sub
            row.Cells(colProductName.Name).Value = product.Name
            row.Cells(colUnit.Name).Value = product.UnitOut
            row.Cells(colUnitPrice.Name).Value = product.SalePrice
        ElseIf columnName = colQuantity.Name Or columnName = colUnitPrice.Name Then
            row.Cells(colAmount.Name).Value = mGetNumberDouble(row.Cells(colQuantity.Name).Value) * mGetNumberDouble(row.Cells(colUnitPrice.Name).Value)
        End If
    End Sub

    ''' <summary>Prints the shown voucher as a sales invoice (frmPrintGeneral, "export").</summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click, mnuShortKey_Print.Click
        If strIDMaster = String.Empty Then Exit Sub
        Dim frm As New frmPrintGeneral("export", strIDMaster, "export", CDate(txtDat.Text))
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub

    ''' <summary>Finds a voucher of the month in frmSearchVoucher and shows it.</summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click, mnuShortKey_Search.Click
        Dim frm As New frmSearchVoucher("Export", intExportTypeID, month, year)
        mShowFromDialog(frm)
        If frm.retID = String.Empty Then Exit Sub
        LoadInfo(frm.retID)
        For Each entItem As ExportEntity In arListObject
            If entItem.ID = frm.retID Then intIndex = arListObject.IndexOf(entItem)
        Next
        mSetStatusForButton()
    End Sub
End Class
