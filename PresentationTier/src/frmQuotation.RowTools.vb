' Handles row-level editing of the quotation detail grid, which is bound to the DataTable iel, so
' grid row indexes are used directly as iel row indexes. The code deletes, inserts, appends and
' duplicates rows, and shows product information for the current cell. It also opens a spec-detail
' dialog whose result is cached in the row's Tag and drives the quantity and amount cells. Most
' button handlers forward only when idp matches mStrModeNewRecord and the button is enabled. On
' load, the month, year and quotation list are set up before the grid is bound.
Option Explicit On 

Imports DataAccessTier
Imports BussinessTier
Imports EntityTier
Imports SMmodule.SMmodule
Imports SMmodule.SMmodule.mEnum

Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form

#Region "Declare Variables"

    ''' <summary>
    ''' Bound as the grid's DataSource in ifu; iew, iey, ifa and iez all treat grid row positions as
    ''' indexes into this table.
    ''' </summary>
    Private iel As DataTable
    ''' <summary>
    ''' Passed to mSetRightForm on load when quotations exist; it is not assigned in this class
    ''' part.
    ''' </summary>
    Private ien As String

#End Region

#Region "Delete record"

    'Delete record of 
    Private Sub iew()
        ' Deletes only when the group tab is active, a current cell exists, that cell is not on
        ' the grid's last row and the user answers Yes. The index must also be below
        ' iel.Rows.Count, because the grid can show more rows than the table holds. For example,
        ' with RowCount 5, row 4 is ignored, while row 2 is removed from iel. iev runs afterwards
        ' even when nothing was deleted.
        Try
            'Kiem tra bang nao dang hoat dong
            Dim k As String = String.Empty
            ' Tab names are compared in lower case on both sides, so the match ignores case.
            k = tbcQuatationDetail.SelectedTab.Name.ToLower
            Select Case k.ToLower
                Case tbpGroup.Name.ToLower
                    If ((gridQuotationDetail.CurrentCell IsNot Nothing) AndAlso (gridQuotationDetail.CurrentCell.RowIndex <> gridQuotationDetail.RowCount - 1)) Then
                        If (mShowMessage(mStrDeleteMessage, "DeleteMessage", "Message", mStrCaptionMessage) = DialogResult.Yes) Then
                            If gridQuotationDetail.CurrentCell.RowIndex < iel.Rows.Count Then
                                iel.Rows.RemoveAt(gridQuotationDetail.CurrentCell.RowIndex)
                            End If
                        End If
                    End If
            End Select

            iev()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

#End Region

#Region "Save record"

    Private Sub ifd(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' In new-record mode the copy-row step is skipped; idp is upper-cased before the
        ' comparison.
        If idp.ToUpper = mStrModeNewRecord Then
            Exit Sub
        End If
        iex()
    End Sub

#End Region

#Region "Event Controls"

    Private Sub iex()
        ' Copies every cell of the previous grid row into the current one. Row 0 is refused
        ' because it has no previous row. For example, with the current row at 3, each cell j of
        ' row 2 is written into row 3. If the current row is the grid's last row, iey first
        ' appends a DataRow to iel. CurrentRow is read after that append.
        Try
            'Kiem tra bang nao dang hoat dong
            Dim k As String = tbcQuatationDetail.SelectedTab.Name
            Select Case k.ToLower
                Case tbpGroup.Name.ToLower
                    If (gridQuotationDetail.CurrentCell IsNot Nothing) Then
                        If gridQuotationDetail.CurrentCell.RowIndex = 0 Then
                            Exit Sub
                        End If
                        Dim drd As DataGridViewRow
                        Dim rd As DataGridViewRow
                        Dim j As Integer
                        If (gridQuotationDetail.CurrentCell.RowIndex = gridQuotationDetail.RowCount - 1) Then
                            iey()
                        End If
                        drd = gridQuotationDetail.CurrentRow
                        rd = gridQuotationDetail.Rows(gridQuotationDetail.CurrentCell.RowIndex - 1)
                        j = 0
                        For j = 0 To rd.Cells.Count - 1
                            drd.Cells(j).Value = rd.Cells(j).Value
                        Next
                    End If
            End Select
            iev()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' These wrappers forward to another handler only when idp equals mStrModeNewRecord and the
    ''' matching button is enabled. VB's And evaluates both sides.
    ''' </summary>
    Private Sub ife(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (idp = mStrModeNewRecord) And (btnSave.Enabled) Then
            iep(sender, e)
        End If
    End Sub

    Private Sub iff(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'them dong tiep theo
        If (idp = mStrModeNewRecord) And btnAddNext.Enabled Then
            ieq(sender, e)
        End If
    End Sub

    Private Sub ifg(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ((idp = mStrModeNewRecord) And btnInsertRow.Enabled) Then
            ier(sender, e)
        End If
    End Sub

    Private Sub ifh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ((idp = mStrModeNewRecord) And btnDeleteRow.Enabled) Then
            iev(sender, e)
        End If
    End Sub

    Private Sub ifi(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ((idp = mStrModeNewRecord) And btnChoice.Enabled) Then
            iet(sender, e)
        End If
    End Sub

    Private Sub ifj(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ((idp = mStrModeNewRecord) And btnCheckProduct.Enabled) Then
            ieu(sender, e)
        End If
    End Sub

    Private Sub ifk(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ((idp = mStrModeNewRecord) And btnPrint.Enabled) Then
            ifb(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Checks the same condition but its body does nothing.
    ''' </summary>
    Private Sub ifl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (idp = mStrModeNewRecord) And btnExport.Enabled Then
        End If
    End Sub

    Private Sub ifm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'them theo dong
        If ((idp = mStrModeNewRecord) And btnAddRow.Enabled) Then
            iew(sender, e)
        End If
    End Sub

    Private Sub ifn(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Not applies only to the comparison, so this forwards when idp is not mStrModeNewRecord
        ' and btnAddNext is enabled.
        If Not (idp = mStrModeNewRecord) And btnAddNext.Enabled Then
            ieq(sender, e)
        End If
    End Sub

    Private Sub ifo(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not (idp = mStrModeNewRecord) And btnAddValue.Enabled Then
            ies(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of ifo: the same call to ies, but only in new-record mode.
    ''' </summary>
    Private Sub ifp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ((idp = mStrModeNewRecord) And btnAddValue.Enabled) Then
            ies(sender, e)
        End If
    End Sub

    Private Sub ifq(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ifr(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ifs(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ift(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "Event gridlfx"
    Private Sub ier(ByVal colName As String)
        ' Updates lblInfomation for the current cell. A blank cell value resets the label to
        ' mStrDefaultInfo. For the product ID, product name and quantity columns, the text is
        ' built from "ID | Name". Every other column also gets the default text.
        Try
            'lay thong tin hien hanh
            Dim s2 As String = String.Empty
            Dim strID As String = String.Empty
            Dim strName As String = String.Empty
            Dim strCaption As String = String.Empty
            Dim strValueCell As String = String.Empty
            Dim c As Integer
            Dim v, v2 As Double
            v = 0
            v2 = 0
            Dim prd As ProductEntity
            ' Concatenating with String.Empty turns Nothing or DBNull cell values into an empty
            ' string instead of raising an error.
            s2 = gridQuotationDetail.CurrentRow.Cells(btnProductID.Name).Value & String.Empty
            strValueCell = gridQuotationDetail.CurrentCell.Value & String.Empty
            c = gridQuotationDetail.CurrentCell.ColumnIndex
            'kiem tra xem du lieu cot da chon co noi dung chua 
            If strValueCell.Trim = String.Empty Then
                'hien thi thong tin mac dinh
                lblInfomation.Text = mStrDefaultInfo
                Exit Sub
            End If
            'hien thi noi dung tuong ung cua dong
            Select Case colName.ToLower
                Case btnProductID.Name.ToLower, btnProductName.Name.ToLower, lfxQuantity.Name.ToLower
                    prd = ProductBus.GetItemByKey(s2)
                    If prd IsNot Nothing Then
                        ' When the product key is not found, strID stays empty and the label is
                        ' built from empty strings. strCaption is never set here.
                        strID = prd.ID + " | " + prd.Name
                    End If
                    ' If txtCreateDate does not hold a parsable date, CDate throws and the catch
                    ' shows the exception instead of updating the label.
                    Dim day As New DateTime(Me.iec, CDate(Me.txtCreateDate.Text).Month, 1)
                    Dim dt As DateTime = txtCreateDate.Text
                    lblInfomation.Text = mGetTextForLabelInfo(lblInfomation, strID, strCaption)
                Case Else
                    lblInfomation.Text = mStrDefaultInfo
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub iey()
        ' Appends a blank DataRow to iel and repaints the grid. Both branches do the same thing,
        ' so the row count does not change the outcome.
        Try
            If iel.Rows.Count = 0 Then
                iel.Rows.Add(iel.NewRow())
                Me.gridQuotationDetail.Refresh()
            Else
                iel.Rows.Add(iel.NewRow())
                Me.gridQuotationDetail.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub ier(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter and Down are swallowed and focus moves forward to the next tab-stop control,
        ' wrapping past the last one and including nested controls.
        If ((e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down)) Then
            e.SuppressKeyPress = True
            MyBase.SelectNextControl(MyBase.ActiveControl, True, True, True, True)
        End If
    End Sub
#End Region

#Region "Load Form"

    ''' <summary>
    ''' Load order: clear idr, call ies, take the month and year from dtpCreateDate, reset idt to
    ''' -1, fill ieg from kxm, then call ieo with the current mode. When ieg has items, the last
    ''' quotation is loaded. Otherwise, a detail list for an empty ID is bound with
    ''' AutoGenerateColumns off, so the designer columns stay. ier and iev then run in both cases.
    ''' </summary>
    Private Sub ifu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.idr = String.Empty
        ies()
        'Khoi tao gia tri 
        Me.ied = dtpCreateDate.Value.Month
        Me.iec = dtpCreateDate.Value.Year
        Me.idt = -1
        'load data
        Me.ieg = kxm()
        Me.ieo(Me.idp)
        If Me.ieg.Count > 0 Then
            mSetRightForm(Me, Me.ien)
            ' With four quotations in ieg, idt becomes 3 and the last one is shown.
            Me.idt = Me.ieg.Count - 1
            LoadInfo(DirectCast(Me.ieg(Me.idt), QuotationEntity).ID)
        Else
            Me.iel = QuotationDetailBus.ListByQuotationID(String.Empty)
            Me.gridQuotationDetail.AutoGenerateColumns = False
            Me.gridQuotationDetail.DataSource = Me.iel
        End If
        ier()
        iev()
    End Sub

    Private Sub ifv(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub ieo(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Paints merged captions over columns 8–9 and 10–12 using localized strings. The indexes
        ' are fixed, so reordering grid columns moves the merged headers.
        Try
            'merge header cell
            mMergeHeader(gridQuotationDetail, sender, e, 8, 9, mGetStringByLang("GroupProduct", "AddSupplierForm"), mBackColorString, mColorString, True)
            mMergeHeader(gridQuotationDetail, sender, e, 10, 12, mGetStringByLang("Payment", "PayRequestProductForm"), mBackColorString, mColorString, True)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Public Overloads Sub addItems(ByVal col As System.Windows.Forms.AutoCompleteStringCollection, ByVal col2 As System.Windows.Forms.AutoCompleteStringCollection)
        ' IDs go into col and names into col2 in the same order, one pair per product, with
        ' duplicates kept. The initial ArrayList is replaced by the list ProductBus returns.
        Dim lst As New ArrayList
        lst = ProductBus.GetListArr()
        For Each pr As ProductEntity In lst
            col.Add(pr.ID)
            col2.Add(pr.Name)
        Next
    End Sub
#End Region

#Region "Event Grid"

    Private Sub ieo(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
    End Sub
  
    'Mo form chi tiet 
    Private Sub iep(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Reacts only to clicks in the btnSDetail column. The spec table comes first from the
        ' row's Tag, which holds earlier edits. If there is no Tag, it is loaded by the bound
        ' row's ID when the index is inside the table. Otherwise an empty list is used.
        If gridQuotationDetail.Columns(e.ColumnIndex).Name <> btnSDetail.Name Then Exit Sub
        Dim r As DataGridViewRow = gridQuotationDetail.CurrentRow
        Dim tb As DataTable
        If r.Tag IsNot Nothing Then
            tb = DirectCast(r.Tag, DataTable)
        ElseIf r.Index < CType(gridQuotationDetail.DataSource, DataTable).Rows.Count Then
            tb = QuotationDetail2Bus.ListByQuotationDetailID(CType(gridQuotationDetail.DataSource, DataTable).Rows(r.Index)("ID") & String.Empty)
        Else
            tb = QuotationDetail2Bus.ListByQuotationDetailID(String.Empty)
        End If
        Dim prd As ProductEntity = ProductBus.GetItemByKey(r.Cells(btnProductID.Name).Value & String.Empty)
        If prd Is Nothing Then Exit Sub
        ' The dialog opens only for an existing product whose category exports by spec, and only
        ' when a color is entered.
        If CategoriesBus.GetItemByKey(prd.CategoryID).IsExportBySpec = False Then Exit Sub
        If (r.Cells(btnColor.Name).Value & String.Empty) = String.Empty Then Exit Sub
        'Hien thi form thong so
        Dim frmMain As New PresentationTier.frmSpecDetail(r.Cells(btnProductID.Name).Value & String.Empty, tb.Copy, r.Cells(btnColor.Name).Value & String.Empty, Me.idp)
        mShowFromDialog(frmMain)
        If (frmMain.strFlag = mStrUpdate) Then
            ' The returned spec rows are cached and their summed quantity replaces the quantity
            ' cell. The cell is locked while spec rows exist, so the sum cannot be overwritten by
            ' hand.
            r.Tag = frmMain.tbReturn.Copy
            r.Cells(lfxQuantity.Name).Value = mFormatNumber(frmMain.dblSumQty, mIntDigit_Quantity)
            If (frmMain.tbReturn.Rows.Count > 0) Then
                r.Cells(lfxQuantity.Name).ReadOnly = True
            Else
                r.Cells(lfxQuantity.Name).ReadOnly = False
            End If
            ' With a single unit, the secondary quantity cell is cleared. With two units, it is
            ' set to whichever of UnitID and UnitID2 is not UnitOut. The converted quantity is
            ' then computed for the creation date.
            If prd.UnitID = prd.UnitID2 Then 'neu khong co don vi khac thi clear gia tri cua cot so luong hai
                r.Cells(lfxSQuantity.Name).Value = String.Empty
            ElseIf prd.UnitID <> prd.UnitID2 Then 'neu quytomoi cung khac don vi thi set don vi = don vi name
                r.Cells(lfxSQuantity.Name).Value = IIf(prd.UnitID = prd.UnitOut, prd.UnitID2, prd.UnitID)
                Dim dbl As Double = mGetConvertionQuantity(prd.ID, String.Empty, mGetNumberDouble(r.Cells(lfxQuantity.Name).Value), CStr(r.Cells(btnColor.Name).Value), CStr(r.Cells(lfxSQuantity.Name).Value), CDate(txtCreateDate.Text))
                r.Cells(lfxNewQuantity.Name).Value = mFormatNumber(dbl, mIntDigit_Quantity)
            End If

            ' Amounts are quantity times price per currency. For example, quantity 3 with a VN
            ' price of 150000 gives 450000, formatted to mIntDigit_Amount digits.
            Dim dblQty As Double = mGetNumberDouble(r.Cells(lfxQuantity.Name).Value)
            Dim dblPriceVN As Double = mGetNumberDouble(r.Cells(lfxPriceVNDX.Name).Value)
            Dim dblPriceSpnUs As Double = mGetNumberDouble(r.Cells(lfxPriceSPNUSDX.Name).Value)

            Dim dblAmountVN As Double = dblPriceVN * dblQty
            Dim dblAmountSpnUs As Double = dblPriceSpnUs * dblQty
            r.Cells(lfxTotalAmountVN.Name).Value = mFormatNumber(dblAmountVN, mIntDigit_Amount)
            r.Cells(lfxTotalAmountSPNUS.Name).Value = mFormatNumber(dblAmountSpnUs, mIntDigit_Amount)
            iev()
        End If
    End Sub

    ''' <summary>
    ''' For each iel row, loads its spec rows by ID. When there are any, they are cached in the
    ''' matching grid row's Tag, which iep reads first. The detail cell is marked and the quantity
    ''' is locked. This needs grid row j to show iel row j. Rows without spec rows are left
    ''' unchanged.
    ''' </summary>
    Private Sub iez()
        Dim r As DataRow
        Dim j As Integer = 0
        Dim s As String = String.Empty
        Dim tb As DataTable
        For j = 0 To iel.Rows.Count - 1
            r = iel.Rows(j)
            s = r("ID") & String.Empty
            tb = QuotationDetail2Bus.ListByQuotationDetailID(s)
            If tb.Rows.Count > 0 Then
                gridQuotationDetail.Rows(j).Tag = tb
                gridQuotationDetail.Rows(j).Cells(btnSDetail.Name).Value = mStrClick
                gridQuotationDetail.Rows(j).Cells(lfxQuantity.Name).ReadOnly = True
            End If
        Next
    End Sub

#End Region

#Region "Event Row"

    Private Sub ifw(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Inserting rows is skipped in new-record mode, matching ifd.
        If idp.ToUpper = mStrModeNewRecord Then
            Exit Sub
        End If
        ifa()
    End Sub

    ''' <summary>
    ''' Inserts a blank DataRow into iel at the current row index, pushing the current row down,
    ''' then moves the current cell to the first cell of the new row. For example, from row 2 the
    ''' new row takes index 2 and the old row becomes 3. Row 0 is refused, so nothing can be
    ''' inserted above the first row.
    ''' </summary>
    Private Sub ifa()
        Try
            'Kiem tra bang nao dang hoat dong
            Dim k As String = tbcQuatationDetail.SelectedTab.Name
            Select Case k.ToLower
                Case tbpGroup.Name.ToLower
                    If (gridQuotationDetail.CurrentCell IsNot Nothing) Then
                        If gridQuotationDetail.CurrentCell.RowIndex = 0 Then
                            Exit Sub
                        End If

                        Dim rw As Object = gridQuotationDetail.CurrentCell.RowIndex
                        iel.Rows.InsertAt(iel.NewRow(), CType(rw, Integer))


                        ' The new row is found by the same index in the grid, which relies on the
                        ' grid showing iel in table order.
                        gridQuotationDetail.Rows(CType(rw, Integer)).Cells(0).Selected = True
                        gridQuotationDetail.CurrentCell = gridQuotationDetail.Rows(CType(rw, Integer)).Cells(0)
                        gridQuotationDetail.Refresh()

                    End If
            End Select
            iev()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub
#End Region

End Class
