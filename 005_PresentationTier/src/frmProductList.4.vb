Imports BussinessTier
Imports EntityTier
Imports SMmodule
Partial Public Class frmProductList
    Inherits System.Windows.Forms.Form

    Private mMode As String
    Private mLastMode As String
    Private mLine As Integer
    Private mOldID As String
    Private mOldName As String
    Private mOldName2 As String
    Private mOldNote As String
    Private mOldSpec As String
    Private mOldUnitID As String
    Private mOldUnitID2 As String
    Private mOldBuyPrice As String
    Private mEnabledColor As Color
    Private mDisabledColor As Color
    Private mListEntity As ArrayList
    Private mIsCheckLostFocusForCategories As Boolean
    Private mIsLoadCboCategories As Boolean
    Private mAlertIsEnabledChanged As String

    Private Sub ModeHasChanged(ByVal pMode As String)
        ' The mode is upper-cased before matching, so the gcMode constants must be upper case. An
        ' unknown mode changes no control, but the button containers below are still updated.
        Select Case pMode.ToUpper
            Case gcModeNothing
                txtIDP.ReadOnly = True
                txtName.ReadOnly = True
                txtName2.ReadOnly = True
                txtVat.ReadOnly = True
                txtSpec.ReadOnly = True
                txtBuyPrice.ReadOnly = True
                txtMaxQuantity.ReadOnly = True
                txtMinQuantity.ReadOnly = True
                txtNote.ReadOnly = True
                txtSalePrice.ReadOnly = True
                txtUnitID.ReadOnly = True
                txtQuantityRate.ReadOnly = True
                txtProfitRate.ReadOnly = True
                txtFind.ReadOnly = False

                txtIDP.BackColor = mEnabledColor
                txtName.BackColor = mEnabledColor
                txtName2.BackColor = mEnabledColor
                txtVat.BackColor = mEnabledColor
                txtSpec.BackColor = mEnabledColor
                txtBuyPrice.BackColor = mEnabledColor
                txtMaxQuantity.BackColor = mEnabledColor
                txtMinQuantity.BackColor = mEnabledColor
                txtNote.BackColor = mEnabledColor
                txtSalePrice.BackColor = mEnabledColor
                txtUnitID.BackColor = mEnabledColor
                txtQuantityRate.BackColor = mEnabledColor
                txtProfitRate.BackColor = mEnabledColor
                txtFind.BackColor = mDisabledColor

                txtSalePrice2.ReadOnly = True
                txtSalePrice2.BackColor = mEnabledColor

                cboFilterByCategories.Enabled = True
                cboFilterByCategories.BackColor = mDisabledColor

                cboCategoryID.Enabled = False
                cboCategoryID.BackColor = mEnabledColor

                cboNoUsed.Enabled = True
                cboNoUsed.BackColor = mDisabledColor

                chkCategory.Enabled = False

                cmdNew.Enabled = True
                cmdDel.Enabled = True
                cmdEdit.Enabled = True
                cmdExit.Enabled = True
                cmdSave.Enabled = True
                cmdPrint.Enabled = True
                cmdDeptReport.Enabled = True
                cmdListProductInStock.Enabled = True

            Case gcModeNew
                txtIDP.ReadOnly = False
                txtName.ReadOnly = False
                txtName2.ReadOnly = False
                txtVat.ReadOnly = False
                txtSpec.ReadOnly = False
                txtBuyPrice.ReadOnly = False
                txtMaxQuantity.ReadOnly = False
                txtMinQuantity.ReadOnly = False
                txtNote.ReadOnly = False
                txtSalePrice.ReadOnly = False
                txtUnitID.ReadOnly = False
                txtQuantityRate.ReadOnly = False
                txtProfitRate.ReadOnly = False
                txtFind.ReadOnly = True

                txtIDP.BackColor = mDisabledColor
                txtName.BackColor = mDisabledColor
                txtName2.BackColor = mDisabledColor
                txtVat.BackColor = mDisabledColor
                txtSpec.BackColor = mDisabledColor
                txtBuyPrice.BackColor = mDisabledColor
                txtMaxQuantity.BackColor = mDisabledColor
                txtMinQuantity.BackColor = mDisabledColor
                txtNote.BackColor = mDisabledColor
                txtSalePrice.BackColor = mDisabledColor
                txtUnitID.BackColor = mDisabledColor
                txtQuantityRate.BackColor = mDisabledColor
                txtProfitRate.BackColor = mDisabledColor
                txtFind.BackColor = mEnabledColor

                txtSalePrice2.ReadOnly = False
                txtSalePrice2.BackColor = mDisabledColor

                chkCategory.Enabled = False

                cboFilterByCategories.Enabled = False
                cboFilterByCategories.BackColor = mEnabledColor

                cboCategoryID.Enabled = True
                cboCategoryID.BackColor = mDisabledColor

                cboNoUsed.Enabled = False
                cboNoUsed.BackColor = mEnabledColor

                'Phím chức năng và Menu
                cmdNew.Enabled = False
                cmdDel.Enabled = False
                ' cmdEdit stays enabled because in new and edit mode it saves, and cmdExit
                ' cancels. The other commands stay off until the record is saved or dropped.
                cmdEdit.Enabled = True
                cmdExit.Enabled = True
                cmdSave.Enabled = False
                cmdPrint.Enabled = False
                cmdDeptReport.Enabled = False
                cmdListProductInStock.Enabled = False


            Case gcModeEdit
                ' The key cannot be changed while editing; only new mode lets txtIDP be typed in.
                txtIDP.ReadOnly = True
                txtName.ReadOnly = False
                txtName2.ReadOnly = False
                txtVat.ReadOnly = False
                txtSpec.ReadOnly = False
                txtBuyPrice.ReadOnly = False
                txtMaxQuantity.ReadOnly = False
                txtMinQuantity.ReadOnly = False
                txtNote.ReadOnly = False
                txtSalePrice.ReadOnly = False
                txtQuantityRate.ReadOnly = False
                txtProfitRate.ReadOnly = False
                txtUnitID.ReadOnly = False
                txtFind.ReadOnly = True

                txtIDP.BackColor = mEnabledColor
                txtName.BackColor = mDisabledColor
                txtName2.BackColor = mDisabledColor
                txtVat.BackColor = mDisabledColor
                txtSpec.BackColor = mDisabledColor
                txtBuyPrice.BackColor = mDisabledColor
                txtMaxQuantity.BackColor = mDisabledColor
                txtMinQuantity.BackColor = mDisabledColor
                txtNote.BackColor = mDisabledColor
                txtSalePrice.BackColor = mDisabledColor
                txtQuantityRate.BackColor = mDisabledColor
                txtProfitRate.BackColor = mDisabledColor
                txtUnitID.BackColor = mDisabledColor
                txtFind.BackColor = mEnabledColor

                txtSalePrice2.ReadOnly = False
                txtSalePrice2.BackColor = mDisabledColor

                ' The category checkbox is usable only in edit mode.
                chkCategory.Enabled = True

                cboFilterByCategories.Enabled = False
                cboFilterByCategories.BackColor = mEnabledColor

                cboCategoryID.Enabled = True
                cboCategoryID.BackColor = mDisabledColor

                cboNoUsed.Enabled = False
                cboNoUsed.BackColor = mEnabledColor

                'Phím chức năng và Menu
                cmdNew.Enabled = False
                cmdDel.Enabled = False
                cmdEdit.Enabled = True
                cmdExit.Enabled = True
                cmdSave.Enabled = False
                cmdPrint.Enabled = False
                cmdDeptReport.Enabled = False
                cmdListProductInStock.Enabled = False

        End Select

        mSetButtonContainerEnableChanged(pnlButtonContainer1, mAlertIsEnabledChanged)
        mSetButtonContainerEnableChanged(pnlButtonContainer2, mAlertIsEnabledChanged)

    End Sub
    Private Sub DoListData()
        ' Unlike the filtered lists, this fills the list view without clearing the fields or
        ' selecting a row.
        Me.lvProductList.Items.Clear()

        Dim items() As String
        Dim n As Integer
        Dim aItem As ListViewItem
        For Each aEntity As ProductEntity In ProductBus.GetListArr
            ' ReDim items(6) makes 7 cells, indices 0 to 6, one per list column; column 2 is
            ' always blank.
            ReDim items(6)
            items(0) = aEntity.ID
            items(1) = aEntity.Name
            items(2) = String.Empty
            items(3) = aEntity.UnitID
            items(4) = mFormatNumber(aEntity.BuyPrice, 0)
            items(5) = mFormatNumber(aEntity.SalePrice, 0)
            items(6) = mFormatNumber(aEntity.SalePrice2, 0)

            aItem = New ListViewItem(items)
            Me.lvProductList.Items.Add(aItem)

            ' n counts the rows added, so even rows are white and odd rows AliceBlue.
            If n Mod 2 = 0 Then
                aItem.BackColor = Color.White
            Else
                aItem.BackColor = Color.AliceBlue
            End If

            n = n + 1
        Next

    End Sub

    Private Sub DoListDataByCategoryID(ByVal pCategoryID As String)
        ' Fields are cleared before listing and again if the category has no products, so no old
        ' record stays on screen.
        ClearData()

        Me.lvProductList.Items.Clear()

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
            Me.lvProductList.Items.Add(aItem)

            If n Mod 2 = 0 Then
                aItem.BackColor = Color.White
            Else
                aItem.BackColor = Color.AliceBlue
            End If


            n = n + 1
        Next

        Me.lvProductList.Focus()
        ' The first row is focused and selected only when the list has rows.
        If Me.lvProductList.Items.Count > 0 Then
            Me.lvProductList.Items(0).Focused = True
            Me.lvProductList.Items(0).Selected = True
        Else
            ClearData()
        End If
    End Sub

    Private Sub DoListDataByArr(ByVal pArr As ArrayList)
        ClearData()

        Me.lvProductList.Items.Clear()

        ' A Nothing list leaves the list view and the fields empty.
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
            Me.lvProductList.Items.Add(aItem)

            If n Mod 2 = 0 Then
                aItem.BackColor = Color.White
            Else
                aItem.BackColor = Color.AliceBlue
            End If

            n = n + 1
        Next

        If Me.lvProductList.Items.Count > 0 Then
            Me.lvProductList.Focus()
            Me.lvProductList.Items(0).Focused = True
            Me.lvProductList.Items(0).Selected = True

        Else
            ClearData()
        End If
    End Sub


    Private Sub DoListCategory()
        Dim aArrayList As New ArrayList
        Dim aCat As New ObjectForComboBox(gconIDCol, gconNameCol, gconName2Col)
        aArrayList.Add(aCat)
        aCat = New ObjectForComboBox(gconAgencyCol, gconAgencyCol, gconAgencyCol)
        aArrayList.Add(aCat)

        ' Held False only while cboNoUsed is filled, and left True afterwards whatever it was
        ' before.
        Me.mIsCheckLostFocusForCategories = False
        mLoadComboBox(Me.cboNoUsed, aArrayList, gconIDCol, gconName2Col, gconIDCol)
        Me.mIsCheckLostFocusForCategories = True
    End Sub

    Private Sub DoListCategoryID()
        Dim aArr As ArrayList = BussinessTier.CategoriesBus.GetListArr
        If aArr.Count > 0 Then
            Me.cboCategoryID.DataSource = aArr
            Me.cboCategoryID.DisplayMember = gconNameCol
            Me.cboCategoryID.ValueMember = gconIDCol
            ' Binding a DataSource selects its first item, so the selection is cleared afterwards.
            ' An empty category list leaves the combo as it was.
            Me.cboCategoryID.SelectedIndex = -1
        End If

    End Sub

    Private Sub DoListCategoriesForProductList()
        'Đỗ dữ liệu vào combo loại hàng - Màn hình danh sách vật tư
        'Đỗ dữ liệu vào cbo loại hàng
        Dim aArr As ArrayList = BussinessTier.CategoriesBus.GetListArr
        Dim aNewCategories As New CategoriesEntity
        aNewCategories.ID = gcIDTatCa
        aNewCategories.Name = gcNameTatCa
        aNewCategories.Name2 = gcName2TatCa
        ' The entry keyed gcIDTatCa goes first so that index 0, chosen below, selects it by
        ' default.
        aArr.Insert(0, aNewCategories)
        Dim cbo As ComboBox = Me.cboFilterByCategories
        mLoadComboBox(cbo, aArr, gconIDCol, gconNameCol, gconName2Col)
        Me.cboFilterByCategories = cbo
        Me.cboFilterByCategories.SelectedIndex = -1
        mIsLoadCboCategories = True
        ' The box is reset to -1 before being set to 0, so the move to the first entry is always a
        ' change and raises SelectedIndexChanged even if index 0 was already selected. The flag is
        ' raised between the two steps, so on the first call a handler sees it False for the reset
        ' and True for the move.
        Me.cboFilterByCategories.SelectedIndex = 0
    End Sub
    'Xoa tất cả dữ liệu trên giao diện
    Private Sub ClearData()
        Me.txtIDP.Text = String.Empty
        Me.txtName.Text = String.Empty
        Me.txtName2.Text = String.Empty
        Me.txtVat.Text = String.Empty
        Me.txtProfitRate.Text = String.Empty
        Me.txtSpec.Text = String.Empty
        Me.txtBuyPrice.Text = String.Empty
        Me.txtMaxQuantity.Text = String.Empty
        Me.txtMinQuantity.Text = String.Empty
        Me.txtNote.Text = String.Empty
        Me.txtSalePrice.Text = String.Empty
        Me.txtUnitID.Text = String.Empty
        Me.txtQuantityRate.Text = String.Empty
        Me.txtProductID.Text = String.Empty
        Me.txtCheckExists.Text = String.Empty

        Me.chkCategory.Checked = False
        Me.lblUnitID.Text = String.Empty
        Me.lblUnitID2.Text = String.Empty
        Me.txtSalePrice2.Text = String.Empty
        Me.cboCategoryID.SelectedIndex = -1
    End Sub

    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        mMode = gcModeNew
        ModeHasChanged(mMode)
        ' cmdEdit and cmdExit take the caption pairs (mOldName2, mOldNote) and (mOldUnitID2,
        ' mOldBuyPrice) with icon 2 in new and edit mode. Browse mode restores (mOldID, mOldName)
        ' and (mOldSpec, mOldUnitID) with icon 1, and every switch must keep these pairs.
        mSetCaptionForButton(cmdEdit, mOldName2, mOldNote)
        mSetIconButton(cmdEdit, 2)
        cmdEdit.Enabled = True
        mSetCaptionForButton(cmdExit, mOldUnitID2, mOldBuyPrice)
        mSetIconButton(cmdExit, 2)
        ' Fields are cleared after the mode switch so new mode starts from an empty record.
        ClearData()
        txtIDP.Focus()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' mMode must be set before the first click, as ToUpper fails on Nothing.
            Select Case mMode.ToUpper
                Case gcModeNothing
                    ' Edit mode needs a loaded product; without a key the click does nothing.
                    If txtIDP.Text.Trim = String.Empty Then Exit Sub
                    mMode = gcModeEdit
                    ModeHasChanged(mMode)
                    mSetCaptionForButton(cmdEdit, mOldName2, mOldNote)
                    mSetIconButton(cmdEdit, 2)
                    mSetCaptionForButton(cmdExit, mOldUnitID2, mOldBuyPrice)
                    mSetIconButton(cmdExit, 2)
                    txtName.Focus()

                Case gcModeEdit, gcModeNew
                    ' Invalid input keeps the form in its current mode so the user can correct it.
                    ' If SaveData or ReloadList throws, the mode is not reset and the form stays
                    ' in edit or new mode.
                    If Not IsValidData() Then Exit Sub
                    SaveData()
                    ReloadList(sender, e)
                    mMode = gcModeNothing
                    ModeHasChanged(mMode)
                    mSetCaptionForButton(cmdEdit, mOldID, mOldName)
                    mSetIconButton(cmdEdit, 1)
                    mSetCaptionForButton(cmdExit, mOldSpec, mOldUnitID)
                    mSetIconButton(cmdExit, 1)
            End Select
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case mMode.ToUpper
            Case gcModeNothing
                Close()

            Case gcModeEdit, gcModeNew
                mMode = gcModeNothing
                ModeHasChanged(mMode)
                mSetCaptionForButton(cmdEdit, mOldID, mOldName)
                mSetCaptionForButton(cmdExit, mOldSpec, mOldUnitID)
                mSetIconButton(cmdEdit, 1)
                mSetIconButton(cmdExit, 1)
                ClearData()
                ' Cancelling throws away the typed values and reloads the product keyed by
                ' mLastMode from the store.
                ShowData(mLastMode)
                If Me.lvProductList.Items.Count > 0 Then
                    Me.lvProductList.Focus()
                    ' mLine must be a valid row index here; only an empty list is guarded.
                    Me.lvProductList.Items(mLine).Focused = True
                    Me.lvProductList.Items(mLine).Selected = True
                End If
        End Select
    End Sub

    Private Sub ShowData(ByVal pID As String)
        Try
            ' An empty key loads nothing and leaves the fields as they are.
            If pID = String.Empty Then Exit Sub

            Dim aEntity As ProductEntity = ProductBus.GetItemByKey(pID)
            txtIDP.Text = aEntity.ID
            ' Prices use mIntDigit_Price decimals and quantities mIntDigit_Quantity, while the
            ' list columns show prices with 0 decimals.
            txtBuyPrice.Text = mFormatNumber(aEntity.BuyPrice, mIntDigit_Price)
            txtMaxQuantity.Text = mFormatNumber(aEntity.MaxQuantity, mIntDigit_Quantity)
            txtMinQuantity.Text = mFormatNumber(aEntity.MinQuantity, mIntDigit_Quantity)
            txtName.Text = aEntity.Name
            txtNote.Text = aEntity.Note
            txtSpec.Text = aEntity.Spec
            txtName2.Text = aEntity.Name2
            txtSalePrice.Text = mFormatNumber(aEntity.SalePrice, mIntDigit_Price)
            txtSalePrice2.Text = mFormatNumber(aEntity.SalePrice2, mIntDigit_Price)
            txtProfitRate.Text = mFormatNumber(aEntity.ProfitRate, 0)
            ' Concatenating with an empty string turns a Nothing value into "" instead of failing.
            txtVat.Text = aEntity.TaxRate & String.Empty
            txtUnitID.Text = aEntity.UnitID
            ' A rate of 0 shows as blank; any other rate shows 4 decimals. IIf evaluates both
            ' branches, so mFormatNumber runs even for 0.
            txtQuantityRate.Text = IIf(aEntity.QuantityRate = 0, String.Empty, mFormatNumber(aEntity.QuantityRate, 4))
            lblUnitID.Text = "" & aEntity.UnitID
            lblUnitID2.Text = "" & aEntity.UnitID2

            ' An empty or Nothing category clears the selection instead of setting SelectedValue.
            If aEntity.CategoryID & String.Empty <> String.Empty Then
                cboCategoryID.SelectedValue = aEntity.CategoryID
            Else
                cboCategoryID.SelectedIndex = -1
            End If

            ' The checkbox is reset before ShowCategory so that it starts unchecked for every
            ' product shown.
            chkCategory.Checked = False
            ShowCategory(aEntity.CategoryID)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

End Class
