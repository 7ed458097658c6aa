' Edits the order's detail lines in dgvThread, which is bound to the DataTable tb, and recomputes
' the totals through loadsummary after each change. Menu handlers forward to the matching button
' handlers, but only when the button is enabled and strState passes a comparison with
' g.ax(736423642). dtp_ValueChanged reloads the month's orders into aList, shows the last one and
' rebinds tb. The row editors (DeleteRow, CopyPreviousRow, ShowFormula and LoadForOrderSpec) then
' work on that table, and each grid row's Tag holds that row's spec lines as a DataTable.
' LoadCombo fills the quotation list with blnLoadInit cleared, so QuotationChange ignores the
' selection events raised during the fill.
Imports EntityTier
Imports SMmodule.SMmodule
Imports BussinessTier

Partial Public Class frmOrder
    Inherits Form

    ''' <summary>
    ''' Compared against g.ax values throughout to decide whether menu actions, row editing and
    ''' summary refreshes run.
    ''' </summary>
    Private strState As String
    ''' <summary>
    ''' Index into aList of the order on display; it is -1 while the list is reloaded and the last
    ''' index once orders are found.
    ''' </summary>
    Private idxCurrent As Integer
    ''' <summary>
    ''' Orders for the chosen month as returned by LoadListOrder; its items are cast to OrderEntity.
    ''' </summary>
    Private aList As ArrayList
    ''' <summary>
    ''' Placed between the quotation number, date and customer name in each quotation combo entry.
    ''' </summary>
    Private strSeparator As String
    ''' <summary>
    ''' False only while LoadCombo fills cboQuotation, so QuotationChange returns at once for events
    ''' fired by the fill.
    ''' </summary>
    Private blnLoadInit As Boolean
    ''' <summary>
    ''' Detail lines bound to dgvThread; DeleteRow and LoadSpecTag use a grid row index directly as
    ''' a tb row index.
    ''' </summary>
    Private tb As DataTable
    Private strRight As String
    ''' <summary>
    ''' Recomputed from month and year each time the date picker changes.
    ''' </summary>
    Private dtDefault As DateTime

    ''' <summary>
    ''' Works only on the detail tab and only after the user answers Yes. loadsummary runs
    ''' afterwards even when no row was removed.
    ''' </summary>
    Private Sub DeleteRow()
        Dim strTabName As String
        Try
            strTabName = String.Empty
            strTabName = Me.tabMain.SelectedTab.Name.ToLower()
            Select Case strTabName.ToLower()
                Case Me.tpDetail.Name.ToLower()
                    ' The grid's last row is the new-entry row, which has no table row yet, so it
                    ' is never offered for deletion.
                    If Me.dgvThread.CurrentCell IsNot Nothing AndAlso Me.dgvThread.CurrentCell.RowIndex <> Me.dgvThread.RowCount - 1 Then
                        If mShowMessage(g.ax(736425201), g.ax(736420190), g.ax(736425535), mStrCaptionMessage) = DialogResult.Yes Then
                            ' Keeps RemoveAt within tb; for example, with 3 table rows and the
                            ' cursor on grid row 3, nothing is removed.
                            If Me.dgvThread.CurrentCell.RowIndex < Me.tb.Rows.Count Then
                                Me.tb.Rows.RemoveAt(Me.dgvThread.CurrentCell.RowIndex)
                            End If
                        End If
                    End If
            End Select
            loadsummary()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub mnuCopyRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copying is refused when strState equals g.ax(736423642), the same value that lets the
        ' navigation menus through.
        If Me.strState.ToUpper() = g.ax(736423642) Then Exit Sub
        CopyPreviousRow()
    End Sub

    ''' <summary>
    ''' Overwrites the current row with every cell value of the row directly above it; the first row
    ''' has nothing above it, so the method exits.
    ''' </summary>
    Private Sub CopyPreviousRow()
        Dim strTabName As String
        Dim rowSource As DataGridViewRow
        Dim rowCurrent As DataGridViewRow
        Dim i As Integer
        Try
            strTabName = Me.tabMain.SelectedTab.Name
            Select Case strTabName.ToLower()
                Case Me.tpDetail.Name.ToLower()
                    If Me.dgvThread.CurrentCell IsNot Nothing Then
                        If Me.dgvThread.CurrentCell.RowIndex = 0 Then Exit Sub
                        ' On the new-entry row a blank row is first appended to tb, so the current
                        ' row has table data behind it; with 3 lines, tb grows to 4 before grid
                        ' row 2 is copied into row 3.
                        If Me.dgvThread.CurrentCell.RowIndex = Me.dgvThread.RowCount - 1 Then
                            AddDataRowGrid()
                        End If
                        rowCurrent = Me.dgvThread.CurrentRow
                        rowSource = Me.dgvThread.Rows(Me.dgvThread.CurrentCell.RowIndex - 1)
                        i = 0
                        ' Cells are copied by position. The row's Tag, which holds its spec lines,
                        ' is not copied.
                        For i = 0 To rowSource.Cells.Count - 1
                            rowCurrent.Cells(i).Value = rowSource.Cells(i).Value
                        Next
                    End If
            End Select
            loadsummary()
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub mnuFormula_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState.ToUpper() = g.ax(736423642) Then Exit Sub
        ShowFormula()
    End Sub

    ''' <summary>
    ''' Acts only on the quantity column. It opens frmFormula modally, writes its dblResult into the
    ''' quantity cell rounded to mIntDigit_Quantity, and then lets CalculateAmount recompute from
    ''' the quantity.
    ''' </summary>
    Private Sub ShowFormula()
        If Me.dgvThread.CurrentCell IsNot Nothing Then
            Dim dblResult As Double
            Dim aForm As frmFormula
            Dim dr As DataGridViewRow = Me.dgvThread.CurrentRow
            If Me.dgvThread.Columns(Me.dgvThread.CurrentCell.ColumnIndex).Name <> Me.colQuantity.Name Then Exit Sub
            dblResult = 0
            aForm = New frmFormula
            mShowFromDialog(aForm)
            dblResult = aForm.dblResult
            dr.Cells(Me.colQuantity.Name).Value = mFormatNumber(dblResult, mIntDigit_Quantity)
            CalculateAmount(Me.colQuantity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Each handler below calls its button's handler only when that button is enabled, so disabling
    ''' a button also blocks its menu shortcut; And evaluates both operands.
    ''' </summary>
    Private Sub mnuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnPrevious.Enabled Then
            btnPrevious_Click(sender, e)
        End If
    End Sub

    Private Sub mnuNext_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnNext.Enabled Then
            btnNext_Click(sender, e)
        End If
    End Sub

    Private Sub mnuFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnFirst.Enabled Then
            btnFirst_Click(sender, e)
        End If
    End Sub

    Private Sub mnuLast_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnLast.Enabled Then
            btnLast_Click(sender, e)
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnPrint.Enabled Then
        End If
    End Sub

    Private Sub mnuFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnFind.Enabled Then
            btnFind_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Save and escape use the inverse state test, acting only when strState differs from
    ''' g.ax(736423642).
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not (Me.strState = g.ax(736423642)) And Me.btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuEscape_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not (Me.strState = g.ax(736423642)) And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Uses the opposite state test from mnuEscape_Click, so for any state only one of the two
    ''' reaches btnExit_Click.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState = g.ax(736423642) And Me.btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If
    End Sub

    Private Sub dgv_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dgv_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dgv_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Refreshes the info label each time the current cell moves; there is no current cell while
    ''' the grid is empty or being rebound.
    ''' </summary>
    Private Sub dgv_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Me.dgvThread.CurrentCell Is Nothing Then Exit Sub
            Dim strColumnName As String = Me.dgvThread.Columns(Me.dgvThread.CurrentCell.ColumnIndex).Name
            ShowInfo(strColumnName)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For the product ID, product name and quantity columns, looks up the row's product and shows
    ''' its ID and name through mGetTextForLabelInfo. An empty cell or any other column shows
    ''' mStrDefaultInfo instead.
    ''' </summary>
    Private Sub ShowInfo(ByVal strColumnName As String)
        Dim intColumnIndex As Integer
        Dim dblQuantity, dblAmount As Double
        Dim aProduct As Object
        Dim strProductInfo, strSpecInfo, strValue2, strValue3, strValue4, strValue, strProductID, strSpecID As String
        Dim dtFrom, dtTo As DateTime
        Try
            strValue = String.Empty
            strValue2 = String.Empty
            strValue3 = String.Empty
            strValue4 = String.Empty
            strProductInfo = String.Empty
            strSpecInfo = String.Empty
            dblAmount = 0
            dblQuantity = 0
            ' Concatenating with String.Empty turns a Nothing cell value into an empty string
            ' before the lookup.
            strProductID = Me.dgvThread.CurrentRow.Cells(Me.colProductID.Name).Value & String.Empty
            strSpecID = String.Empty
            strValue = Me.dgvThread.CurrentCell.Value & String.Empty
            intColumnIndex = Me.dgvThread.CurrentCell.ColumnIndex
            If strValue.Trim() = String.Empty Then
                Me.lblInfo.Text = mStrDefaultInfo
                Exit Sub
            End If
            Select Case strColumnName.ToLower()
                Case Me.colProductID.Name.ToLower(), Me.colProductName.Name.ToLower(), Me.colQuantity.Name.ToLower()
                    aProduct = BussinessTier.ProductBus.GetItemByKey(strProductID)
                    If aProduct IsNot Nothing Then
                        strProductInfo = CType(aProduct, ProductEntity).ID & g.ax(736421853) & CType(aProduct, ProductEntity).Name
                    End If
                    ' txtDate must parse as a date here; otherwise CDate throws and the Catch
                    ' shows the exception.
                    dtFrom = New Date(year, CDate(Me.txtDate.Text).Month, 1)
                    dtTo = CDate(Me.txtDate.Text)
                    If Not strProductID = String.Empty And Not strSpecID = String.Empty Then
                        strSpecInfo = String.Empty
                    End If
                    Me.lblInfo.Text = mGetTextForLabelInfo(Me.lblInfo, strProductInfo, strSpecInfo)
                Case Else
                    Me.lblInfo.Text = mStrDefaultInfo
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a blank row to tb, whether or not it already has rows, and refreshes the grid so the
    ''' row is shown.
    ''' </summary>
    Private Sub AddDataRowGrid()
        Try

            If Me.tb.Rows.Count = 0 Then
                Me.tb.Rows.Add(Me.tb.NewRow)
                Me.dgvThread.Refresh()
            Else
                Me.tb.Rows.Add(Me.tb.NewRow)
                Me.dgvThread.Refresh()
            End If
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub cboShowMember_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter or Down moves focus to the next control, and SuppressKeyPress keeps the combo from
        ' also acting on the key.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        End If
    End Sub

    ''' <summary>
    ''' month and year are set first because dtDefault is derived from them. idxCurrent is reset to
    ''' -1 before the list is reloaded.
    ''' </summary>
    Private Sub dtp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.month = Me.dtp.Value.Month
        Me.year = Me.dtp.Value.Year
        Me.dtDefault = CDate(mStrDefaultDateByMonthYear(Me.month, Me.year))
        If Me.strState <> g.ax(736421666) Then
            SetStateView()
        End If
        Me.idxCurrent = -1
        Me.aList = LoadListOrder()
        LoadData(Me.strState)
        If Me.aList.Count > 0 Then
            Dim pForm As Form = Me
            mSetRightForm(pForm, Me.strRight)
            ' For example, with 5 orders in the month, idxCurrent becomes 4 and the last order in
            ' aList is loaded.
            Me.idxCurrent = Me.aList.Count - 1
            Me.LoadInfo((CType(Me.aList(Me.idxCurrent), OrderEntity)).ID)
        Else
            ' With no orders, the grid is rebound to whatever table ListByOrderID returns for an
            ' empty ID.
            Me.tb = OrderDetailBus.ListByOrderID(String.Empty)
            ' Turned off so the grid keeps its designed columns instead of adding one for each
            ' table column.
            Me.dgvThread.AutoGenerateColumns = False
            Me.dgvThread.DataSource = Me.tb
        End If
        LoadInfoStatus()
        loadsummary()
    End Sub

    Private Sub txtDiscount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Totals follow discount edits only when strState differs from g.ax(736423642); the VAT
        ' checkbox below uses the same rule.
        If Me.strState <> g.ax(736423642) Then
            loadsummary()
        End If
    End Sub

    Private Sub chkVAT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.strState <> g.ax(736423642) Then
            loadsummary()
        End If
    End Sub

    Private Sub cboVAT_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Unlike the handlers above, this runs in every state, and the chosen VAT text is copied
        ' into txtVATRate before totals are recomputed.
        Me.txtVATRate.Text = Me.cboVAT.Text
        loadsummary()
    End Sub

    ''' <summary>
    ''' Runs only for the spec column. It takes the row's spec lines from its Tag when a dialog has
    ''' already set them, and otherwise loads the stored lines for the detail ID of the matching tb
    ''' row.
    ''' </summary>
    Private Sub LoadForOrderSpec(ByVal e As Object, ByVal ev As DataGridViewCellEventArgs)
        If Me.dgvThread.Columns(ev.ColumnIndex).Name <> Me.colDetailSpec.Name Then Exit Sub
        Dim dr As DataGridViewRow = Me.dgvThread.CurrentRow
        Dim tb2 As DataTable
        If dr.Tag IsNot Nothing Then
            tb2 = CType(dr.Tag, DataTable)
        ElseIf dr.Index < CType(Me.dgvThread.DataSource, DataTable).Rows.Count Then
            tb2 = BussinessTier.OrderDetail2Bus.ListByOrderDetailID(CStr((CType(Me.dgvThread.DataSource, DataTable)).Rows(dr.Index).Item(g.ax(736422635)) & String.Empty))
        Else
            ' The grid's new row has no table row yet, so it starts with no spec lines.
            tb2 = BussinessTier.OrderDetail2Bus.ListByOrderDetailID(String.Empty)
        End If
        Dim aProduct As ProductEntity
        aProduct = BussinessTier.ProductBus.GetItemByKey(dr.Cells(Me.colProductID.Name).Value & String.Empty)
        ' The dialog opens only when the product exists, its category has IsExportBySpec set and
        ' the row has a spec ID.
        If aProduct Is Nothing Then Exit Sub
        Dim aCategory As CategoriesEntity
        aCategory = BussinessTier.CategoriesBus.GetItemByKey(aProduct.CategoryID)
        If aCategory.IsExportBySpec = False Then Exit Sub
        If (dr.Cells(Me.colSpecID.Name).Value & String.Empty) = String.Empty Then Exit Sub
        ' The dialog gets a copy of tb2, so the Tag's table stays unchanged unless the result is
        ' accepted below.
        Dim aForm As New frmSpecDetail(dr.Cells(Me.colProductID.Name).Value & String.Empty, tb2.Copy, dr.Cells(Me.colSpecID.Name).Value & String.Empty, Me.strState)
        mShowFromDialog(aForm)
        ' Results are applied only when strFlag equals g.ax(736398157). The Tag then takes a copy
        ' of tbReturn, and the quantity becomes the sum of the spec quantities.
        If aForm.strFlag = g.ax(736398157) Then
            dr.Tag = aForm.tbReturn.Copy
            dr.Cells(Me.colQuantity.Name).Value = mFormatNumber(aForm.dblSumQty, mIntDigit_Quantity)
            ' While spec lines exist, the quantity is their sum and is locked; an empty result
            ' unlocks it for typing.
            If aForm.tbReturn.Rows.Count > 0 Then
                dr.Cells(Me.colQuantity.Name).ReadOnly = True
            Else
                dr.Cells(Me.colQuantity.Name).ReadOnly = False
            End If

            ' A product with a single unit has no second quantity. Otherwise the second unit is
            ' UnitID2 when UnitID equals UnitOut, and UnitID when it does not, and the quantity is
            ' converted into it as of txtDate.
            If aProduct.UnitID = aProduct.UnitID2 Then
                dr.Cells(Me.colUnitID2.Name).Value = String.Empty
            ElseIf aProduct.UnitID <> aProduct.UnitID2 Then

                dr.Cells(Me.colUnitID2.Name).Value = IIf(aProduct.UnitID = aProduct.UnitOut, aProduct.UnitID2, aProduct.UnitID)
                Dim dblQty2 As Double = SMmodule.SMmodule.mGetConvertionQuantity(aProduct.ID, String.Empty, mGetNumberDouble(dr.Cells(Me.colQuantity.Name).Value), dr.Cells(Me.colSpecID.Name).Value, dr.Cells(Me.colUnitID2.Name).Value, CDate(Me.txtDate.Text))
                dr.Cells(Me.colQuantity2.Name).Value = mFormatNumber(dblQty2, mIntDigit_Quantity)
            End If

            ' Amount is price times quantity, for example 12.5 × 4 = 50, rounded to
            ' mIntDigit_Amount before totals are refreshed.
            Dim dblQty As Double = mGetNumberDouble(dr.Cells(Me.colQuantity.Name).Value)
            Dim dblPrice As Double = mGetNumberDouble(dr.Cells(Me.colPrice.Name).Value)
            Dim dblAmount As Double = dblPrice * dblQty
            dr.Cells(Me.colAmount.Name).Value = mFormatNumber(dblAmount, mIntDigit_Amount)
            loadsummary()

        End If
    End Sub

    ''' <summary>
    ''' For each tb row, loads its stored spec lines by detail ID. Each row that has lines gets them
    ''' as its Tag, a g.ax(736424245) mark in the spec column and a locked quantity, the same state
    ''' LoadForOrderSpec leaves. This assumes grid row i shows tb row i.
    ''' </summary>
    Private Sub LoadSpecTag()
        Dim dr As DataRow
        Dim i As Integer = 0
        Dim strDetailID As String = String.Empty
        Dim tbSpec As DataTable
        For i = 0 To Me.tb.Rows.Count - 1
            dr = Me.tb.Rows(i)
            strDetailID = dr(g.ax(736422635)) & String.Empty
            tbSpec = BussinessTier.OrderDetail2Bus.ListByOrderDetailID(strDetailID)
            If tbSpec.Rows.Count > 0 Then
                Me.dgvThread.Rows(i).Tag = tbSpec
                Me.dgvThread.Rows(i).Cells(Me.colDetailSpec.Name).Value = g.ax(736424245)
                Me.dgvThread.Rows(i).Cells(Me.colQuantity.Name).ReadOnly = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills both autocomplete lists in one pass: product IDs go into col and names into col2, in
    ''' the same product order.
    ''' </summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim arrProduct As New ArrayList
        arrProduct = BussinessTier.ProductBus.GetListArr()
        Dim aProduct As ProductEntity
        For Each aProduct In arrProduct
            col.Add(aProduct.ID)
            col2.Add(aProduct.Name)
        Next
    End Sub

    ''' <summary>
    ''' The grid reuses one TextBox for editing, so the autocomplete mode is set on every edit,
    ''' including None for other columns; otherwise product suggestions would carry over into them.
    ''' </summary>
    Private Sub dgv_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvThread.EditingControlShowing
        Dim strColumnName As String = Me.dgvThread.Columns(Me.dgvThread.CurrentCell.ColumnIndex).Name
        ' Columns are matched by name against g.ax values; DataCollection and DataCollectionByName
        ' supply the suggestions.
        If strColumnName.Equals(g.ax(736426012)) Then
            Dim txt As TextBox = TryCast(e.Control, TextBox)
            If txt IsNot Nothing Then
                txt.AutoCompleteMode = AutoCompleteMode.Suggest
                txt.AutoCompleteSource = AutoCompleteSource.CustomSource
                txt.AutoCompleteCustomSource = DataCollection
            End If
        ElseIf strColumnName.Equals(g.ax(736426174)) Then
            Dim txt As TextBox = TryCast(e.Control, TextBox)
            If txt IsNot Nothing Then
                txt.AutoCompleteMode = AutoCompleteMode.Suggest
                txt.AutoCompleteSource = AutoCompleteSource.CustomSource
                txt.AutoCompleteCustomSource = DataCollectionByName
            End If
        Else
            Dim txt As TextBox = TryCast(e.Control, TextBox)
            If txt IsNot Nothing Then
                txt.AutoCompleteMode = AutoCompleteMode.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' blnLoadInit is cleared for the whole fill, so selection changes raised by mLoadComboBox do
    ''' not trigger QuotationChange.
    ''' </summary>
    Private Sub LoadCombo()

        Me.blnLoadInit = False
        Dim alQuotationEntity As ArrayList = BussinessTier.QuotationBus.ListForOrder
        Dim aList As New ArrayList
        Dim QuotationEntity As QuotationEntity
        Dim aObject As ObjectForComboBox
        For Each QuotationEntity In alQuotationEntity
            aObject = New ObjectForComboBox
            aObject.ValueMember = QuotationEntity.ID

            ' The text reads Sign.Number, separator, date as dd/MM/yyyy, separator, customer name;
            ' TextEN uses the same text.
            aObject.TextVN = QuotationEntity.Sign & "." & QuotationEntity.Number & Me.strSeparator & QuotationEntity.Date.ToString("dd/MM/yyyy") & Me.strSeparator & QuotationEntity.CustomerName
            aObject.TextEN = QuotationEntity.Sign & "." & QuotationEntity.Number & Me.strSeparator & QuotationEntity.Date.ToString("dd/MM/yyyy") & Me.strSeparator & QuotationEntity.CustomerName
            aList.Add(aObject)
        Next
        aObject = New ObjectForComboBox
        aObject.ValueMember = String.Empty
        aObject.TextVN = String.Empty
        aObject.TextEN = String.Empty
        ' A blank entry is put first so the user can clear the quotation, and SelectedIndex -1
        ' leaves nothing selected after loading.
        aList.Insert(0, aObject)
        mLoadComboBox(Me.cboQuotation, aList, g.ax(736420035), g.ax(736424710), g.ax(736424947))
        Me.cboQuotation.SelectedIndex = -1

        Me.blnLoadInit = True
    End Sub

    Private Sub cboQuotation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter moves focus to the next control instead of reaching the combo.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns while LoadCombo is filling. An empty selection clears the quotation-derived fields.
    ''' </summary>
    Private Sub QuotationChange(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.blnLoadInit = False Then Exit Sub
        Dim Quotation_ID As String = Me.cboQuotation.SelectedValue & String.Empty
        If Quotation_ID = String.Empty Then
            Me.txtVATRate.Text = String.Empty
            Me.txtValidate.Text = String.Empty
            Me.chkVAT.Checked = False
            Me.txtInfo.Text = String.Empty
            Me.txtCustomerID.Text = String.Empty
            Me.txtCustomerName.Text = String.Empty
            Me.txtDeliveryTime.Text = String.Empty
            Exit Sub
        End If
        Dim aQuotationEntity As QuotationEntity = BussinessTier.QuotationBus.GetItemByKey(Quotation_ID)
        ' Customer fields, detail lines and VAT are filled from the quotation only when strState
        ' differs from g.ax(736423642).
        If Me.strState <> g.ax(736423642) Then
            Me.txtCustomerID.ReadOnly = True
            Me.txtCustomerID.Text = aQuotationEntity.CustomerID
            Me.txtCustomerID.ReadOnly = False

            Me.txtInfo.Text = aQuotationEntity.CustomerAddress
            Me.txtCustomerName.Text = aQuotationEntity.CustomerName

            LoadDetailByQuotation(Quotation_ID)
            CheckVATQuotation()
        End If
    End Sub

End Class
