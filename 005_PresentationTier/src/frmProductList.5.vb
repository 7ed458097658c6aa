Imports UserCtr
Imports BussinessTier
Imports EntityTier

Imports SMmodule.SMmodule

Partial Public Class frmProductList
    Inherits System.Windows.Forms.Form

    Private mKindOfForm As String
    Private mID As String
    Private mIndex As Integer
    Private mStrSeparate As String
    Private mColorReadOnly As Color
    Private mColorUnReadOnly As Color
    Private blnLoad As Boolean

    ''' <summary>
    ''' Checks fields in order (code, duplicate code, category, name, unit). It stops at the first
    ''' failure after showing a message and focusing that field.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        ' Code and duplicate checks apply only when adding, because the code is fixed on edit.
        If mKindOfForm = KIND_OF_FORM_ADD_NEW Then
            'Code
            If txtCode.Text.Trim = String.Empty Then
                mShowMessage(CHUA_NHAP_DU_LIEU, MSG_INFORMATION, "", "")
                txtCode.Focus()
                Return False
            End If
            'Id
            If ProductBus.isExist(txtCode.Text.Trim) = True Then
                mShowMessage(MA_SAN_PHAM_BI_TRUNG, MSG_INFORMATION, "", "")
                txtCode.Focus()
                Return False
            End If
        ElseIf mKindOfForm = KIND_OF_FORM_EDIT Then
            'ID
        End If
        'CategoryID
        If cboObject.SelectedIndex = -1 Then
            mShowMessage(CHUA_CHON_DU_LIEU, MSG_INFORMATION, "", "")
            cboObject.Focus()
            Return False
        End If
        If txtName.Text.Trim = String.Empty Then
            mShowMessage(CHUA_NHAP_DU_LIEU, MSG_INFORMATION, "", "")
            txtName.Focus()
            Return False
        End If
        'validate when by bao bi
        Dim strCategoryID As String = cboObject.SelectedValue & String.Empty
        Dim objCategories As CategoriesEntity
        objCategories = CategoriesBus.GetItemByKey(strCategoryID)
        If objCategories Is Nothing = False Then
            ' A unit is required only for ProductIsByBaoBi categories. An unknown category skips
            ' this check.
            If objCategories.Number = ProductIsByBaoBi And uct.Text.Trim = String.Empty Then
                mShowMessage(CHUA_NHAP_DU_LIEU, MSG_INFORMATION, "", "")
                uct.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub SaveNew()
        If mKindOfForm.ToUpper = KIND_OF_FORM_ADD_NEW Then
            Dim obj As New ProductEntity
            With obj
                .ID = txtCode.Text
                .BuyPrice = mGetNumBerSQL(txtBuyPrice.Text)
                .SalePrice = mGetNumBerSQL(txtSalePrice.Text)
                .SalePrice2 = mGetNumBerSQL(txtSalePrice2.Text)
                .CategoryID = cboObject.SelectedValue
                .MaxQuantity = mGetNumBerSQL(txtMaxQuantity.Text)
                .MinQuantity = mGetNumBerSQL(txtMinQuantity.Text)
                .Name = txtName.Text
                .Name2 = txtName2.Text
                .Note = txtNote.Text
                .Spec = txtSpec.Text
                ' IIf evaluates both arguments, so mGetNumBerSQL also runs on an empty box. An
                ' empty tax box stores Nothing instead of the parsed value.
                .TaxRate = IIf(txtTaxRate.Text = String.Empty, Nothing, mGetNumBerSQL(txtTaxRate.Text))
                .ProfitRate = mGetNumBerSQL(txtProfitRate.Text)

                Dim objCategories As CategoriesEntity
                objCategories = CategoriesBus.GetItemByKey(cboObject.SelectedValue & String.Empty)
                ' Only ProductIsByBaoBi and ProductIsHangTon categories fill the unit fields. Any
                ' other Number leaves all four unset.
                If objCategories.Number = ProductIsByBaoBi Then
                    ' A ProductIsByBaoBi product uses the single unit from uct for all four unit
                    ' fields.
                    .UnitID = uct.Text
                    .UnitID2 = uct.Text
                    .UnitIn = uct.Text
                    .UnitOut = uct.Text
                ElseIf objCategories.Number = ProductIsHangTon Then
                    ' A ProductIsHangTon product copies its units from the category, not from the
                    ' form.
                    .UnitID = objCategories.UnitID
                    .UnitID2 = objCategories.UnitID2
                    .UnitIn = objCategories.UnitIn
                    .UnitOut = objCategories.UnitOut
                End If

                .QuantityRate = mGetNumBerSQL(txtQuantityRate.Text)
                ' Dimensions and formula are always sent as zero or empty, on edit as well as add,
                ' so an update writes these values over whatever was stored.
                .Diameter = 0
                .Wide = 0
                .Thick = 0
                .Length = 0
                .Formula = String.Empty
                .UserID = mUserID
                ' Date drops the time of day. A save at 14:30 is stored as midnight.
                .UpdateTime = Now.Date
            End With
            ProductBus.AddNew(obj)
            ' The bound 1 gives two elements, code and name, matching the two list columns.
            Dim obj1(1) As String
            obj1(0) = obj.ID
            obj1(1) = obj.Name
            Dim itm As New ListViewItem(obj1)
            lstList.Items.Add(itm)
            lstList.Focus()
            ' The new row is appended, so Count - 1 selects it.
            lstList.Items(lstList.Items.Count - 1).Focused = True
            lstList.Items(lstList.Items.Count - 1).Selected = True
        ElseIf mKindOfForm.ToUpper = KIND_OF_FORM_EDIT Then
            Dim obj As New ProductEntity
            With obj
                .ID = txtCode.Text
                .BuyPrice = mGetNumBerSQL(txtBuyPrice.Text)
                .SalePrice = mGetNumBerSQL(txtSalePrice.Text)
                .SalePrice2 = mGetNumBerSQL(txtSalePrice2.Text)
                .CategoryID = cboObject.SelectedValue
                .MaxQuantity = mGetNumBerSQL(txtMaxQuantity.Text)
                .MinQuantity = mGetNumBerSQL(txtMinQuantity.Text)
                .Name = txtName.Text
                .Name2 = txtName2.Text
                .Note = txtNote.Text
                .Spec = txtSpec.Text
                .TaxRate = IIf(txtTaxRate.Text = String.Empty, Nothing, mGetNumBerSQL(txtTaxRate.Text))
                .ProfitRate = mGetNumBerSQL(txtProfitRate.Text)

                Dim objCategories As CategoriesEntity
                objCategories = CategoriesBus.GetItemByKey(cboObject.SelectedValue & String.Empty)
                If objCategories.Number = ProductIsByBaoBi Then
                    .UnitID = uct.Text
                    .UnitID2 = uct.Text
                    .UnitIn = uct.Text
                    .UnitOut = uct.Text
                ElseIf objCategories.Number = ProductIsHangTon Then
                    .UnitID = objCategories.UnitID
                    .UnitID2 = objCategories.UnitID2
                    .UnitIn = objCategories.UnitIn
                    .UnitOut = objCategories.UnitOut
                End If

                .QuantityRate = mGetNumBerSQL(txtQuantityRate.Text)
                .Diameter = 0
                .Wide = 0
                .Thick = 0
                .Length = 0
                .Formula = String.Empty
                .UserID = mUserID
                .UpdateTime = Now.Date
            End With
            ProductBus.Update(obj)
            If chkUpdatePriceByCategory.Checked = True Then
                ' Runs after this product's own update and applies the entered buy and sale prices
                ' to the whole category. It parses them with mGetNumberDouble, not mGetNumBerSQL.
                ProductBus.UpdatePriceByCategoryID(mGetNumberDouble(txtBuyPrice.Text), mGetNumberDouble(txtSalePrice.Text), obj.CategoryID)
            End If
            Dim itm As ListViewItem
            ' Relies on mIndex from the last double-click still pointing at the edited row.
            itm = lstList.Items.Item(mIndex)
            ' Only the name column is refreshed, because the code cannot change while editing.
            itm.SubItems(1).Text = txtName.Text
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtSearch.Text.Trim = String.Empty Then
            ListShow()
            If lstList.Items.Count > 0 Then
                lstList.Focus()
                lstList.Items(0).Focused = True
                lstList.Items(0).Selected = True
            End If
        Else
            Dim lst As ArrayList
            ' ToString throws if no search option is selected.
            Dim strSearchBy As String = cboSearchBy.SelectedValue.ToString.ToUpper
            If strSearchBy = "" Then
                lst = ProductBus.SearchByID(txtSearch.Text)
                FillList(lst)
            ElseIf strSearchBy = "" Then
                lst = ProductBus.SearchByName(txtSearch.Text)
                FillList(lst)
            End If
            If lstList.Items.Count > 0 Then
                lstList.Focus()
                lstList.Items(0).Focused = True
                lstList.Items(0).Selected = True
            End If
        End If
    End Sub

    Private Sub frmProductList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Suppressing the key keeps Enter and Down from also acting in the focused control.
            ' The arguments are forward, tab stops only, nested, wrap.
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub cboObject_Lost(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm = KIND_OF_FORM_VIEW Then
            Exit Sub
        ElseIf mKindOfForm = KIND_OF_FORM_ADD_NEW Or mKindOfForm = KIND_OF_FORM_EDIT Then
            ' Reloading the category list drops the selection, so the id is kept first and put
            ' back afterwards. An empty id leaves nothing selected.
            Dim id As String = cboObject.SelectedValue & String.Empty
            CategoryListShow()
            If id <> String.Empty Then
                cboObject.SelectedValue = id
            End If
        End If
    End Sub

    Private Sub txtInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub uct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Not uct.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Not uct.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            ' F4 opens unit maintenance and then reloads the units so new ones can be picked. F5
            ' only reloads. Both are ignored in view mode.
            If mKindOfForm = KIND_OF_FORM_VIEW Then Exit Sub
            Dim frm As frmUnitList
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand("")
            frm = New frmUnitList(objMenu.itemID)
            mShowFromDialog(frm)
            UnitListShow()
        ElseIf e.KeyCode = Keys.F5 Then
            If mKindOfForm = KIND_OF_FORM_VIEW Then Exit Sub
            UnitListShow()
        End If
    End Sub

    Private Sub frmProductList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Marking the quote handled keeps it out of the focused control.
        If CStr(e.KeyChar) = "'" Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' VB parses this as (Text = Text.ToUpper) = False, so it is true only while the code has
        ' lowercase letters, e.g. "ab1" becomes "AB1". Assigning Text raises this event again, but
        ' the second pass finds it upper case and stops. The caret is moved back to the end after
        ' the assignment.
        If txtCode.Text = txtCode.Text.ToUpper = False Then
            txtCode.Text = txtCode.Text.ToUpper
            txtCode.Select(txtCode.Text.Length, 0)
        End If
    End Sub

    Private Sub txtCode_Lost(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm.ToUpper = KIND_OF_FORM_ADD_NEW Then
            ' Same duplicate test as CheckValidate, but here it only warns and refocuses. Saving
            ' is blocked only by CheckValidate.
            If ProductBus.isExist(txtCode.Text.Trim) = True Then
                mShowMessage(MA_SAN_PHAM_BI_TRUNG, MSG_INFORMATION, "", "")
                txtCode.Focus()
            End If
        End If
    End Sub

    Private Sub cboInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub lstList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Outside view mode a double-click does nothing, so an add or edit in progress is not
        ' replaced.
        If mKindOfForm <> KIND_OF_FORM_VIEW Then Return
        Dim strID As String = String.Empty
        Dim itm As ListViewItem
        For Each itm In lstList.SelectedItems
            strID = itm.SubItems(0).Text
            ' Only the first selected row is used. mIndex is what the later edit and delete act
            ' on.
            mIndex = itm.Index
            Exit For
        Next
        If strID <> String.Empty Then
            mID = strID
            ViewItem(strID)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mShowMessage("", "", "", mStrCaptionMessage) = System.Windows.Forms.DialogResult.Yes Then
            Dim obj As New ProductEntity
            obj.ID = txtCode.Text
            ProductBus.Delete(obj)
            ' Removes the row at mIndex, assuming it is still the row whose code is in txtCode.
            lstList.Items.RemoveAt(mIndex)
            ResetControl()
            If lstList.Items.Count > 0 Then
                lstList.Focus()
                lstList.Items(0).Focused = True
                lstList.Items(0).Selected = True
            End If
        End If
    End Sub

    Private Sub cboSearchBy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub

    Private Sub txtProfitRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm = KIND_OF_FORM_VIEW Then Exit Sub
        ' A non-zero profit rate and a non-zero sale price are not kept together. Leaving the
        ' profit rate clears the sale price.
        If mGetNumberDouble(txtProfitRate.Text) <> 0 And mGetNumberDouble(txtSalePrice.Text) <> 0 Then
            txtSalePrice.Text = String.Empty
        End If
    End Sub

    Private Sub cboObject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnLoad Then
            ' Index 0 lists without a category filter. Reloading happens only once blnLoad is
            ' True, but focus and selection always run.
            If cboCategory.SelectedIndex = 0 Then
                ListShow()
            ElseIf cboCategory.SelectedIndex > 0 Then
                ListShow(cboCategory.SelectedValue.ToString)
            End If
        End If
        lstList.Focus()
        If lstList.Items.Count > 0 Then
            lstList.Items(0).Focused = True
            lstList.Items(0).Selected = True
        End If
    End Sub

    Private Sub UnitListShow()
        Try
            'Data
            Dim lst, lstSore As ArrayList
            lst = UnitBus.GetListArr()
            lstSore = New ArrayList
            For Each obj As UnitEntity In lst
                Dim unit As ObjectForListBox
                ' The value is the unit ID, and the display is ID, separator, name. If
                ' mStrSeparate is " - ", unit KG shows as "KG - Kilogram".
                unit = New ObjectForListBox(obj.ID, obj.ID & mStrSeparate & obj.Name)
                lstSore.Add(unit)
            Next
            'Design
            uct.ValueMember = "ObjId"
            uct.DisplayMember = "ObjName"
            uct.SetArrSoucre = lstSore
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub cboObject_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm = KIND_OF_FORM_VIEW Then Exit Sub
        Dim strCategoryID As String = cboObject.SelectedValue & String.Empty
        CategoryShow(strCategoryID)
        Dim obj As CategoriesEntity
        obj = CategoriesBus.GetItemByKey(strCategoryID)
        If obj Is Nothing = False Then
            txtUnitID.Text = obj.UnitID
            txtUnitID2.Text = obj.UnitID2

            ' A category that has a unit locks uct to it. One without a unit clears and unlocks
            ' uct. Other category kinds leave uct untouched.
            If obj.Number = ProductIsByBaoBi And obj.UnitID <> String.Empty Then
                uct.ReadOnly = True
                uct.BackColor = mColorReadOnly
                uct.Text = obj.UnitID
            ElseIf obj.Number = ProductIsByBaoBi And obj.UnitID = String.Empty Then
                uct.Text = String.Empty
                uct.ReadOnly = False
                uct.BackColor = mColorUnReadOnly
            End If
        End If
    End Sub

    Private Sub CategoryShow(ByVal id As String)
        Dim obj As CategoriesEntity
        obj = CategoriesBus.GetItemByKey(id)
        If obj Is Nothing Then Return
        ' Shows the unit controls for the category kind. txtBaoBi shows UnitID and txtNumExchange
        ' shows UnitID2.
        If obj.Number = ProductIsByBaoBi Then
            lblBaoBi.Visible = False
            txtBaoBi.Visible = False
            lblNumExchange.Visible = False
            txtNumExchange.Visible = False
            lblHangTon.Visible = False
            txtQuantityRate.Visible = False
            lblUnit.Visible = True
            uct.Visible = True
            txtUnitID.Visible = False
            txtUnitID2.Visible = False
        ElseIf obj.Number = ProductIsHangTon Then
            lblBaoBi.Visible = True
            txtBaoBi.Visible = True
            lblNumExchange.Visible = True
            txtNumExchange.Visible = True
            lblHangTon.Visible = True
            txtQuantityRate.Visible = True
            lblUnit.Visible = False
            uct.Visible = False
            txtBaoBi.Text = obj.UnitID
            txtNumExchange.Text = obj.UnitID2
            txtUnitID.Visible = True
            txtUnitID2.Visible = True
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintList()
    End Sub

    Private Sub PrintList()
        Dim strDataSetName As String
        Dim frm As frmPrintGeneral
        Dim strReportName As String = ""
        strDataSetName = ""
        frm = New frmPrintGeneral(strDataSetName, String.Empty, strReportName)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub

    Private Sub mnuAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Menu items act only when the matching button is enabled and the mode fits.
        If mKindOfForm = KIND_OF_FORM_VIEW And btnAddNew.Enabled Then
            btnAddNew_Click(sender, e)
        End If
    End Sub

    Private Sub mnuUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm = KIND_OF_FORM_VIEW And btnUpdate.Enabled Then
            btnUpdate_Click(sender, e)
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm = KIND_OF_FORM_VIEW And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm = KIND_OF_FORM_VIEW And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' btnUpdate also serves as save outside view mode.
        If mKindOfForm <> KIND_OF_FORM_VIEW And btnUpdate.Enabled Then
            btnUpdate_Click(sender, e)
        End If
    End Sub

    Private Sub mnuCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm <> KIND_OF_FORM_VIEW And btnClose.Enabled Then
            btnClose_Click(sender, e)
        End If
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mKindOfForm = KIND_OF_FORM_VIEW And btnClose.Enabled Then
            btnClose_Click(sender, e)
        End If
    End Sub

    Private Sub mnuExport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ExportList()
    End Sub

End Class
