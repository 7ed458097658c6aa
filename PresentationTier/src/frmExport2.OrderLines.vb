Imports BussinessTier
Imports EntityTier
Imports SMmodule
Partial Public Class frmExport2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the remaining-quantity rule and the dialog mode. It is compared with
    ''' strImportFromInput, strStatusUpdate and strStatusAdd.
    ''' </summary>
    Private sImport As String    'Dung de luu out of import hay la out export
#Region "Custom function"
    ''' <summary>
    ''' Backs the detail grid. Grid rows are looked up by the same index.
    ''' </summary>
    Private tbDetail As DataTable
    Private Sub InitDetail(ByVal strMasterID As String)
        tbDetail.Rows.Clear()
        Dim row As DataRow
        Dim newrow As DataRow
        Dim strTemp As String
        Dim tbDetails As DataTable = OrderDetailBus.ListByOrderID(strMasterID)
        strTemp = String.Empty
        For Each row In tbDetails.Rows
            newrow = tbDetail.NewRow
            newrow(columnDetailID.Name) = row(columnDetailID.Name)
            newrow(columnCode.Name) = row(columnCode.Name)
            newrow(columnProduct.Name) = row(columnProduct.Name)
            newrow(columnUnit.Name) = row(columnUnit.Name)
            ' Every line starts in the form's default store with no lot, whatever the order line
            ' held.
            newrow(columnInStore.Name) = mStoreID
            newrow(columnInLot.Name) = String.Empty
            newrow(ColumnPrice.Name) = row(ColumnPrice.Name)
            ' The stock quantity starts equal to the ordered quantity.
            newrow(ColumnQuantityStore.Name) = row(columnQuantity.Name)
            newrow(columnQuantity.Name) = row(columnQuantity.Name)
            newrow(columnAmount.Name) = row(columnAmount.Name)
            newrow(ColumnVAT.Name) = row(ColumnVAT.Name)
            newrow(columnComment.Name) = row(columnComment.Name)
            newrow(columnProductionDetailID.Name) = row(columnProductionDetailID.Name)
            newrow(columnStringQuantity.Name) = row(columnStringQuantity.Name)
            ' Extra line information is filled in before the row joins the table.
            InitInfoLine(CStr(row(columnCode.Name)), row, newrow)

            tbDetail.Rows.Add(newrow)
        Next
        'Add dong trong
        newrow = tbDetail.NewRow
        ' A blank trailing row is left for entering further lines.
        tbDetail.Rows.Add(newrow)
        ' Totals are recalculated once, after all rows are loaded.
        UpdateMoneyForDetail()
    End Sub
    ''' <summary>
    ''' Update so luong het con X update thong tin them cho dong trong nay
    ''' </summary>
    ''' <param name="strProductID">ID mat hang dang chon</param>
    ''' <param name="strStore">ID Kho dang chon</param>
    ''' <param name="strLot">Lot da chon</param>
    ''' <param name="invoiceDate">Khong dang xai, chi ton tai de chay Sub get quantity</param>
    ''' <param name="orderDate">Ngay hach toan tren order, de doi chieu neu ngay hach toan thay doi so luong se duoc tinh toan lai </param>
    Private Function GetQuantityRemained(ByVal strProductID As String, ByVal strStore As String, ByVal strLot As String, ByVal invoiceDate As Date, ByVal orderDate As Date) As Double
        If strProductID = String.Empty Then Return 0
        Dim dblTotalQuantity As Double
        Dim dblTotalQuantitySpec As Double
        Dim row As DataGridViewRow
        'Lam giong y het frmImportNew
        'Neu option = thi so luong con= ton kho
        Dim _key As String = ConfigBus.GetItemByKey(TypeManager.mintConfigExportRemainQtyRules).Value & String.Empty
        ' With the "None" rule no stock check is made and the remainder is reported as 0.
        If _key = "None" Then Return 0
        Dim dblRemainsQuantity As Double = GlobalBus.GetQuantityInventory(strProductID, strStore, strLot, invoiceDate, orderDate)
        Dim dblPreviousQty As Double = 0
        Dim dblCurrentRemain As Double = 0
        dblTotalQuantity = 0
        dblTotalQuantitySpec = 0
        'Nhu kieu neu la kho nguyen pht thi so luong con= ton kho+ xuat da chon -chat xuat cua cac dong o tren
        'Chu neu kho vat tu thi y do nhung = le
        'kiem tra loai kho
        Dim prd As ProductEntity
        'Get ra luon don vi tinh bence ham get so luong de add chuyen sang cung
        Dim strUnit1 As String = String.Empty
        Dim strUnit2 As String = String.Empty
        prd = ProductBus.GetItemByKey(strProductID)
        strUnit1 = prd.UnitID
        strUnit2 = prd.UnitID2
        ' Products in a service category are never stock-checked.
        If Not CategoriesBus.GetItemByKey(prd.CategoryID) Is Nothing AndAlso CategoriesBus.GetItemByKey(prd.CategoryID).IsService Then
            Return 0
        End If
        Dim result As Double
        Select Case sImport
            Case TypeManager.strImportFromInput
                ' Rows are matched on product and store only, and the current row is included. A
                ' row counts through whichever of its two unit columns holds the product's first
                ' unit. Rows where neither column does are skipped.
                For Each row In Me.dgv.Rows
                    If row.Cells(columnCode.Name).Value & String.Empty = strProductID And row.Cells(columnInStore.Name).Value & String.Empty = strStore Then
                        'Co parse thi so luong moi dc
                        'Truong hop dgv dang view unint2 ma quantity unit 1 voi unie 2 thi phai check dieu kien strunit1=unit cua row
                        If strUnit1 = row.Cells(columnUnit.Name).Value & String.Empty Then
                            dblTotalQuantity += mGetNumberDouble(row.Cells(columnQuantity.Name).Value)
                        ElseIf strUnit1 = row.Cells(columnUnit2.Name).Value & String.Empty Then
                            dblTotalQuantity += mGetNumberDouble(row.Cells(columnQuantityWithUnit2.Name).Value)
                        End If
                    End If
                Next
                'Remain quantity=output -specDetail+ importDetailQty
                dblRemainsQuantity = dblRemainsQuantity - dblTotalQuantity
                ' Under the check rule a shortfall warns and returns 0. Under the negative rule
                ' the current row's quantities and amount are zeroed and the negative remainder is
                ' still returned. Any other rule returns the negative value without a message.
                If dblRemainsQuantity < 0 Then
                    If _key = TypeManager.mconst_CheckInventory Then
                        mShowMessage(String.Empty, String.Empty, "Hàng tồn kho đã hết ! Không thể xuất sản phẩm này !", mStrCaptionMessage)
                        Return 0
                    ElseIf _key = TypeManager.mconst_HaveNegative Then
                        mShowMessage(String.Empty, String.Empty, TypeManager.strMsgHaveNegativeInventory, mStrCaptionMessage)
                        'Neu cho phep am thi tu dong update so luong
                        Me.dgv.CurrentRow.Cells(columnQuantity.Name).Value = "0"
                        Me.dgv.CurrentRow.Cells(columnQuantityWithUnit2.Name).Value = String.Empty
                        Me.dgv.CurrentRow.Cells(ColumnQuantityWithSpec.Name).Value = "0"
                        Me.dgv.CurrentRow.Cells(columnAmount.Name).Value = "0"
                        UpdateMoneyForDetail()
                    End If
                End If
                Return dblRemainsQuantity
            Case TypeManager.strStatusUpdate
                'Thay doi logic tu import giong ben produce
                'Remaiqty=Ton kho +cac dong cha khac di goi phieu xuat trong cac phieu nhu the +dong nay da xuat
                'So luong cong them cua tat ca dong o tren
                'Phieu nhap hien tai
                For Each row In Me.dgv.Rows
                    If row.Cells(columnCode.Name).Value & String.Empty = strProductID And row.Cells(columnInStore.Name).Value & String.Empty = strStore Then
                        'Co parse thi so luong moi dc
                        'Truong hop dgv dang view unint2 ma quantity unit 1 voi unie 2 thi phai check dieu kien strunit1=unit cua row
                        If strUnit1 = row.Cells(columnUnit.Name).Value & String.Empty Then
                            dblTotalQuantity += mGetNumberDouble(row.Cells(columnQuantity.Name).Value)
                        ElseIf strUnit1 = row.Cells(columnUnit2.Name).Value & String.Empty Then
                            dblTotalQuantity += mGetNumberDouble(row.Cells(columnQuantityWithUnit2.Name).Value)
                        End If
                    End If
                Next

                ' In update mode the stock figure already excludes what this export took out
                ' before, so that quantity is added back. For example, with stock 10, this
                ' export's earlier 4 and grid rows totalling 12, the remainder is 10 + 4 - 12 = 2.
                dblPreviousQty = GlobalBus.getOutQuantityByExportID_UnitID(strProductID, strStore, strIDMaster, strUnit1)
                'Phieu nay dc xuat truoc do, ko co va ko dc phep sua, add no vao ton kho, do la don hang
                'Remainvoice=ton kho + si luong phieu nay da xuat cho don hang + cac dong da chon
                'Tru di tong so luong cua cac dong da chon
                dblRemainsQuantity = dblRemainsQuantity + dblPreviousQty - dblTotalQuantity
                If dblRemainsQuantity < 0 Then
                    If _key = TypeManager.mconst_CheckInventory Then
                        mShowMessage(String.Empty, String.Empty, "Hàng tồn kho đã hết ! Không thể xuất sản phẩm này !", mStrCaptionMessage)
                        Return 0
                    ElseIf _key = TypeManager.mconst_HaveNegative Then
                        mShowMessage(String.Empty, String.Empty, TypeManager.strMsgHaveNegativeInventory, mStrCaptionMessage)
                        'Neu cho phep am thi tu dong update so luong
                        Me.dgv.CurrentRow.Cells(columnQuantity.Name).Value = "0"
                        Me.dgv.CurrentRow.Cells(columnQuantityWithUnit2.Name).Value = String.Empty
                        Me.dgv.CurrentRow.Cells(ColumnQuantityWithSpec.Name).Value = "0"
                        Me.dgv.CurrentRow.Cells(columnAmount.Name).Value = "0"
                        UpdateMoneyForDetail()
                    End If
                End If
                Return dblRemainsQuantity
        End Select
        ' This is reached only when sImport matches neither case above, and result is never
        ' assigned, so the function returns 0.
        Return result
    End Function
#End Region

    Private Sub txtBalanceQuantity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A negative balance is reset to 0. Setting Text fires this handler again, and that second
        ' pass sees 0 and only recalculates.
        If mGetNumberDouble(txtBalanceQuantity.Text) < 0 Then
            mShowMessage(TypeManager.strMsgQuantity168, TypeManager.strMsgCaptionQuantity168, TypeManager.strMsgValue, mStrCaptionMessage)
            txtBalanceQuantity.Text = "0"
            txtBalanceQuantity.Focus()
        End If
        UpdateMoneyForDetail()
    End Sub

    Private Sub dgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Only a change in the view column opens the spec dialog.
        If dgv.Columns(e.ColumnIndex).Name <> columnView.Name Then Exit Sub
        Dim frm As frmSpecDetail
        Dim product As ProductEntity
        Dim row As DataGridViewRow = dgv.CurrentRow
        Dim tbReturn As DataTable
        ' Tag holds spec lines already edited in this session. Without them, lines are loaded for
        ' the data row at the same index, which assumes grid and table rows line up.
        If Not row.Tag Is Nothing Then
            tbReturn = CType(row.Tag, DataTable)
        Else
            tbReturn = ExportDetail2Bus.ListByExportDetailID(DirectCast(dgv.DataSource, DataTable).Rows(row.Index)(columnDetailID.Name) & String.Empty)
        End If
        product = ProductBus.GetItemByKey(row.Cells(columnCode.Name).Value & String.Empty)
        If product Is Nothing Then Exit Sub
        If CategoriesBus.GetItemByKey(product.CategoryID).IsExportBySpec = False Then Exit Sub
        If row.Cells(columnUnit.Name).Value & String.Empty = String.Empty Then Exit Sub
        ' The dialog gets a copy, so cancelling it leaves the row's Tag untouched.
        frm = New frmSpecDetail(row.Cells(columnCode.Name).Value & String.Empty, tbReturn.Copy, row.Cells(columnUnit.Name).Value & String.Empty, sImport)
        frm.sProcessingID = row.Cells(columnProcessID.Name).Value & String.Empty
        frm.sProcessingRate = mGetNumberDouble(row.Cells(columnProcessRate.Name).Value & String.Empty)
        If sImport <> TypeManager.strStatusAdd Then
            frm.strStatus = TypeManager.strStatusUpdate
        End If
        mShowFromDialog(frm)
        ' Results are applied only when the dialog reports an update.
        If frm.strFlag = TypeManager.strFlagUpdate Then
            row.Tag = frm.tbReturn.Copy
            row.Cells(ColumnQuantityWithSpec.Name).Value = mFormatNumber(frm.dblSumQty, mIntDigit_Quantity)
            ' Once spec lines exist, the spec quantity comes from them and can't be typed.
            If frm.tbReturn.Rows.Count > 0 Then
                row.Cells(ColumnQuantityWithSpec.Name).ReadOnly = True
            Else
                row.Cells(ColumnQuantityWithSpec.Name).ReadOnly = False
            End If
            row.Cells(columnProcessID.Name).Value = frm.sProcessingID
            Dim dblQuantityStored As Double = mGetNumberDouble(row.Cells(ColumnQuantityWithSpec.Name).Value)
            Dim dblQuantityOrder As Double = 0
            Dim dblTemp As Double = 0
            ' A rate written as "a/b" gives quantity = a * stored / b. For example, "3/2" with 10
            ' stored gives rate 1.5 and quantity 15. A denominator of 0 or less leaves both cells
            ' unchanged.
            If frm.sProcessingRate.Contains("/") Then
                Dim strRate1 As Double = frm.sProcessingRate.Substring(0, frm.sProcessingRate.LastIndexOf("/"))
                Dim strRate2 As Double = frm.sProcessingRate.Substring(frm.sProcessingRate.LastIndexOf("/") + 1, frm.sProcessingRate.Length - (frm.sProcessingRate.LastIndexOf("/") + 1))
                If strRate2 > 0 Then
                    row.Cells(columnProcessRate.Name).Value = mFormatNumber(strRate1 / strRate2, 4)
                    dblQuantityOrder = strRate1 * dblQuantityStored / strRate2
                    row.Cells(columnQuantity.Name).Value = mFormatNumber(dblQuantityOrder, mIntDigit_Quantity)
                End If
            Else
                ' A plain rate of 0 is treated as 1, so the quantity then equals the stored spec
                ' quantity. For example, stored 7 gives 7.
                row.Cells(columnProcessRate.Name).Value = mFormatNumber(CDbl(frm.sProcessingRate), 4)
                dblTemp = mGetNumberDouble(row.Cells(columnProcessRate.Name).Value)
                If dblTemp = 0 Then
                    dblTemp = 1
                End If
                dblQuantityOrder = Math.Round(dblTemp * dblQuantityStored, mIntDigit_Quantity, MidpointRounding.AwayFromZero)
                row.Cells(columnQuantity.Name).Value = mFormatNumber(dblQuantityOrder, mIntDigit_Quantity)
            End If
            'Quantity 2
            If product.UnitID = product.UnitID2 Then
                row.Cells(columnUnit2.Name).Value = String.Empty
            Else
                If product.UnitID <> product.UnitID2 Then
                    ' The second unit is whichever of the product's two units the row is not
                    ' using.
                    row.Cells(columnUnit2.Name).Value = IIf(product.UnitID = row.Cells(columnUnit.Name).Value & String.Empty, product.UnitID2, product.UnitID)
                    Dim dblConvert As Double = mGetConvertionQuantity(product.ID, row.Cells(columnInLot.Name).Value & String.Empty, mGetNumberDouble(row.Cells(columnQuantity.Name).Value), row.Cells(columnUnit.Name).Value, row.Cells(columnUnit2.Name).Value, CDate(txtInvoiceDate.Text))
                    row.Cells(columnQuantityWithUnit2.Name).Value = mFormatNumber(dblConvert, mIntDigit_Quantity)
                End If
            End If
            'Amount
            Dim price As Double
            Dim amount As Double
            price = mGetNumberDouble(row.Cells(columnPrice.Name).Value)
            ' The amount is priced on the spec quantity, not on the converted quantity. For
            ' example, price 5 with 10 stored gives 50.
            amount = price * dblQuantityStored
            row.Cells(columnAmount.Name).Value = mFormatNumber(amount, mIntDigit_Amount)
            UpdateMoneyForDetail()

            'Kiem ton kho
            'Phat tin check ton kho neu nguoi dung nhap vao
            GetQuantityRemained(product.ID, row.Cells(columnInStore.Name).Value, row.Cells(columnInLot.Name).Value & String.Empty, CDate(txtInvoiceDate.Text), CDate(txtInvoiceDate.Text))
        End If
    End Sub
    Private Sub InitOutputNotOrder()
        Dim row As DataRow
        Dim strProductionDetailID As String
        Dim a As Integer = 0
        strProductionDetailID = String.Empty
        Dim intOrder As Integer = 0
        Dim tbExportDetail2 As DataTable
        For a = intOrder To tbDetail.Rows.Count - 1
            row = tbDetail.Rows(a)

            strProductionDetailID = row(columnDetailID.Name) & String.Empty

            tbExportDetail2 = ExportDetail2Bus.ListByExportDetailID(strProductionDetailID)
            If tbExportDetail2.Rows.Count > 0 Then
                ' Grid rows are addressed by the same index as tbDetail rows, so both must stay in
                ' the same order.
                Me.dgv.Rows(a).Tag = tbExportDetail2
                Me.dgv.Rows(a).Cells(columnView.Name).Value = rsView
                ' With spec lines attached, quantity is driven by the dialog and locked here.
                Me.dgv.Rows(a).Cells(columnQuantity.Name).ReadOnly = True
            End If
        Next
    End Sub
    Private Sub InitOutputOrder()
        Dim row As DataRow
        Dim newrow As DataRow
        Dim rowMaterial As DataRow
        Dim a As Integer = 0
        Dim intOrder As Integer = 0
        Dim tbDetail2 As DataTable
        Dim tbOrderDetail2 As DataTable
        For a = intOrder To tbDetail.Rows.Count - 1
            row = tbDetail.Rows(a)
            ' Rows without an order detail link keep no spec lines.
            If row(columnOrderDetailID.Name) & String.Empty = String.Empty Then Continue For
            tbOrderDetail2 = OrderDetail2Bus.ListByOrderDetailID(row(columnOrderDetailID.Name) & String.Empty)
            If tbOrderDetail2.Rows.Count > 0 Then
                ' This table is filled below with the order's spec lines and attached to the grid
                ' row.
                tbDetail2 = ExportDetail2Bus.ListByExportDetailID(String.Empty)
                For Each rowMaterial In tbOrderDetail2.Rows
                    newrow = tbDetail2.NewRow
                    newrow(ExportDetail2ID.Name) = rowMaterial(ExportDetail2ID.Name)
                    newrow(OrderDetail2ID.Name) = rowMaterial(OrderDetail2ID.Name)
                    newrow(ExportDetailID.Name) = rowMaterial(ExportDetailID.Name)
                    newrow(ProductionDetailID.Name) = rowMaterial(ProductionDetailID.Name)

                    tbDetail2.Rows.Add(newrow)
                Next
                Me.dgv.Rows(a).Tag = tbDetail2

                Me.dgv.Rows(a).Cells(columnView.Name).Value = rsView
                Me.dgv.Rows(a).Cells(columnQuantity.Name).ReadOnly = True
            End If
        Next
    End Sub
    Private Sub txtTotalAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim decTotalAmount As Double = mGetNumberDouble(txtTotal.Text) - mGetNumberDouble(txtCashDiscount.Text)
        ' Balance = total - cash discount, shown with no decimals. Setting it fires the balance
        ' handler, which resets a negative result to 0 and recalculates totals as well.
        txtBalanceQuantity.Text = mFormatNumber(decTotalAmount, 0)
        UpdateMoneyForDetail()
    End Sub
    ' add product to autocomplete
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim listProduct As New ArrayList
        listProduct = ProductBus.GetListArr
        ' ID and name lists are filled in the same product order.
        For Each item As ProductEntity In listProduct
            col.Add(item.ID)
            col2.Add(item.Name)
        Next
    End Sub

    ''' <summary>
    ''' The grid reuses one TextBox editor across columns, so autocomplete has to be switched off
    ''' explicitly for the other columns.
    ''' </summary>
    Private Sub dgv_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
        'Handle giong ben frmimportnew
        'Income by product
        Dim strcol As String = dgv.Columns(dgv.CurrentCell.ColumnIndex).Name
        If strcol.Equals(ColumnsChoise.Name) Then
            'initialize a textbox and configuratioon to autocomplete mode
            Dim current As TextBox = TryCast(e.Control, TextBox)
            If Not current Is Nothing Then
                current.AutoCompleteMode = AutoCompleteMode.Suggest
                current.AutoCompleteSource = AutoCompleteSource.CustomSource
                current.AutoCompleteCustomSource = DataCollection
            End If
        ElseIf strcol.Equals(columnProductName.Name) Then
            Dim current As TextBox = TryCast(e.Control, TextBox)
            If Not current Is Nothing Then
                current.AutoCompleteMode = AutoCompleteMode.Suggest
                current.AutoCompleteSource = AutoCompleteSource.CustomSource
                current.AutoCompleteCustomSource = DataCollectionByName
            End If
        Else
            Dim current As TextBox = TryCast(e.Control, TextBox)
            If Not current Is Nothing Then
                current.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub
End Class
