' Drives the product list form through three modes held in mMode: browsing, adding and editing.
' ModeHasChanged switches each control between read-only and editable, and the Add, Edit and Exit
' click handlers move between modes. In the editing modes btnEdit saves and btnExit cancels. The
' DoList routines fill the list view, ClearData empties the detail fields, and ShowData loads one
' product's fields through ProductBus. Several routines clear the fields before a reload, so the
' detail area never shows a product that is no longer in the list.
Imports BussinessTier
Imports EntityTier
Imports SMmodule
Partial Public Class frmProductList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current mode. It is compared through ToUpper against gcModeNothing, gcModeEdit and gcModeNew
    ''' by ModeHasChanged and the button handlers.
    ''' </summary>
    Private mMode As String
    ''' <summary>
    ''' Passed to ShowData as the product key when an edit or new entry is cancelled.
    ''' </summary>
    Private mLastMode As String
    ''' <summary>
    ''' Index of the list row that is refocused on cancel. It must be below
    ''' lsvProductList.Items.Count whenever the list has rows.
    ''' </summary>
    Private mLine As Integer
    ''' <summary>
    ''' The mOld strings below are only passed in pairs as caption arguments to
    ''' mSetCaptionForButton. mOldID and mOldName caption btnEdit while browsing, and mOldName2 and
    ''' mOldNote caption it while editing. mOldSpec and mOldUnitID caption btnExit while browsing,
    ''' and mOldUnitID2 and mOldBuyPrice caption it while editing.
    ''' </summary>
    Private mOldID As String
    Private mOldName As String
    Private mOldName2 As String
    Private mOldNote As String
    Private mOldSpec As String
    Private mOldUnitID As String
    Private mOldUnitID2 As String
    Private mOldBuyPrice As String
    ''' <summary>
    ''' Given to fields that are read-only in the current mode, while mDisabledColor goes to fields
    ''' the user can type in. In browse mode, for example, the locked detail boxes get mEnabledColor
    ''' and the open txtSearch gets mDisabledColor.
    ''' </summary>
    Private mEnabledColor As Color
    Private mDisabledColor As Color
    Private mListEntity As ArrayList
    ''' <summary>
    ''' Held False only while DoListCategory loads cboSearch.
    ''' </summary>
    Private mIsCheckLostFocusForCategories As Boolean
    ''' <summary>
    ''' Set just before cboCategoriesFilter is moved to its first entry in
    ''' DoListCategoriesForProductList.
    ''' </summary>
    Private mIsLoadCboCategories As Boolean

    ''' <summary>
    ''' Sets ReadOnly, Enabled and BackColor on every input control for the given mode. A mode
    ''' matching no case leaves the controls as they are, but the two container calls at the end
    ''' still run.
    ''' </summary>
    Private Sub ModeHasChanged(ByVal pMode As String)
        Select Case pMode.ToUpper
            ' Browse mode: detail fields are locked, and only search, the filter and the list
            ' commands are available.
            Case gcModeNothing
                txtID.ReadOnly = True
                txtName.ReadOnly = True
                txtOtherName.ReadOnly = True
                txtTaxRate.ReadOnly = True
                txtSpec.ReadOnly = True
                txtBuyPrice.ReadOnly = True
                txtMaxQuantity.ReadOnly = True
                txtMinQuantity.ReadOnly = True
                txtNote.ReadOnly = True
                txtSalePrice.ReadOnly = True
                txtUnit.ReadOnly = True
                txtQuantityRate.ReadOnly = True
                txtProfitRate.ReadOnly = True
                txtSearch.ReadOnly = False

                txtID.BackColor = mEnabledColor
                txtName.BackColor = mEnabledColor
                txtOtherName.BackColor = mEnabledColor
                txtTaxRate.BackColor = mEnabledColor
                txtSpec.BackColor = mEnabledColor
                txtBuyPrice.BackColor = mEnabledColor
                txtMaxQuantity.BackColor = mEnabledColor
                txtMinQuantity.BackColor = mEnabledColor
                txtNote.BackColor = mEnabledColor
                txtSalePrice.BackColor = mEnabledColor
                txtUnit.BackColor = mEnabledColor
                txtQuantityRate.BackColor = mEnabledColor
                txtProfitRate.BackColor = mEnabledColor
                txtSearch.BackColor = mDisabledColor

                txtSalePrice2.ReadOnly = True
                txtSalePrice2.BackColor = mEnabledColor

                cboCategoriesFilter.Enabled = True
                cboCategoriesFilter.BackColor = mDisabledColor

                ' The product's own category can't be changed while browsing. Only the filter
                ' combo stays usable.
                cboCategories.Enabled = False
                cboCategories.BackColor = mEnabledColor

                cboSearch.Enabled = True
                cboSearch.BackColor = mDisabledColor

                chk.Enabled = False

                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnExportExcel.Enabled = True
                btnPrint.Enabled = True
                btnImportExcel.Enabled = True
                btnSearch.Enabled = True

            ' New mode: every detail field opens, txtID included, because a new key must be typed.
            ' Search and list commands are disabled. btnEdit stays enabled because it acts as Save
            ' in this mode.
            Case gcModeNew
                txtID.ReadOnly = False
                txtName.ReadOnly = False
                txtOtherName.ReadOnly = False
                txtTaxRate.ReadOnly = False
                txtSpec.ReadOnly = False
                txtBuyPrice.ReadOnly = False
                txtMaxQuantity.ReadOnly = False
                txtMinQuantity.ReadOnly = False
                txtNote.ReadOnly = False
                txtSalePrice.ReadOnly = False
                txtUnit.ReadOnly = False
                txtQuantityRate.ReadOnly = False
                txtProfitRate.ReadOnly = False
                txtSearch.ReadOnly = True

                txtID.BackColor = mDisabledColor
                txtName.BackColor = mDisabledColor
                txtOtherName.BackColor = mDisabledColor
                txtTaxRate.BackColor = mDisabledColor
                txtSpec.BackColor = mDisabledColor
                txtBuyPrice.BackColor = mDisabledColor
                txtMaxQuantity.BackColor = mDisabledColor
                txtMinQuantity.BackColor = mDisabledColor
                txtNote.BackColor = mDisabledColor
                txtSalePrice.BackColor = mDisabledColor
                txtUnit.BackColor = mDisabledColor
                txtQuantityRate.BackColor = mDisabledColor
                txtProfitRate.BackColor = mDisabledColor
                txtSearch.BackColor = mEnabledColor

                txtSalePrice2.ReadOnly = False
                txtSalePrice2.BackColor = mDisabledColor

                chk.Enabled = False

                cboCategoriesFilter.Enabled = False
                cboCategoriesFilter.BackColor = mEnabledColor

                cboCategories.Enabled = True
                cboCategories.BackColor = mDisabledColor

                cboSearch.Enabled = False
                cboSearch.BackColor = mEnabledColor

                'Phím chức năng và Menu
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnExportExcel.Enabled = False
                btnPrint.Enabled = False
                btnImportExcel.Enabled = False
                btnSearch.Enabled = False


            ' Edit mode matches new mode except that txtID stays read-only so the record key
            ' cannot change, and chk becomes enabled only here.
            Case gcModeEdit
                txtID.ReadOnly = True
                txtName.ReadOnly = False
                txtOtherName.ReadOnly = False
                txtTaxRate.ReadOnly = False
                txtSpec.ReadOnly = False
                txtBuyPrice.ReadOnly = False
                txtMaxQuantity.ReadOnly = False
                txtMinQuantity.ReadOnly = False
                txtNote.ReadOnly = False
                txtSalePrice.ReadOnly = False
                txtQuantityRate.ReadOnly = False
                txtProfitRate.ReadOnly = False
                txtUnit.ReadOnly = False
                txtSearch.ReadOnly = True

                txtID.BackColor = mEnabledColor
                txtName.BackColor = mDisabledColor
                txtOtherName.BackColor = mDisabledColor
                txtTaxRate.BackColor = mDisabledColor
                txtSpec.BackColor = mDisabledColor
                txtBuyPrice.BackColor = mDisabledColor
                txtMaxQuantity.BackColor = mDisabledColor
                txtMinQuantity.BackColor = mDisabledColor
                txtNote.BackColor = mDisabledColor
                txtSalePrice.BackColor = mDisabledColor
                txtQuantityRate.BackColor = mDisabledColor
                txtProfitRate.BackColor = mDisabledColor
                txtUnit.BackColor = mDisabledColor
                txtSearch.BackColor = mEnabledColor

                txtSalePrice2.ReadOnly = False
                txtSalePrice2.BackColor = mDisabledColor

                chk.Enabled = True

                cboCategoriesFilter.Enabled = False
                cboCategoriesFilter.BackColor = mEnabledColor

                cboCategories.Enabled = True
                cboCategories.BackColor = mDisabledColor

                cboSearch.Enabled = False
                cboSearch.BackColor = mEnabledColor

                'Phím chức năng và Menu
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnExportExcel.Enabled = False
                btnPrint.Enabled = False
                btnImportExcel.Enabled = False
                btnSearch.Enabled = False

        End Select

        ' Runs after every mode switch, including an unmatched one, for both side panels.
        mSetButtonContainerEnableChanged(panLeft, itemID)
        mSetButtonContainerEnableChanged(panRight, itemID)

    End Sub
    ''' <summary>
    ''' Fills the list with every product from ProductBus.GetListArr. Unlike the filtered versions,
    ''' it neither clears the detail fields nor selects a row.
    ''' </summary>
    Private Sub DoListData()
        Me.lsvProductList.Items.Clear()

        Dim items() As String
        Dim n As Integer
        Dim aItem As ListViewItem
        For Each aEntity As ProductEntity In ProductBus.GetListArr
            ' A fresh array of seven slots (indices 0 to 6) is made for each row. Column 2 is
            ' always left blank, and prices are formatted with 0 digits here, whereas ShowData
            ' uses mIntDigit_Price.
            ReDim items(6)
            items(0) = aEntity.ID
            items(1) = aEntity.Name
            items(2) = String.Empty
            items(3) = aEntity.UnitID
            items(4) = mFormatNumber(aEntity.BuyPrice, 0)
            items(5) = mFormatNumber(aEntity.SalePrice, 0)
            items(6) = mFormatNumber(aEntity.SalePrice2, 0)

            aItem = New ListViewItem(items)
            Me.lsvProductList.Items.Add(aItem)

            ' n starts at 0, so rows alternate white and AliceBlue: row 0 is white, row 1
            ' AliceBlue, row 2 white.
            If n Mod 2 = 0 Then
                aItem.BackColor = Color.White
            Else
                aItem.BackColor = Color.AliceBlue
            End If

            n = n + 1
        Next

    End Sub

    ''' <summary>
    ''' Lists only the products ProductBus.ListByCategoryID returns for pCategoryID, using the same
    ''' row layout and striping as DoListData.
    ''' </summary>
    Private Sub DoListDataByCategoryID(ByVal pCategoryID As String)
        ClearData()

        Me.lsvProductList.Items.Clear()

        Dim items() As String
        Dim n As Integer
        Dim aItem As ListViewItem

        For Each aEntity As ProductEntity In ProductBus.ListByCategoryID(pCategoryID)
            ReDim items(6)
            items(0) = aEntity.ID
            items(1) = aEntity.Name
            items(2) = String.Empty
            items(3) = aEntity.UnitID
            items(4) = mFormatNumber(aEntity.BuyPrice, 0)
            items(5) = mFormatNumber(aEntity.SalePrice, 0)
            items(6) = mFormatNumber(aEntity.SalePrice2, 0)

            aItem = New ListViewItem(items)
            Me.lsvProductList.Items.Add(aItem)

            If n Mod 2 = 0 Then
                aItem.BackColor = Color.White
            Else
                aItem.BackColor = Color.AliceBlue
            End If


            n = n + 1
        Next

        ' Focus is given to the list even when it is empty. When rows exist, the first one is
        ' focused and selected, and when there are none the fields are cleared again.
        Me.lsvProductList.Focus()
        If Me.lsvProductList.Items.Count > 0 Then
            Me.lsvProductList.Items(0).Focused = True
            Me.lsvProductList.Items(0).Selected = True
        Else
            ClearData()
        End If
    End Sub

    ''' <summary>
    ''' Lists a caller-supplied set of ProductEntity objects. If pArr is Nothing, the list and
    ''' detail fields are still emptied before the early exit.
    ''' </summary>
    Private Sub DoListDataByArr(ByVal pArr As ArrayList)
        ClearData()

        Me.lsvProductList.Items.Clear()

        If pArr Is Nothing Then Exit Sub

        Dim items() As String
        Dim n As Integer
        Dim aItem As ListViewItem

        For Each aEntity As ProductEntity In pArr
            ReDim items(6)
            items(0) = aEntity.ID
            items(1) = aEntity.Name
            items(2) = String.Empty
            items(3) = aEntity.UnitID
            items(4) = mFormatNumber(aEntity.BuyPrice, 0)
            items(5) = mFormatNumber(aEntity.SalePrice, 0)
            items(6) = mFormatNumber(aEntity.SalePrice2, 0)

            aItem = New ListViewItem(items)
            Me.lsvProductList.Items.Add(aItem)

            If n Mod 2 = 0 Then
                aItem.BackColor = Color.White
            Else
                aItem.BackColor = Color.AliceBlue
            End If

            n = n + 1
        Next

        ' Unlike DoListDataByCategoryID, focus moves to the list only when it has at least one
        ' row.
        If Me.lsvProductList.Items.Count > 0 Then
            Me.lsvProductList.Focus()
            Me.lsvProductList.Items(0).Focused = True
            Me.lsvProductList.Items(0).Selected = True

        Else
            ClearData()
        End If
    End Sub


    ''' <summary>
    ''' Loads cboSearch with two search choices. One carries the ID, Name and Name2 column
    ''' constants, and the other carries gconAgencyCol in all three slots.
    ''' </summary>
    Private Sub DoListCategory()
        Dim aArrayList As New ArrayList
        Dim aCat As New ObjectForComboBox(gconIDCol, gconNameCol, gconName2Col)
        aArrayList.Add(aCat)
        aCat = New ObjectForComboBox(gconAgencyCol, gconAgencyCol, gconAgencyCol)
        aArrayList.Add(aCat)

        Me.mIsCheckLostFocusForCategories = False
        mLoadComboBox(Me.cboSearch, aArrayList, "ValueMember", "TextVN", "TextEN")
        Me.mIsCheckLostFocusForCategories = True
    End Sub

    ''' <summary>
    ''' Binds cboCategories straight to the category list with nothing preselected. An empty list
    ''' leaves the combo's previous data source in place.
    ''' </summary>
    Private Sub DoListCategoryID()
        Dim aArr As ArrayList = BussinessTier.CategoriesBus.GetListArr
        If aArr.Count > 0 Then
            Me.cboCategories.DataSource = aArr
            Me.cboCategories.DisplayMember = gconNameCol
            Me.cboCategories.ValueMember = gconIDCol
            Me.cboCategories.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Builds the filter combo with an extra "all" entry, gcIDTatCa, inserted at index 0 ahead of
    ''' the real categories.
    ''' </summary>
    Private Sub DoListCategoriesForProductList()
        'Đỗ dữ liệu vào combo loại hàng - Màn hình danh sách vật tư
        'Đỗ dữ liệu vào cbo loại hàng
        Dim aArr As ArrayList = BussinessTier.CategoriesBus.GetListArr
        Dim aNewCategories As New CategoriesEntity
        aNewCategories.ID = gcIDTatCa
        aNewCategories.Name = gcNameTatCa
        aNewCategories.Name2 = gcName2TatCa
        aArr.Insert(0, aNewCategories)
        Dim cbo As ComboBox = Me.cboCategoriesFilter
        mLoadComboBox(cbo, aArr, gconIDCol, gconNameCol, gconName2Col)
        Me.cboCategoriesFilter = cbo
        ' Dropping to -1 first makes the later move to 0 a real index change even if 0 was already
        ' selected, so SelectedIndexChanged is raised after mIsLoadCboCategories has been set.
        Me.cboCategoriesFilter.SelectedIndex = -1
        mIsLoadCboCategories = True
        Me.cboCategoriesFilter.SelectedIndex = 0
    End Sub
    'Xoa tất cả dữ liệu trên giao diện
    Private Sub ClearData()
        Me.txtID.Text = String.Empty
        Me.txtName.Text = String.Empty
        Me.txtOtherName.Text = String.Empty
        Me.txtTaxRate.Text = String.Empty
        Me.txtProfitRate.Text = String.Empty
        Me.txtSpec.Text = String.Empty
        Me.txtBuyPrice.Text = String.Empty
        Me.txtMaxQuantity.Text = String.Empty
        Me.txtMinQuantity.Text = String.Empty
        Me.txtNote.Text = String.Empty
        Me.txtSalePrice.Text = String.Empty
        Me.txtUnit.Text = String.Empty
        Me.txtQuantityRate.Text = String.Empty
        Me.txtID.Text = String.Empty
        Me.lblUnit1.Text = String.Empty

        ' The search box, the list and the filter combo are left untouched. Only the product
        ' detail area is reset.
        Me.chk.Checked = False
        Me.lblUnit1_value.Text = String.Empty
        Me.lblUnit2_value.Text = String.Empty
        Me.txtSalePrice2.Text = String.Empty
        Me.cboCategories.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Enters new mode. It swaps btnEdit and btnExit to their editing captions and icon 2, then
    ''' empties the fields so the new record starts blank, with the cursor in txtID.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mMode = gcModeNew
        ModeHasChanged(mMode)
        mSetCaptionForButton(btnEdit, mOldName2, mOldNote)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, mOldUnitID2, mOldBuyPrice)
        mSetIconButton(btnExit, 2)
        ClearData()
        txtID.Focus()
    End Sub

    ''' <summary>
    ''' Same button, two roles. In browse mode it starts editing the product shown. In new or edit
    ''' mode it validates and saves, then returns to browse mode. Any exception goes to
    ''' mShowException, and if it happens before the mode reset, the form stays in its editing mode.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Select Case mMode.ToUpper
                Case gcModeNothing
                    ' Editing needs a loaded product, so an empty txtID does nothing.
                    If txtID.Text.Trim = String.Empty Then Exit Sub
                    mMode = gcModeEdit
                    ModeHasChanged(mMode)
                    mSetCaptionForButton(btnEdit, mOldName2, mOldNote)
                    mSetIconButton(btnEdit, 2)
                    mSetCaptionForButton(btnExit, mOldUnitID2, mOldBuyPrice)
                    mSetIconButton(btnExit, 2)
                    txtName.Focus()

                Case gcModeEdit, gcModeNew
                    ' A failed CheckValidate keeps the form in its current mode, so the user can
                    ' correct the input.
                    If Not CheckValidate() Then Exit Sub
                    ' SaveNew is called for both new and edited records.
                    SaveNew()
                    ' The category combo handler is re-run after saving, before the return to
                    ' browse mode.
                    cboCategory_SelectedIndexChanged(sender, e)
                    mMode = gcModeNothing
                    ModeHasChanged(mMode)
                    mSetCaptionForButton(btnEdit, mOldID, mOldName)
                    mSetIconButton(btnEdit, 1)
                    mSetCaptionForButton(btnExit, mOldSpec, mOldUnitID)
                    mSetIconButton(btnExit, 1)
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In browse mode it closes the form. In new or edit mode it cancels without saving, restores
    ''' the browse captions and icon 1, then reloads the product from mLastMode and refocuses row
    ''' mLine.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case mMode.ToUpper
            Case gcModeNothing
                Close()

            Case gcModeEdit, gcModeNew
                mMode = gcModeNothing
                ModeHasChanged(mMode)
                mSetCaptionForButton(btnEdit, mOldID, mOldName)
                mSetCaptionForButton(btnExit, mOldSpec, mOldUnitID)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
                ClearData()
                ShowData(mLastMode)
                If Me.lsvProductList.Items.Count > 0 Then
                    Me.lsvProductList.Focus()
                    Me.lsvProductList.Items(mLine).Focused = True
                    Me.lsvProductList.Items(mLine).Selected = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Copies one product's fields into the detail controls. An empty pID leaves them as they are,
    ''' and a failed lookup or conversion is reported through mShowException.
    ''' </summary>
    Private Sub ShowData(ByVal pID As String)
        Try
            If pID = String.Empty Then Exit Sub

            Dim aEntity As ProductEntity = ProductBus.GetItemByKey(pID)
            txtID.Text = aEntity.ID
            txtBuyPrice.Text = mFormatNumber(aEntity.BuyPrice, mIntDigit_Price)
            txtMaxQuantity.Text = mFormatNumber(aEntity.MaxQuantity, mIntDigit_Quantity)
            txtMinQuantity.Text = mFormatNumber(aEntity.MinQuantity, mIntDigit_Quantity)
            txtName.Text = aEntity.Name
            txtNote.Text = aEntity.Note
            txtSpec.Text = aEntity.Spec
            txtOtherName.Text = aEntity.Name2
            txtSalePrice.Text = mFormatNumber(aEntity.SalePrice, mIntDigit_Price)
            txtSalePrice2.Text = mFormatNumber(aEntity.SalePrice2, mIntDigit_Price)
            txtProfitRate.Text = mFormatNumber(aEntity.ProfitRate, 0)
            ' Concatenating with String.Empty turns the tax rate into text, and a Nothing value
            ' becomes an empty string.
            txtTaxRate.Text = aEntity.TaxRate & String.Empty
            txtUnit.Text = aEntity.UnitID
            ' A quantity rate of 0 is shown as blank, and any other value with 4 digits. IIf
            ' evaluates both branches, so mFormatNumber runs even for 0.
            txtQuantityRate.Text = IIf(aEntity.QuantityRate = 0, String.Empty, mFormatNumber(aEntity.QuantityRate, 4))
            lblUnit1_value.Text = "" & aEntity.UnitID
            lblUnit2_value.Text = "" & aEntity.UnitID2

            ' Concatenating with String.Empty turns a Nothing category into "", so a product with
            ' no category clears the combo instead of setting SelectedValue.
            If aEntity.CategoryID & String.Empty <> String.Empty Then
                cboCategories.SelectedValue = aEntity.CategoryID
            Else
                cboCategories.SelectedIndex = -1
            End If

            ' chk is reset each time a product is loaded, before CategoryShow is given the
            ' product's category.
            chk.Checked = False
            CategoryShow(aEntity.CategoryID)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

End Class
