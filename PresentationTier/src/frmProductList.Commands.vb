' Runs the product list screen's commands: validating and saving product input, searching and
' filtering the list view, deleting, printing, and keyboard navigation between fields. Form values
' are copied into a ProductEntity and passed to ProductBus, and lsvProductList is then patched in
' place rather than reloaded. Most handlers branch on the shared mMode value
' (KIND_OF_FORM_ADD_NEW, KIND_OF_FORM_EDIT or KIND_OF_FORM_VIEW). Editing and deleting rely on
' mLine, the row index that the double-click handler records when it loads a product. The Number
' of the category chosen in cboCategories decides which unit controls are shown and where a saved
' product's unit fields come from.
Imports UserCtr
Imports BussinessTier
Imports EntityTier

Imports SMmodule.SMmodule

Partial Public Class frmProductList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text placed between a unit's ID and its name in the display strings that UnitListShow
    ''' builds.
    ''' </summary>
    Private mStrSeparate As String

    ''' <summary>
    ''' Shows one message and focuses the offending control at the first failed check, then returns
    ''' False. The checks run in this order: in add mode the ID must be non-blank and not already
    ''' exist; a category must be selected; the name must be non-blank; if the category's Number
    ''' equals ProductIsByBaoBi, the unit must be non-blank. Text is trimmed first, so a box holding
    ''' only spaces counts as empty.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        ' Only add mode checks the ID. The edit branch performs no checks.
        If mMode = KIND_OF_FORM_ADD_NEW Then
            'Code
            If txtID.Text.Trim = String.Empty Then
                mShowMessage(CHUA_NHAP_DU_LIEU, MSG_INFORMATION, "", "")
                txtID.Focus()
                Return False
            End If
            'Id
            If ProductBus.isExist(txtID.Text.Trim) = True Then
                mShowMessage(MA_SAN_PHAM_BI_TRUNG, MSG_INFORMATION, "", "")
                txtID.Focus()
                Return False
            End If
        ElseIf mMode = KIND_OF_FORM_EDIT Then
            'ID
        End If
        'CategoryID
        If cboCategories.SelectedIndex = -1 Then
            mShowMessage(CHUA_CHON_DU_LIEU, MSG_INFORMATION, "", "")
            cboCategories.Focus()
            Return False
        End If
        If txtName.Text.Trim = String.Empty Then
            mShowMessage(CHUA_NHAP_DU_LIEU, MSG_INFORMATION, "", "")
            txtName.Focus()
            Return False
        End If
        'validate when by bao bi
        Dim strCategoryID As String = cboCategories.SelectedValue & String.Empty
        ' Concatenating SelectedValue with String.Empty turns a Nothing selection into an empty
        ' string, so the lookup key is never Nothing.
        Dim objCategories As CategoriesEntity
        objCategories = CategoriesBus.GetItemByKey(strCategoryID)
        ' If no category matches the key, the unit rule is skipped and validation falls through to
        ' True.
        If objCategories Is Nothing = False Then
            If objCategories.Number = ProductIsByBaoBi And txtUnit.Text.Trim = String.Empty Then
                mShowMessage(CHUA_NHAP_DU_LIEU, MSG_INFORMATION, "", "")
                txtUnit.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Both modes build the same ProductEntity from the form. Add mode inserts it and appends a
    ''' list row. Edit mode updates it, can push its prices to the whole category, and rewrites the
    ''' name shown in row mLine.
    ''' </summary>
    Private Sub SaveNew()
        If mMode.ToUpper = KIND_OF_FORM_ADD_NEW Then
            Dim obj As New ProductEntity
            With obj
                .ID = txtID.Text
                .BuyPrice = mGetNumBerSQL(txtBuyPrice.Text)
                .SalePrice = mGetNumBerSQL(txtSalePrice.Text)
                .SalePrice2 = mGetNumBerSQL(txtSalePrice2.Text)
                .CategoryID = cboCategories.SelectedValue
                .MaxQuantity = mGetNumBerSQL(txtMaxQuantity.Text)
                .MinQuantity = mGetNumBerSQL(txtMinQuantity.Text)
                .Name = txtName.Text
                .Name2 = txtOtherName.Text
                .Note = txtNote.Text
                .Spec = txtSpec.Text
                ' IIf evaluates both of its arguments, so mGetNumBerSQL still runs on an empty
                ' box. An empty box leaves TaxRate as Nothing rather than the converted value.
                .TaxRate = IIf(txtTaxRate.Text = String.Empty, Nothing, mGetNumBerSQL(txtTaxRate.Text))
                .ProfitRate = mGetNumBerSQL(txtProfitRate.Text)

                Dim objCategories As CategoriesEntity
                objCategories = CategoriesBus.GetItemByKey(cboCategories.SelectedValue & String.Empty)
                ' For ProductIsByBaoBi, all four unit fields take the single unit typed in
                ' txtUnit. For ProductIsHangTon, they are copied from the category. For any other
                ' Number, they keep the entity's defaults.
                If objCategories.Number = ProductIsByBaoBi Then
                    .UnitID = txtUnit.Text
                    .UnitID2 = txtUnit.Text
                    .UnitIn = txtUnit.Text
                    .UnitOut = txtUnit.Text
                ElseIf objCategories.Number = ProductIsHangTon Then
                    .UnitID = objCategories.UnitID
                    .UnitID2 = objCategories.UnitID2
                    .UnitIn = objCategories.UnitIn
                    .UnitOut = objCategories.UnitOut
                End If

                .QuantityRate = mGetNumBerSQL(txtQuantityRate.Text)
                ' The dimensions and Formula are reset to zero and empty on every save. Now.Date
                ' keeps only the date, with the time part at midnight.
                .Diameter = 0
                .Wide = 0
                .Thick = 0
                .Length = 0
                .Formula = String.Empty
                .UserID = mUserID
                .UpdateTime = Now.Date
            End With
            ProductBus.AddNew(obj)
            ' Dim obj1(1) creates two elements, indexes 0 and 1, which become the ID column and
            ' the name column of the new row.
            Dim obj1(1) As String
            obj1(0) = obj.ID
            obj1(1) = obj.Name
            Dim itm As New ListViewItem(obj1)
            lsvProductList.Items.Add(itm)
            lsvProductList.Focus()
            ' Count - 1 is the row just appended, so the new product ends up focused and selected.
            lsvProductList.Items(lsvProductList.Items.Count - 1).Focused = True
            lsvProductList.Items(lsvProductList.Items.Count - 1).Selected = True
        ElseIf mMode.ToUpper = KIND_OF_FORM_EDIT Then
            Dim obj As New ProductEntity
            With obj
                .ID = txtID.Text
                .BuyPrice = mGetNumBerSQL(txtBuyPrice.Text)
                .SalePrice = mGetNumBerSQL(txtSalePrice.Text)
                .SalePrice2 = mGetNumBerSQL(txtSalePrice2.Text)
                .CategoryID = cboCategories.SelectedValue
                .MaxQuantity = mGetNumBerSQL(txtMaxQuantity.Text)
                .MinQuantity = mGetNumBerSQL(txtMinQuantity.Text)
                .Name = txtName.Text
                .Name2 = txtOtherName.Text
                .Note = txtNote.Text
                .Spec = txtSpec.Text
                .TaxRate = IIf(txtTaxRate.Text = String.Empty, Nothing, mGetNumBerSQL(txtTaxRate.Text))
                .ProfitRate = mGetNumBerSQL(txtProfitRate.Text)

                Dim objCategories As CategoriesEntity
                objCategories = CategoriesBus.GetItemByKey(cboCategories.SelectedValue & String.Empty)
                If objCategories.Number = ProductIsByBaoBi Then
                    .UnitID = txtUnit.Text
                    .UnitID2 = txtUnit.Text
                    .UnitIn = txtUnit.Text
                    .UnitOut = txtUnit.Text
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
            ' When chk is ticked, this product's buy and sale prices are also written to every
            ' product with the same CategoryID. These values are parsed with mGetNumberDouble, not
            ' mGetNumBerSQL.
            If chk.Checked = True Then
                ProductBus.UpdatePriceByCategoryID(mGetNumberDouble(txtBuyPrice.Text), mGetNumberDouble(txtSalePrice.Text), obj.CategoryID)
            End If
            Dim itm As ListViewItem
            ' mLine must still hold the index set by lstList_DoubleClick. Only column 1, the name,
            ' is refreshed.
            itm = lsvProductList.Items.Item(mLine)
            itm.SubItems(1).Text = txtName.Text
        End If
    End Sub

    ''' <summary>
    ''' A blank search box reloads the full list. Otherwise cboSearch picks the search: gconIDCol
    ''' searches by ID and gconAgencyCol searches by name. Any other value leaves the list
    ''' unchanged. In every case the first row, if there is one, is focused and selected.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If txtSearch.Text.Trim = String.Empty Then
            DoListData()
            If lsvProductList.Items.Count > 0 Then
                lsvProductList.Focus()
                lsvProductList.Items(0).Focused = True
                lsvProductList.Items(0).Selected = True
            End If
        Else
            Dim lst As ArrayList
            ' The selected value is upper-cased before it is compared with the column constants,
            ' so the combo's casing does not matter.
            Dim strSearchBy As String = cboSearch.SelectedValue.ToString.ToUpper
            If strSearchBy = gconIDCol Then
                lst = ProductBus.SearchByID(txtSearch.Text)
                DoListDataByArr(lst)
            ElseIf strSearchBy = gconAgencyCol Then
                lst = ProductBus.SearchByName(txtSearch.Text)
                DoListDataByArr(lst)
            End If
            If lsvProductList.Items.Count > 0 Then
                lsvProductList.Focus()
                lsvProductList.Items(0).Focused = True
                lsvProductList.Items(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves focus forward in tab order and Up moves it back, wrapping at either end.
    ''' SuppressKeyPress stops the key from also reaching the focused control.
    ''' </summary>
    Private Sub frmProductList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same search as the button. The key arguments are passed along as the
            ' EventArgs.
            btnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Reloading the category combo would drop its selection, so the current value is saved first
    ''' and restored afterwards. Nothing is restored when no category was selected.
    ''' </summary>
    Private Sub cboObject_Lost(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode = KIND_OF_FORM_VIEW Then
            Exit Sub
        ElseIf mMode = KIND_OF_FORM_ADD_NEW Or mMode = KIND_OF_FORM_EDIT Then
            Dim id As String = cboCategories.SelectedValue & String.Empty
            DoListCategoryID()
            If id <> String.Empty Then
                cboCategories.SelectedValue = id
            End If
        End If
    End Sub

    Private Sub txtInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Up and Down move focus only while txtUnit's drop-down list is closed, so arrows can move
    ''' through an open list. F4 opens the unit list form as a dialog and then reloads the units so
    ''' new ones appear. F5 only reloads. Both keys are ignored in view mode.
    ''' </summary>
    Private Sub uct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Down And Not txtUnit.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Not txtUnit.blnShowList Then
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.F4 Then
            If mMode = KIND_OF_FORM_VIEW Then Exit Sub
            Dim frm As frmUnitList
            Dim objMenu As MenuEntity = MenuBus.GetItemByCommand("")
            frm = New frmUnitList(objMenu.itemID)
            mShowFromDialog(frm)
            UnitListShow()
        ElseIf e.KeyCode = Keys.F5 Then
            If mMode = KIND_OF_FORM_VIEW Then Exit Sub
            UnitListShow()
        End If
    End Sub

    ''' <summary>
    ''' Swallows the apostrophe character so that it never reaches any input.
    ''' </summary>
    Private Sub frmProductList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If CStr(e.KeyChar) = "'" Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The test parses as (Text = Text.ToUpper) = False. Assigning the upper-cased text raises this
    ''' event once more, and that second call finds no difference and stops. Replacing Text resets
    ''' the caret, so it is moved back to the end.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.TextChanged
        If txtID.Text = txtID.Text.ToUpper = False Then
            txtID.Text = txtID.Text.ToUpper
            txtID.Select(txtID.Text.Length, 0)
        End If
    End Sub

    ''' <summary>
    ''' In add mode, warns about a duplicate ID as soon as the box is left and returns focus to it.
    ''' The save path still repeats this check in CheckValidate.
    ''' </summary>
    Private Sub txtCode_Lost(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode.ToUpper = KIND_OF_FORM_ADD_NEW Then
            If ProductBus.isExist(txtID.Text.Trim) = True Then
                mShowMessage(MA_SAN_PHAM_BI_TRUNG, MSG_INFORMATION, "", "")
                txtID.Focus()
            End If
        End If
    End Sub

    Private Sub cboInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Works only in view mode. It takes the first selected row, records its index in mLine and its
    ''' ID in mLastMode, and then loads the product with ShowData. Nothing happens when no row is
    ''' selected.
    ''' </summary>
    Private Sub lstList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvProductList.DoubleClick
        If mMode <> KIND_OF_FORM_VIEW Then Return
        Dim strID As String = String.Empty
        Dim itm As ListViewItem
        For Each itm In lsvProductList.SelectedItems
            strID = itm.SubItems(0).Text
            mLine = itm.Index
            Exit For
        Next
        If strID <> String.Empty Then
            mLastMode = strID
            ShowData(strID)
        End If
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, deletes by the ID in txtID and removes list row mLine. Both values
    ''' come from the same double-click, so they refer to the same product. The inputs are then
    ''' cleared and the first remaining row is selected.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If mShowMessage("", mCONST_YESNO, "", mStrCaptionMessage) = System.Windows.Forms.DialogResult.Yes Then
            Dim obj As New ProductEntity
            obj.ID = txtID.Text
            ProductBus.Delete(obj)
            lsvProductList.Items.RemoveAt(mLine)
            ClearData()
            If lsvProductList.Items.Count > 0 Then
                lsvProductList.Focus()
                lsvProductList.Items(0).Focused = True
                lsvProductList.Items(0).Selected = True
            End If
        End If
    End Sub

    Private Sub cboSearchBy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Outside view mode, if both the profit rate and the sale price are non-zero when the profit
    ''' rate box is left, the sale price is cleared. For example, a rate of 10 with a price of 5000
    ''' leaves the price box empty.
    ''' </summary>
    Private Sub txtProfitRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfitRate.LostFocus
        If mMode = KIND_OF_FORM_VIEW Then Exit Sub
        If mGetNumberDouble(txtProfitRate.Text) <> 0 And mGetNumberDouble(txtSalePrice.Text) <> 0 Then
            txtSalePrice.Text = String.Empty
        End If
    End Sub

    Private Sub cboObject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Reloads only while mIsLoadCboCategories is True. Index 0 lists every product, and a higher
    ''' index lists only products of the selected category. The first row is focused and selected in
    ''' every case.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategoriesFilter.SelectedIndexChanged
        If mIsLoadCboCategories Then
            If cboCategoriesFilter.SelectedIndex = 0 Then
                DoListData()
            ElseIf cboCategoriesFilter.SelectedIndex > 0 Then
                DoListDataByCategoryID(cboCategoriesFilter.SelectedValue.ToString)
            End If
        End If
        lsvProductList.Focus()
        If lsvProductList.Items.Count > 0 Then
            lsvProductList.Items(0).Focused = True
            lsvProductList.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Wraps each unit in an ObjectForListBox whose value is the ID and whose display text is the
    ''' ID, mStrSeparate and the name, then binds the list through the ObjId and ObjName members.
    ''' Errors are shown with mShowException instead of being raised.
    ''' </summary>
    Private Sub UnitListShow()
        Try
            'Data
            Dim lst, lstSore As ArrayList
            lst = UnitBus.GetListArr()
            lstSore = New ArrayList
            For Each obj As UnitEntity In lst
                Dim unit As ObjectForListBox
                unit = New ObjectForListBox(obj.ID, obj.ID & mStrSeparate & obj.Name)
                lstSore.Add(unit)
            Next
            'Design
            txtUnit.ValueMember = "ObjId"
            txtUnit.DisplayMember = "ObjName"
            txtUnit.SetArrSoucre = lstSore
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for a user's choice, not for a value set in code. For
    ''' ProductIsByBaoBi, a category with its own unit locks txtUnit to that unit. A category
    ''' without a unit clears txtUnit and makes it editable. Other Numbers leave txtUnit untouched.
    ''' </summary>
    Private Sub cboObject_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.SelectionChangeCommitted
        If mMode = KIND_OF_FORM_VIEW Then Exit Sub
        Dim strCategoryID As String = cboCategories.SelectedValue & String.Empty
        CategoryShow(strCategoryID)
        Dim obj As CategoriesEntity
        obj = CategoriesBus.GetItemByKey(strCategoryID)
        If obj Is Nothing = False Then
            lblUnit1_value.Text = obj.UnitID
            lblUnit2_value.Text = obj.UnitID2

            If obj.Number = ProductIsByBaoBi And obj.UnitID <> String.Empty Then
                txtUnit.ReadOnly = True
                txtUnit.BackColor = mEnabledColor
                txtUnit.Text = obj.UnitID
            ElseIf obj.Number = ProductIsByBaoBi And obj.UnitID = String.Empty Then
                txtUnit.Text = String.Empty
                txtUnit.ReadOnly = False
                txtUnit.BackColor = mDisabledColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' ProductIsByBaoBi shows the single unit box and hides the two-unit rate row. ProductIsHangTon
    ''' does the reverse and labels both units from the category. An unknown ID changes nothing.
    ''' </summary>
    Private Sub CategoryShow(ByVal id As String)
        Dim obj As CategoriesEntity
        obj = CategoriesBus.GetItemByKey(id)
        If obj Is Nothing Then Return
        If obj.Number = ProductIsByBaoBi Then
            lbl1.Visible = False
            lblUnit1.Visible = False
            lblEquals.Visible = False
            lblUnit2.Visible = False
            lblRate.Visible = False
            txtQuantityRate.Visible = False
            lblUnit.Visible = True
            txtUnit.Visible = True
            lblUnit1_value.Visible = False
            lblUnit2_value.Visible = False
        ElseIf obj.Number = ProductIsHangTon Then
            lbl1.Visible = True
            lblUnit1.Visible = True
            lblEquals.Visible = True
            lblUnit2.Visible = True
            lblRate.Visible = True
            txtQuantityRate.Visible = True
            lblUnit.Visible = False
            txtUnit.Visible = False
            lblUnit1.Text = obj.UnitID
            lblUnit2.Text = obj.UnitID2
            lblUnit1_value.Visible = True
            lblUnit2_value.Visible = True
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintList()
    End Sub

    ''' <summary>
    ''' Opens frmPrintGeneral as an MDI child of this form's parent, passing empty data set and
    ''' report names.
    ''' </summary>
    Private Sub PrintList()
        Dim strDataSetName As String
        Dim frm As frmPrintGeneral
        Dim strReportName As String = ""
        strDataSetName = ""
        frm = New frmPrintGeneral(strDataSetName, String.Empty, strReportName)
        frm.MdiParent = Me.ParentForm
        mShowForm(frm)
    End Sub

    ''' <summary>
    ''' Each menu handler forwards to its button's handler only if that button is enabled and the
    ''' mode fits. New, Update, Delete, Print and Close require view mode, while Save and Cancel
    ''' require another mode.
    ''' </summary>
    Private Sub mnuAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode = KIND_OF_FORM_VIEW And btnAdd.Enabled Then
            cmdNew_Click(sender, e)
        End If
    End Sub

    Private Sub mnuUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode = KIND_OF_FORM_VIEW And btnEdit.Enabled Then
            cmdEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode = KIND_OF_FORM_VIEW And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode = KIND_OF_FORM_VIEW And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Save forwards to cmdEdit_Click, the same handler used by Update, but only outside view mode.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode <> KIND_OF_FORM_VIEW And btnEdit.Enabled Then
            cmdEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode <> KIND_OF_FORM_VIEW And btnExit.Enabled Then
            cmdExit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mMode = KIND_OF_FORM_VIEW And btnExit.Enabled Then
            cmdExit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The Excel button's Click event is routed to this handler, which runs ExportProductsToExcel.
    ''' </summary>
    Private Sub mnuExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        ExportProductsToExcel()
    End Sub

End Class
