' Drives the product grid of the export form: autocomplete for product code and name cells, a
' per-row spec dialog, and filling each row's spec lines. Each grid row's Tag holds a DataTable of
' spec lines. mSetExportDetail2Tag and mSetOrderDetail2Tag fill it from stored export or order
' lines. GridView_CellEnter reads it, or loads it by export detail ID, and replaces it with the
' dialog's result. After a confirmed dialog the row's quantity, rate, unit quantity, converted
' quantity and amount are recomputed before calTotal and mCheckInv run.
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmExport
    Inherits System.Windows.Forms.Form
#Region " Global Variable "
    ''' <summary>
    ''' Compared with "NA" in GridView_CellEnter; any other value makes the spec dialog run with
    ''' TaxType "VAT".
    ''' </summary>
    Dim mTaxType As String
    ''' <summary>
    ''' Holds the last four characters of the trimmed tax number, refreshed on every change; a
    ''' shorter number is taken whole.
    ''' </summary>
    Dim mLastYear As String
    ''' <summary>
    ''' Its rows are walked by index alongside GridView.Rows, so row i of this table must be shown
    ''' as grid row i.
    ''' </summary>
    Dim mExportDetailTable As DataTable
#End Region
#Region "Grid event "


    ''' <summary>
    ''' Picks the suggestion list by column: product IDs for colProductID, product names for
    ''' colProductName, and none for other columns, so a reused editing TextBox does not keep the
    ''' previous column's suggestions.
    ''' </summary>
    Private Sub GridView_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles GridView.EditingControlShowing
        Dim mcol As String = GridView.Columns(GridView.CurrentCell.ColumnIndex).Name
        If mcol.Equals(colProductID.Name) Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollection
            End If
        ElseIf mcol.Equals(colProductName.Name) Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                tb.AutoCompleteCustomSource = DataCollectionByName
            End If
        Else

            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub
    Private Sub GridView_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        If GridView.Columns(e.ColumnIndex).Name = colSpec.Name Then
            Dim mExportDetail2Table As DataTable
            Dim mSaleDetail2Entity As ProductEntity
            Dim DR As DataGridViewRow = GridView.CurrentRow
            ' A Tag set earlier, by the filling routines or a confirmed dialog, wins; only an
            ' untouched row is loaded, using the export detail ID from the DataSource row at the
            ' same index.
            If DR.Tag IsNot Nothing Then
                mExportDetail2Table = CType(DR.Tag, DataTable)
            Else
                mExportDetail2Table = ExportDetail2Bus.ListByExportDetailID(CType(GridView.DataSource, DataTable).Rows(DR.Index).Item(clmExportDetailID.Name) & String.Empty)
            End If
            mSaleDetail2Entity = ProductBus.GetItemByKey(DR.Cells(colProductID.Name).Value & String.Empty)
            ' The dialog opens only for a known product whose category is flagged IsExportBySpec
            ' and whose batch cell is filled.
            If mSaleDetail2Entity Is Nothing Then Return
            If Not CategoriesBus.GetItemByKey(mSaleDetail2Entity.CategoryID).IsExportBySpec Then Return
            If DR.Cells(colBatch.Name).Value & String.Empty = String.Empty Then Return
            ' Declared as Object so both dialog types are used late-bound through the same member
            ' names.
            Dim frm As Object
            ' A batch of "N/A", in any letter case, selects frmSpecDetail2. Each dialog gets a
            ' copy of the spec table, so a cancelled dialog leaves the row's table unchanged.
            If DR.Cells(colBatch.Name).Value.ToString.ToUpper <> "N/A" Then
                frm = New frmSpecDetail(DR.Cells(colProductID.Name).Value & String.Empty, mExportDetail2Table.Copy, DR.Cells(colBatch.Name).Value & String.Empty, mTaxType)
            Else
                frm = New frmSpecDetail2(DR.Cells(colProductID.Name).Value & String.Empty, mExportDetail2Table.Copy, DR.Cells(colBatch.Name).Value & String.Empty, mTaxType)
            End If
            ' colPackageCode feeds Qty and colExchangeRate feeds ExportQty, and the same cells
            ' take the dialog's values back below.
            frm.Qty = DR.Cells(colPackageCode.Name).Value & String.Empty
            frm.ExportQty = mGetNumberDouble(DR.Cells(colExchangeRate.Name).Value & String.Empty)
            If mTaxType <> "NA" Then
                frm.TaxType = "VAT"
            End If
            mShowFromDialog(frm)
            ' Only a confirmed dialog changes the row. The Quantity cell is locked when the
            ' returned spec table has rows and stays editable when it is empty.
            If frm.ConfirmOK = "OK" Then
                DR.Tag = frm.ExportDetail2Table.Copy
                DR.Cells(clmQuantity.Name).Value = mFormatNumber(frm.Quantity, mIntDigit_Quantity)

                If frm.ExportDetail2Table.Rows.Count > 0 Then
                    DR.Cells(clmQuantity.Name).ReadOnly = True
                Else
                    DR.Cells(clmQuantity.Name).ReadOnly = False
                End If
                DR.Cells(colPackageCode.Name).Value = frm.Qty
                ' Read back from the Quantity cell just written, so this is the dialog's quantity
                ' after formatting.
                Dim mPackage As Double = mGetNumberDouble(DR.Cells(clmQuantity.Name).Value)
                Dim mUnit As Double = 0
                Dim mQtyPerPackage As Double = 0

                ' ExportQty "a/b" gives a rate of a/b and a unit quantity of a*package/b. For
                ' example, "12/5" with package 10 gives rate 2.4 and unit 24. If b is zero or
                ' less, the rate and unit cells are left unchanged.
                If frm.ExportQty.Contains("/") Then
                    Dim mPlus As Double = frm.ExportQty.Substring(0, frm.ExportQty.IndexOf("/"))
                    Dim mQty As Double = frm.ExportQty.Substring(frm.ExportQty.IndexOf("/") + 1, frm.ExportQty.Length - (frm.ExportQty.IndexOf("/") + 1))
                    If mQty > 0 Then
                        DR.Cells(colExchangeRate.Name).Value = mFormatNumber(Math.Round(mPlus / mQty, 4, MidpointRounding.AwayFromZero), 4)
                        mUnit = (mPlus * mPackage) / mQty
                        DR.Cells(colUQuantityExport.Name).Value = mFormatNumber(mUnit, mIntDigit_Quantity)
                    End If
                Else
                    ' Without a slash, ExportQty is the per-package rate itself. A rate of zero
                    ' counts as 1, so package 10 then gives unit 10.
                    DR.Cells(colExchangeRate.Name).Value = mFormatNumber(frm.ExportQty, 4)
                    mQtyPerPackage = mGetNumberDouble(DR.Cells(colExchangeRate.Name).Value)
                    If mQtyPerPackage = 0 Then mQtyPerPackage = 1
                    mUnit = Math.Round(mQtyPerPackage * mPackage, mIntDigit_Quantity, MidpointRounding.AwayFromZero)
                    DR.Cells(colUQuantityExport.Name).Value = mFormatNumber(mUnit, mIntDigit_Quantity)
                End If


                ' With one unit the second-unit cell is cleared. With two units it gets UnitID2 if
                ' the batch cell holds UnitID, and UnitID otherwise, and the unit quantity is
                ' converted as of the tax date.
                If mSaleDetail2Entity.UnitID = mSaleDetail2Entity.UnitID2 Then
                    DR.Cells(colUnitName2.Name).Value = String.Empty
                ElseIf mSaleDetail2Entity.UnitID <> mSaleDetail2Entity.UnitID2 Then
                    DR.Cells(colUnitName2.Name).Value = IIf(mSaleDetail2Entity.UnitID = DR.Cells(colBatch.Name).Value & String.Empty, mSaleDetail2Entity.UnitID2, mSaleDetail2Entity.UnitID)
                    Dim mQuantityConvert As Double = mGetConvertionQuantity(mSaleDetail2Entity.ID, DR.Cells(colUnit.Name).Value & String.Empty, mGetNumberDouble(DR.Cells(colUQuantityExport.Name).Value), DR.Cells(colBatch.Name).Value, DR.Cells(colUnitName2.Name).Value, dtpTaxDate.Text)
                    DR.Cells(clmQuantityConvert.Name).Value = mFormatNumber(mQuantityConvert, mIntDigit_Quantity)
                End If
                Dim mPrice As Double = mGetNumberDouble(DR.Cells(clmPrice.Name).Value)
                ' The amount is the price times the package quantity, not the unit quantity.
                Dim mAmount2 As Double = mPrice * mPackage
                DR.Cells(clmAmount.Name).Value = mFormatNumber(mAmount2, mIntDigit_Amount)
                ' Totals and the inventory check run only after every cell above is updated.
                calTotal()
                mCheckInv(mSaleDetail2Entity.ID, DR.Cells(colStockID.Name).Value, DR.Cells(colUnit.Name).Value & String.Empty, dtpTaxDate.Text, dtpTaxDate.Text)
            End If
        End If


    End Sub
#End Region
#Region " Calculate "

    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Remaining is total minus exported minus returned, shown with no decimals; 100, 30 and 5
        ' give 65. Totals are refreshed afterwards.
        Dim mRemain As Double = mGetNumberDouble(txtTotalQty.Text) - mGetNumberDouble(txtExportedQty.Text) - mGetNumberDouble(txtReturnQty.Text)
        txtRemainQty.Text = mFormatNumber(mRemain, 0)
        calTotal()
    End Sub

#End Region
#Region "Event Handles "

    Private Sub txtTaxNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        mLastYear = Right(txtTaxNo.Text.Trim, 4)
    End Sub

    ''' <summary>
    ''' Fills both autocomplete lists in one pass over the products, IDs into col and names into
    ''' col2; the first ArrayList is replaced by the returned list.
    ''' </summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim mProductList_tmp As ArrayList = New ArrayList
        mProductList_tmp = ProductBus.GetListArr
        Dim Info As ProductEntity
        For Each Info In mProductList_tmp
            col.Add(Info.ID)
            col2.Add(Info.Name)
        Next
    End Sub
 
#End Region
#Region "Other Function"

    ''' <summary>
    ''' For each export detail row with stored spec lines, attaches them to the matching grid row's
    ''' Tag, shows "Spec", and locks both quantity cells so they follow the spec lines.
    ''' </summary>
    Private Sub mSetExportDetail2Tag()
        Dim DR As DataRow
        Dim mExportDetailID As String
        Dim i As Integer = 0
        mExportDetailID = String.Empty
        Dim mExportDetail2Table As DataTable
        For i = 0 To mExportDetailTable.Rows.Count - 1
            DR = mExportDetailTable.Rows(i)
            mExportDetailID = DR(clmExportDetailID.Name) & String.Empty
            mExportDetail2Table = ExportDetail2Bus.ListByExportDetailID(mExportDetailID)
            If mExportDetail2Table.Rows.Count > 0 Then
                GridView.Rows(i).Tag = mExportDetail2Table
                GridView.Rows(i).Cells(colSpec.Name).Value = "Spec"
                GridView.Rows(i).Cells(colUQuantityExport.Name).ReadOnly = True
                GridView.Rows(i).Cells(clmQuantity.Name).ReadOnly = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds spec tables for rows taken from an order. Rows with an empty Field0 are skipped, and
    ''' the value in the export detail ID column is looked up as an order detail ID.
    ''' </summary>
    Private Sub mSetOrderDetail2Tag()
        Dim DR, DRNew, DROrder As DataRow
        Dim i As Integer = 0
        Dim mExportDetail2Table, mOrderDetail2Table As DataTable
        For i = 0 To mExportDetailTable.Rows.Count - 1
            DR = mExportDetailTable.Rows(i)
            If DR("Field0") & String.Empty = String.Empty Then Continue For
            mOrderDetail2Table = OrderDetail2Bus.ListByOrderDetailID(DR(clmExportDetailID.Name) & String.Empty)
            If mOrderDetail2Table.Rows.Count > 0 Then
                ' The table from this call supplies the export spec column layout; Field1 to
                ' Field5 of each order spec line are copied into new rows of it.
                mExportDetail2Table = ExportDetail2Bus.ListByExportDetailID(String.Empty)
                For Each DROrder In mOrderDetail2Table.Rows
                    DRNew = mExportDetail2Table.NewRow
                    DRNew("Field1") = DROrder("Field1")
                    DRNew("Field2") = DROrder("Field2")
                    DRNew("Field3") = DROrder("Field3")
                    DRNew("Field4") = DROrder("Field4")
                    DRNew("Field5") = DROrder("Field5")
                    mExportDetail2Table.Rows.Add(DRNew)
                Next
                GridView.Rows(i).Tag = mExportDetail2Table
                GridView.Rows(i).Cells(colSpec.Name).Value = "Spec"
                ' Only the unit quantity cell is locked here; the Quantity cell stays editable,
                ' unlike in mSetExportDetail2Tag.
                GridView.Rows(i).Cells(colUQuantityExport.Name).ReadOnly = True
            End If
        Next
    End Sub

#End Region
End Class
