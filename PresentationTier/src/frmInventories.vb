' Opening inventory balances for one store and one year are viewed and edited here. cboStore and
' dtpYear choose the rows, which load into dtTemp through InventoriesBus.ListByStoreID and are
' bound to dg. mSta holds one of three states, and SetStatForm applies it to the controls. btnEdit
' either starts editing or saves through SaveDetail, and btnExit either cancels by reloading or
' closes the form. While a row is edited, ProcessCellEdit fills product details and recomputes the
' price, the amount and the second-unit quantity. A user-chosen spreadsheet can be bulk-copied
' into a temp table and merged on the server, and the current rows can be exported into a copy of
' a workbook template.
Imports EntityTier
Imports BussinessTier
Imports SMmodule.SMmodule

Imports System.Data.OleDb

Public Class frmInventories
    ''' <summary>
    ''' Holds the current form state. It starts in the list state and is compared with mG.ax keys by
    ''' SetStatForm, btnEdit_Click, btnExit_Click and the shortcut-menu handlers.
    ''' </summary>
    Dim mSta As String = mG.ax(736423642)
    Dim mInventoriesID As String = String.Empty
    Dim mInventoriescount As Integer
    ''' <summary>
    ''' Each caption pair is passed to mSetCaptionForButton when btnEdit and btnExit switch between
    ''' their list-state roles (edit, exit) and their editing roles (save, cancel).
    ''' </summary>
    Dim mEditCaption As String = mG.ax(736423617)
    Dim mEditCaption2 As String = mG.ax(736423600)
    Dim mSaveCaption As String = mG.ax(736423596)
    Dim mSaveCaption2 As String = mG.ax(736423579)
    Dim mExitCaption As String = mG.ax(736423575)
    Dim mExitCaption2 As String = mG.ax(736423556)
    Dim mCancelCaption As String = mG.ax(736427594)
    Dim mCancelCaption2 As String = mG.ax(736422245)
    ''' <summary>
    ''' Read-only and disabled filter controls get LockColor, and editable ones get UnLockColor.
    ''' </summary>
    Dim LockColor As Color = Color.LightYellow
    Dim UnLockColor As Color = Color.White
    ''' <summary>
    ''' Holds the two cboSearch entries. In Search, index 0 and index 1 choose between two filter
    ''' expressions.
    ''' </summary>
    Private lstType As New ArrayList()
    Private cTypeID As Boolean = False
    ''' <summary>
    ''' Year of every key read or written. It starts from mDateWorking and is refreshed from dtpYear
    ''' by FillGrid and Search.
    ''' </summary>
    Dim dtYear As Integer = mDateWorking.Year
    ''' <summary>
    ''' True only after FillCboStore has bound the store list. Until then
    ''' cboStore_SelectedIndexChanged returns at once, so setting DataSource and SelectedIndex = -1
    ''' does not start a grid load.
    ''' </summary>
    Dim IsLoading As Boolean = False
    ''' <summary>
    ''' The table bound to dg. Grid edits reach its rows through the binding, and SaveDetail and
    ''' SumAmountInGrid read it from there.
    ''' </summary>
    Dim dtTemp As New DataTable
    ''' <summary>
    ''' Store used by SaveDetail and btnDelete_Click. FillGrid and Search take it from cboStore, so
    ''' it matches the rows that were loaded last.
    ''' </summary>
    Dim m_StoreID As String
    ''' <summary>
    ''' Set only by the one-argument constructor and passed to mSetRightForm and
    ''' mSetButtonContainerEnableChanged. The parameterless constructor leaves it Nothing.
    ''' </summary>
    Dim m_StoreID1 As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The argument goes to m_StoreID1, not to m_StoreID, so it affects only the two rights calls
    ''' and not which store's rows are loaded.
    ''' </summary>
    Public Sub New(ByVal _itemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mCloseOnEscape(Me)
        ' Add any initialization after the InitializeComponent() call.
        m_StoreID1 = _itemID

    End Sub
    ''' <summary>
    ''' The order matters: rights and titles come first, then the state and the combos. With
    ''' IsLoading now true, choosing index 0 fires SelectedIndexChanged and fills the grid, and
    ''' setting mStoreID afterwards reloads it for that store.
    ''' </summary>
    Private Sub frmInventories_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mSetRightForm(Me, m_StoreID1)

        mFillTitleControl(Me, mStrLang)
        SetStatForm(mSta)
        FillCombo_type()
        FillCboStore()
        If cboStore.Items.Count > 0 Then
            cboStore.SelectedIndex = 0

            If mStoreID <> String.Empty Then
                cboStore.SelectedValue = mStoreID

            End If

        End If

        ' The shortcut menu is set as the form's context menu but kept hidden at zero opacity. The
        ' mnuShortKey handlers below route its items to the matching buttons.
        cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        cMenuShortKey.Opacity = 0


        ' Adds every product's ID and name to the two collections that dg_EditingControlShowing
        ' attaches to the ID and name editors.
        addItems(DataCollection, DataCollectionByName)

    End Sub
    ''' <summary>
    ''' Sets each control's access for one state. The list state unlocks the filters and makes the
    ''' grid read-only. The add state locks the filters and allows a new row with editable name and
    ''' price. The edit state allows existing rows only, with ID, name and units locked. Columns not
    ''' named in a case keep their earlier ReadOnly value, and an unknown state changes nothing but
    ''' the trailing rights and price steps.
    ''' </summary>
    Private Sub SetStatForm(ByVal _statForm As String)
        Select Case _statForm.ToUpper
            Case mG.ax(736423642)
                cboSearch.Enabled = True
                cboSearch.BackColor = UnLockColor

                cboStore.Enabled = True
                cboStore.BackColor = UnLockColor
                dtpYear.Enabled = True

                txtSearch.ReadOnly = False
                txtSearch.BackColor = UnLockColor


                dg.AllowUserToAddRows = False
                dg.AllowUserToDeleteRows = False
                dg.ReadOnly = True
                btnAdd.Enabled = True
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = True
                btnPrint.Enabled = True
            Case mG.ax(736421666)
                txtSearch.ReadOnly = True
                txtSearch.BackColor = LockColor
                cboStore.Enabled = False
                cboStore.BackColor = LockColor
                dtpYear.Enabled = False
                cboSearch.Enabled = False
                cboSearch.BackColor = LockColor
                With dg
                    .ReadOnly = False
                    ' Turning on AllowUserToAddRows gives the blank new row that btnAdd_Click then
                    ' selects.
                    .AllowUserToAddRows = True
                    .Columns(colProductName.Name).ReadOnly = False
                    .Columns(colUnit.Name).ReadOnly = True
                    .Columns(colUnit2.Name).ReadOnly = True
                    .Columns(colPrice.Name).ReadOnly = False
                End With

                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
                btnPrint.Enabled = False
            Case mG.ax(736421660)
                txtSearch.ReadOnly = True
                txtSearch.BackColor = LockColor
                cboStore.Enabled = False
                cboStore.BackColor = LockColor
                dtpYear.Enabled = False

                cboSearch.Enabled = False
                cboSearch.BackColor = LockColor
                With dg
                    .ReadOnly = False

                    .AllowUserToAddRows = False
                    .Columns(colProductID.Name).ReadOnly = True
                    .Columns(colProductName.Name).ReadOnly = True
                    .Columns(colUnit.Name).ReadOnly = True

                    .Columns(colUnit2.Name).ReadOnly = True
                    .Columns(colPrice.Name).ReadOnly = False
                End With
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = True
                btnExit.Enabled = True
                btnSearch.Enabled = False
                btnPrint.Enabled = False
        End Select
        ' Runs after the per-state enabling, so nothing later in this method overrides what it
        ' sets on panRight.
        mSetButtonContainerEnableChanged(panRight, m_StoreID1)
        Dim objUser As UserEntity = UserBus.GetItemByKey(mUserID)
        If Not objUser Is Nothing Then
            ' A user flagged isHidePrice gets the two named columns hidden in every state, because
            ' this check runs after the Select.
            If objUser.isHidePrice Then
                dg.Columns(mG.ax(736426776)).Visible = False
                dg.Columns(mG.ax(736426756)).Visible = False
            End If
        End If


    End Sub
    Private Sub FillCombo_type()
        Dim m_ObjectForCombobox As ObjectForComboBox
        m_ObjectForCombobox = New ObjectForComboBox(mG.ax(736422635), mG.ax(736425316), mG.ax(736425303))
        lstType.Add(m_ObjectForCombobox)
        m_ObjectForCombobox = New ObjectForComboBox(mG.ax(736425283), mG.ax(736425278), mG.ax(736425250))
        lstType.Add(m_ObjectForCombobox)
        ' cTypeID is false only while cboSearch is being loaded.
        cTypeID = False
        mLoadComboBox(cboSearch, lstType, mG.ax(736420035), mG.ax(736425232), mG.ax(736425229))
        cTypeID = True
    End Sub
    Private Sub FillCboStore()
        ' IsLoading is cleared before rebinding. If the store list is empty the method returns
        ' with IsLoading still false, so later selection changes are ignored.
        IsLoading = False
        Dim arrStore As ArrayList = StoreBus.GetListArr()
        If arrStore.Count = 0 Then
            Exit Sub
        End If

        cboStore.DataSource = arrStore
        cboStore.DisplayMember = mG.ax(736427615)
        cboStore.ValueMember = mG.ax(736422635)
        ' No store is left selected, and the caller picks one.
        cboStore.SelectedIndex = -1
        IsLoading = True
    End Sub
    Private Sub cboStore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStore.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboSearch.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Clears the search text and reloads every row for the chosen store and year, so a filter
    ''' never carries over to another store.
    ''' </summary>
    Private Sub cboStore_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.SelectedIndexChanged
        If Not IsLoading Then Exit Sub
        txtSearch.Text = String.Empty
        FillGrid()
    End Sub



    ''' <summary>
    ''' In the list state the store list is refreshed on each focus and the previous choice is
    ''' restored. Because FillCboStore ends with IsLoading true, restoring the value also reloads
    ''' the grid.
    ''' </summary>
    Private Sub cboStore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStore.GotFocus
        If mSta = mG.ax(736423642) Then
            Dim pre_storeID As String
            ' Appending String.Empty turns a Nothing SelectedValue into an empty string, which
            ' then skips the restore.
            pre_storeID = cboStore.SelectedValue & String.Empty
            FillCboStore()
            If pre_storeID <> String.Empty Then
                cboStore.SelectedValue = pre_storeID
            End If
        ElseIf mSta = mG.ax(736421666) Or mSta = mG.ax(736421660) Then
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding needs a store, because SaveDetail keys new records on m_StoreID.
        If cboStore.SelectedIndex < 0 Then
            mShowMessage(mG.ax(736425466), String.Empty, mG.ax(736425452), String.Empty)
            cboStore.Focus()
            Exit Sub
        End If

        mSta = mG.ax(736421666)
        SetStatForm(mSta)
        mSetCaptionForButton(btnEdit, mSaveCaption, mSaveCaption2)
        mSetIconButton(btnEdit, 2)
        btnEdit.Enabled = True
        mSetCaptionForButton(btnExit, mCancelCaption, mCancelCaption2)
        mSetIconButton(btnExit, 2)
        dg.Refresh()
        dg.Focus()
        ' Selects the first cell of the last row. In the add state that row is the grid's new-row
        ' placeholder.
        dg.Rows(dg.Rows.Count - 1).Cells(0).Selected = True
        dg.CurrentCell = dg.Rows(dg.Rows.Count - 1).Cells(0)
        ' The sum label is reset because the rows about to be typed are not totalled until the
        ' grid reloads.
        lblSum_value.Text = mG.ax(736420043)

    End Sub

    ''' <summary>
    ''' Works as a toggle. From the list state it enters the edit state. From the add or edit state
    ''' it saves, returns to the list state and reloads. Saving runs before FillGrid, because
    ''' FillGrid replaces dtTemp with a fresh table from the database.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Select Case mSta.ToUpper
            Case mG.ax(736423642)
                mSta = mG.ax(736421660)
                SetStatForm(mSta)
                dg.Focus()
                mSetCaptionForButton(btnEdit, mSaveCaption, mSaveCaption2)
                mSetIconButton(btnEdit, 2)
                mSetCaptionForButton(btnExit, mCancelCaption, mCancelCaption2)
                mSetIconButton(btnExit, 2)
            Case mG.ax(736421660), mG.ax(736421666)
                SaveDetail()
                mSta = mG.ax(736423642)
                SetStatForm(mSta)
                FillGrid()
                mSetCaptionForButton(btnEdit, mEditCaption, mEditCaption2)
                mSetCaptionForButton(btnExit, mExitCaption, mExitCaption2)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
        End Select

    End Sub

    ''' <summary>
    ''' In the list state this closes the form. In the add or edit state it cancels: FillGrid
    ''' reloads dtTemp from InventoriesBus, and unsaved grid edits are dropped.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case mSta.ToUpper
            Case mG.ax(736423642)
                Me.Close()
            Case mG.ax(736421660), mG.ax(736421666)
                mSta = mG.ax(736423642)
                SetStatForm(mSta)
                FillGrid()

                mSetCaptionForButton(btnEdit, mEditCaption, mEditCaption2)
                mSetCaptionForButton(btnExit, mExitCaption, mExitCaption2)
                mSetIconButton(btnEdit, 1)
                mSetIconButton(btnExit, 1)
        End Select
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        MsgBox(mG.ax(736394913))
    End Sub
    ''' <summary>
    ''' Writes every dtTemp row that has a product ID. The lookup key is store, product, year and
    ''' the code column. A found record gets new quantities and amount, and a Status of 0 becomes 2
    ''' while other values stay. A missing record is created with Status 1. btnDelete_Click relies
    ''' on this: Status 1 records are deleted and Status 2 records are zeroed.
    ''' </summary>
    Private Sub SaveDetail()
        Dim row As DataRow
        Dim objInven As InventoriesEntity
        Dim productID As String
        For Each row In dtTemp.Rows
            productID = row(mG.ax(736426046)) & String.Empty
            ' Rows with an empty product ID are skipped, and this includes a new row left blank.
            If productID <> String.Empty Then
                objInven = InventoriesBus.GetItemByKey(m_StoreID, productID, dtYear, row(mG.ax(736425999)) & String.Empty)
                If Not objInven Is Nothing Then
                    objInven.OpenQty = mGetNumBerSQL(row(mG.ax(736413753)))
                    objInven.OpenAmt = mGetNumBerSQL(row(mG.ax(736413707)))
                    objInven.OpenQty2 = mGetNumBerSQL(row(mG.ax(736409507)))
                    If objInven.Status = 0 Then
                        objInven.Status = 2
                    End If
                Else
                    objInven = New InventoriesEntity()
                    objInven.ProductID = productID
                    objInven.StoreID = m_StoreID
                    objInven.Year = dtYear
                    objInven.Code = row(mG.ax(736425999)) & String.Empty
                    objInven.OpenQty = mGetNumBerSQL(row(mG.ax(736413753)))
                    objInven.OpenAmt = mGetNumBerSQL(row(mG.ax(736413707)))
                    objInven.OpenQty2 = mGetNumBerSQL(row(mG.ax(736409507)))
                    objInven.Status = 1
                End If
                InventoriesBus.Save(objInven)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Any exception from recomputing the row is shown to the user, so a bad entry does not end the
    ''' edit session.
    ''' </summary>
    Private Sub dg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellEndEdit
        Try
            Dim cName As String = dg.Columns(e.ColumnIndex).Name
            ProcessCellEdit(cName)
        Catch ex As Exception
            mShowException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Picks its work by the lower-cased name of the edited column and works on dg.CurrentRow. The
    ''' edited cell must be on the current row, which CellEndEdit gives.
    ''' </summary>
    Private Sub ProcessCellEdit(ByVal cName As String)

        Dim n_Exchange As Double = 0
        Dim n_QtySold As Double = 0
        Dim n_Amount As Double
        Dim r As DataGridViewRow = dg.CurrentRow
        Dim productID As String
        Select Case cName.ToLower
            Case colProductID.Name.ToLower
                productID = dg.CurrentCell.Value & String.Empty
                ' The trimmed value is used only for the test. A blank ID clears the ID, name and
                ' unit cells together so the row has no partial product.
                If productID.Trim = String.Empty Then
                    dg.CurrentRow.Cells(colProductID.Name).Value = String.Empty
                    dg.CurrentRow.Cells(colProductName.Name).Value = String.Empty
                    dg.CurrentRow.Cells(colUnit.Name).Value = String.Empty
                Else
                    Dim objProduct As ProductEntity = ProductBus.GetItemByKey(productID)
                    If objProduct Is Nothing Then
                        ' An ID that is not found opens frmProductChoice. Its retProductID decides
                        ' the row, and an empty return clears the row.
                        Dim frm As New frmProductChoice(mG.ax(736425043))
                        mShowFromDialog(frm)
                        productID = frm.retProductID
                        If productID = String.Empty Then
                            dg.CurrentRow.Cells(colProductID.Name).Value = String.Empty
                            dg.CurrentRow.Cells(colProductName.Name).Value = String.Empty
                            dg.CurrentRow.Cells(colUnit.Name).Value = String.Empty
                        Else
                            objProduct = ProductBus.GetItemByKey(productID)
                            dg.CurrentRow.Cells(colProductID.Name).Value = objProduct.ID
                            dg.CurrentRow.Cells(colProductName.Name).Value = objProduct.Name
                            dg.CurrentRow.Cells(colUnit.Name).Value = objProduct.UnitID
                            'Process unit2
                            If objProduct.UnitID = objProduct.UnitID2 Then
                                r.Cells(colUnit2.Name).Value = String.Empty
                            ElseIf objProduct.UnitID <> objProduct.UnitID2 Then
                                r.Cells(colUnit2.Name).Value = objProduct.UnitID2
                                Dim qty2 As Double = mGetConvertionQuantity(objProduct.ID, String.Empty, mGetNumberDouble(r.Cells(colQuantity.Name).Value), CStr(r.Cells(colUnit.Name).Value), CStr(r.Cells(colUnit2.Name).Value), New Date(dtpYear.Value.Year, 1, 1))
                                r.Cells(colQuantity2.Name).Value = mFormatNumber(qty2, mIntDigit_Quantity)
                            End If
                        End If
                    Else
                        dg.CurrentRow.Cells(colProductID.Name).Value = objProduct.ID
                        dg.CurrentRow.Cells(colProductName.Name).Value = objProduct.Name
                        dg.CurrentRow.Cells(colUnit.Name).Value = objProduct.UnitID
                        'Process unit2
                        If objProduct.UnitID = objProduct.UnitID2 Then
                            r.Cells(colUnit2.Name).Value = String.Empty
                        ElseIf objProduct.UnitID <> objProduct.UnitID2 Then
                            r.Cells(colUnit2.Name).Value = objProduct.UnitID2
                            Dim qty2 As Double = mGetConvertionQuantity(objProduct.ID, String.Empty, mGetNumberDouble(r.Cells(colQuantity.Name).Value), CStr(r.Cells(colUnit.Name).Value), CStr(r.Cells(colUnit2.Name).Value), New Date(dtpYear.Value.Year, 1, 1))
                            r.Cells(colQuantity2.Name).Value = mFormatNumber(qty2, mIntDigit_Quantity)
                        End If
                    End If

                End If
            Case colProductName.Name.ToLower
                ' An empty name leaves the row as it is. Unlike the ID branch, this branch sets
                ' both units but does not recompute Quantity2.
                If r.Cells(cName).Value & String.Empty = String.Empty Then
                    Exit Sub
                Else
                    Dim arrProductName As New ArrayList
                    arrProductName = ProductBus.SearchByName(CStr(r.Cells(cName).Value & String.Empty))

                    ' The name matches by part, so the product taken is the only match or the first
                    ' one named exactly as typed (in any case); its ID, name and units fill the row.
                    ' No match, or several none named so, leaves the previous ID.
                    For Each objProductName As ProductEntity In arrProductName
                        If mIsProductNamed(arrProductName, objProductName, r.Cells(cName).Value) Then
                            r.Cells(colProductID.Name).Value = objProductName.ID
                            r.Cells(colProductName.Name).Value = objProductName.Name
                            r.Cells(colUnit.Name).Value = objProductName.UnitID
                            r.Cells(colUnit2.Name).Value = If(objProductName.UnitID = objProductName.UnitID2, String.Empty, objProductName.UnitID2)
                            Exit For
                        End If
                    Next

                End If
            ' The amount is price times quantity, rounded to mIntDigit_Amount places away from
            ' zero. For example, price 12.5 and quantity 3 give 37.5, and with 0 digits they give
            ' 38. Quantity2 is then recomputed.
            Case colQuantity.Name.ToLower

                n_Exchange = mGetNumberDouble(r.Cells(colQuantity.Name).Value)
                Dim n_Price As Double = mGetNumberDouble(r.Cells(colPrice.Name).Value)
                n_Amount = Math.Round(n_Price * n_Exchange, mIntDigit_Amount, MidpointRounding.AwayFromZero)
                r.Cells(colAmount.Name).Value = mFormatNumber(n_Amount, mIntDigit_Amount)

                Dim objProductEntity = ProductBus.GetItemByKey(CStr(r.Cells(colProductID.Name).Value & String.Empty))
                Dim strUnitID As String = r.Cells(colUnit.Name).Value & String.Empty
                ' The unit ID is upper-cased before it goes to the conversion. Unit2 is passed as
                ' it was entered.
                strUnitID = strUnitID.ToString.ToUpper
                Dim strUnitID2 As String = CStr(r.Cells(colUnit2.Name).Value & String.Empty)
                ' No conversion is possible without a known product and both units, so Quantity2
                ' keeps its old value.
                If objProductEntity Is Nothing Or strUnitID = String.Empty Or strUnitID2 = String.Empty Then Exit Sub

                If objProductEntity.UnitID <> objProductEntity.UnitID2 Then

                    Dim qty2 As Double
                    qty2 = mGetConvertionQuantity(objProductEntity.ID, String.Empty, n_Exchange, strUnitID, strUnitID2, New Date(dtpYear.Value.Year, 1, 1))
                    r.Cells(colQuantity2.Name).Value = mFormatNumber(qty2, mIntDigit_Quantity)

                End If

            ' The price is derived back from the amount: an amount of 100 over a quantity of 4
            ' gives a price of 25. A zero quantity avoids the division and sets the price to the
            ' same value used to reset the total label.
            Case colAmount.Name.ToLower
                n_Exchange = mGetNumberDouble(r.Cells(colQuantity.Name).Value)
                n_QtySold = mGetNumberDouble(r.Cells(colAmount.Name).Value)
                If n_Exchange <> 0 Then
                    Dim n_Price As Double = n_QtySold / n_Exchange
                    r.Cells(colPrice.Name).Value = mFormatNumber(n_Price, mIntDigit_Price)
                Else
                    r.Cells(colPrice.Name).Value = mG.ax(736420043)

                End If

            Case colPrice.Name.ToLower
                n_Exchange = mGetNumberDouble(r.Cells(colQuantity.Name).Value)
                n_QtySold = mGetNumberDouble(r.Cells(colAmount.Name).Value)
                Dim n_Price As Double = mGetNumberDouble(r.Cells(colPrice.Name).Value)
                ' The amount is computed whenever the quantity is nonzero, replacing any amount
                ' already present. A zero quantity sets the amount cell to the same value used to
                ' reset the total label.
                If n_Exchange <> 0 Then
                    ' For example, price 2.5 and quantity 4 give an amount of 10. Unlike the
                    ' quantity branch, this value is formatted but not first passed through
                    ' Math.Round.
                    n_QtySold = n_Price * n_Exchange
                    r.Cells(colAmount.Name).Value = mFormatNumber(n_QtySold, mIntDigit_Amount)
                Else
                    r.Cells(colAmount.Name).Value = mG.ax(736420043)

                End If
            Case colCode.Name.ToLower
                ' The code is upper-cased in place. It is part of the key that SaveDetail and
                ' btnDelete_Click pass to InventoriesBus.GetItemByKey.
                r.Cells(colCode.Name).Value = CStr(r.Cells(colCode.Name).Value & String.Empty).ToString.ToUpper
            Case colUnit.Name.ToLower
        End Select


    End Sub
    ''' <summary>
    ''' Reloads dtTemp for the selected store and the picked year, rebinds the grid and updates the
    ''' total. With no store selected it exits after updating dtYear, and the grid keeps its old
    ''' rows.
    ''' </summary>
    Sub FillGrid()

        dtYear = dtpYear.Value.Year
        If cboStore.SelectedValue Is Nothing Then
            Exit Sub
        End If
        m_StoreID = cboStore.SelectedValue.ToString

        dtTemp = InventoriesBus.ListByStoreID(m_StoreID, dtYear)

        ' Turning off AutoGenerateColumns means only the designer columns appear, bound to the
        ' table's fields.
        dg.AutoGenerateColumns = False
        dg.DataSource = dtTemp
        dg.Refresh()

        SumAmountInGrid(dtTemp)


    End Sub
    ''' <summary>
    ''' Empty search text falls back to a full reload. Otherwise the full store and year list is
    ''' loaded and filtered in memory with DataTable.Select. Clone copies only the schema, so dtTemp
    ''' receives just the matching rows through ImportRow. A cboSearch index other than 0 or 1
    ''' leaves dtTemp as it was and only rebinds it.
    ''' </summary>
    Sub Search()
        If txtSearch.Text.Trim = String.Empty Then
            FillGrid()
            Exit Sub
        End If
        dtYear = dtpYear.Value.Year
        m_StoreID = cboStore.SelectedValue.ToString

        Dim rowResult As DataRow
        Dim tableResult As DataTable
        ''search page with product code

        If cboSearch.SelectedIndex = 0 Then
            tableResult = InventoriesBus.ListByStoreID(m_StoreID, dtYear)
            dtTemp = tableResult.Clone
            ' Single quotes are doubled so typed text cannot end the filter's string literal. For
            ' example, O'Neil becomes O''Neil.
            For Each rowResult In tableResult.Select(mG.ax(736425024) & txtSearch.Text.Trim.Replace("'", "''") & mG.ax(736425000))
                dtTemp.ImportRow(rowResult)
            Next

        ElseIf cboSearch.SelectedIndex = 1 Then
            tableResult = InventoriesBus.ListByStoreID(m_StoreID, dtYear)
            dtTemp = tableResult.Clone
            For Each rowResult In tableResult.Select(mG.ax(736394895) & txtSearch.Text.Trim.Replace("'", "''") & mG.ax(736425000))
                dtTemp.ImportRow(rowResult)
            Next

        End If
        dg.AutoGenerateColumns = False

        dg.DataSource = dtTemp
        dg.Refresh()
        SumAmountInGrid(dtTemp)


    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Search()
    End Sub
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the search. Up moves back to the search-type combo.
            btnSearch_Click(sender, e)
        ElseIf e.KeyCode = Keys.Up Then
            cboSearch.Focus()
        End If
    End Sub
    Private Sub cboSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Sums the amount column of the given table, counting only values for which mGetNumBerSQL
    ''' gives something numeric. For example, rows of 10 and 2.5 give 12.5. The total is written to
    ''' lblSum_value, and the callers here ignore the return value.
    ''' </summary>
    Private Function SumAmountInGrid(ByVal dtbTemp As DataTable) As Double
        Dim SumAmount As Double = 0
        For Each rowTmp As DataRow In dtbTemp.Rows
            If IsNumeric(mGetNumBerSQL(rowTmp(mG.ax(736413707)))) Then
                SumAmount += CType(mGetNumBerSQL(rowTmp(mG.ax(736413707))), Double)
            End If
        Next
        lblSum_value.Text = mFormatNumber(SumAmount, mIntDigit_Amount)
        Return SumAmount


    End Function

    ''' <summary>
    ''' After confirmation, the current row's record is looked up by store, product, year and code.
    ''' A Status 1 record (created in this form) is deleted. A Status 2 record is kept but gets
    ''' Status 0 and zero opening quantity and amount. Any other status is left untouched, and the
    ''' grid is reloaded in every case.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If dg.CurrentRow Is Nothing Then Exit Sub
        If mShowMessage(mG.ax(736425201), mG.ax(736420190), mG.ax(736425535), mStrCaptionMessage) = Windows.Forms.DialogResult.Yes Then
            Dim strProductID As String = dg.CurrentRow.Cells(colProductID.Name).Value & String.Empty
            Dim obj As InventoriesEntity = InventoriesBus.GetItemByKey(m_StoreID, strProductID, dtYear, dg.CurrentRow.Cells(colCode.Name).Value & String.Empty)
            If obj.Status = 1 Then
                InventoriesBus.Delete(obj)
            ElseIf obj.Status = 2 Then
                obj.Status = 0
                obj.OpenQty = 0
                obj.OpenAmt = 0
                InventoriesBus.Save(obj)
            End If

            FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox across columns. The product ID and name columns each
    ''' attach their own suggestion list, and every other column must turn suggestions off, or the
    ''' last list would carry over.
    ''' </summary>
    Private Sub dg_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dg.EditingControlShowing

        Dim sCurrentCol As String
        sCurrentCol = dg.Columns(dg.CurrentCell.ColumnIndex).Name
        If sCurrentCol.Equals(colProductID.Name) = True Then
            ' get the cell is being edited
            Dim txt As TextBox = TryCast(e.Control, TextBox)

            If txt IsNot Nothing Then

                txt.AutoCompleteMode = AutoCompleteMode.Suggest

                ' use a custom source...
                txt.AutoCompleteSource = AutoCompleteSource.CustomSource

                txt.AutoCompleteCustomSource = DataCollection

            End If
        ElseIf sCurrentCol.Equals(colProductName.Name) = True Then
            ' get the cell is being edited
            Dim txt As TextBox = TryCast(e.Control, TextBox)

            If txt IsNot Nothing Then

                txt.AutoCompleteMode = AutoCompleteMode.Suggest

                ' use a custom source...
                txt.AutoCompleteSource = AutoCompleteSource.CustomSource

                txt.AutoCompleteCustomSource = DataCollectionByName

            End If
        Else
            ' get the cell is being edited
            Dim txt As TextBox = TryCast(e.Control, TextBox)

            If txt IsNot Nothing Then
                ' disable Auto-Complete
                txt.AutoCompleteMode = AutoCompleteMode.None

            End If

        End If
    End Sub

    Private Sub dg_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dg.Paint
        Try
            ' Repaints a merged header over columns 7 and 8 on every paint, with a caption chosen
            ' by language. A failure is shown rather than thrown from the paint handler.
            mMergeHeader(dg, sender, e, 7, 8, CStr(mGetStringByLang(mG.ax(736425096), mG.ax(736425853))), mBackColorString, mColorString, True)
        Catch ex As Exception
            mShowException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each shortcut checks the state and the button's Enabled flag, so shortcuts follow the same
    ''' rules as the buttons.
    ''' </summary>
    Private Sub mnuShortKey_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Add.Click
        If mSta = mG.ax(736423642) And btnAdd.Enabled Then
            btnAdd_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Edit.Click
        If mSta = mG.ax(736423642) And btnEdit.Enabled Then
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Delete.Click

        If mSta = mG.ax(736423642) And btnDelete.Enabled Then
            btnDelete_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Print.Click
        If mSta = mG.ax(736423642) And btnPrint.Enabled Then
            btnPrint_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Save.Click
        ' Save is offered only outside the list state. Moving focus off the grid first lets an
        ' open cell edit end before SaveDetail reads dtTemp.
        If Not mSta = mG.ax(736423642) And btnEdit.Enabled Then
            btnEdit.Focus()
            btnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub mnuShortKey_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Cancel.Click
        ' Cancel applies only outside the list state, and Exit only inside it. Both go to
        ' btnExit_Click, which branches on mSta.
        If Not mSta = mG.ax(736423642) And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If

    End Sub

    Private Sub mnuShortKey_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShortKey_Exit.Click
        If mSta = mG.ax(736423642) And btnExit.Enabled Then
            btnExit_Click(sender, e)
        End If

    End Sub

    Private Sub dtpYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpYear.ValueChanged
        ' SetStatForm enables the year picker only in the list state, as it does the store combo.
        ' Changing it clears the search text and replaces dtTemp.
        cboStore_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Fills the ID collection and the name collection in parallel, one entry of each per product
    ''' returned by ProductBus.GetListArr.
    ''' </summary>
    Public Sub addItems(ByVal col As AutoCompleteStringCollection, ByVal col2 As AutoCompleteStringCollection)
        Dim arrTmp As New ArrayList
        arrTmp = ProductBus.GetListArr()
        For Each objProduct As ProductEntity In arrTmp
            col.Add(objProduct.ID)
            col2.Add(objProduct.Name)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the temp import table's contents with a chosen spreadsheet and then merges them
    ''' through InventoriesBus.TempToInventories. The temp table is emptied first, so only this
    ''' file's rows are merged. Every Exit Sub inside the Try still passes through Finally, so the
    ''' waiting form is hidden on each path.
    ''' </summary>
    Private Sub ImportExcel()
        Try


            Dim openFile As New OpenFileDialog
            openFile.Title = mG.ax(736425838)
            openFile.Filter = mG.ax(736425814)
            openFile.DefaultExt = mG.ax(736425760)
            openFile.FilterIndex = 1
            openFile.FileName = String.Empty

            If openFile.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If

            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            Dim xmlFile As String = openFile.FileName
            If xmlFile = String.Empty Then Exit Sub
            If Not System.IO.File.Exists(xmlFile) Then Exit Sub

            InventoriesBus.DeleteInventoriesTemp()
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()
            xmlFile = openFile.FileName
            If xmlFile = String.Empty Then Exit Sub
            If Not System.IO.File.Exists(xmlFile) Then Exit Sub

            ' Copies the first 9 source columns, matched to the destination by position.
            Me.CopyTable(xmlFile, mG.ax(736393577), 9)
            InventoriesBus.TempToInventories()

            mShowMessage(String.Empty, String.Empty, mG.ax(736425576), mStrCaptionMessage)
        Catch ex As Exception
            mShowException(ex)
            Exit Sub
        Finally
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()

        End Try

    End Sub
    ''' <summary>
    ''' FillGrid runs after the import so the grid shows the merged balances. ImportExcel's own
    ''' Finally has already hidden the waiting form by then.
    ''' </summary>
    Private Sub btnImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click

        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            ImportExcel()
            FillGrid()
        Catch ex As Exception
            mShowException(ex)
            Exit Sub
        Finally
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()

        End Try

    End Sub
    ''' <summary>
    ''' Exports the selected store and year into a timestamped copy of the report template. It opens
    ''' that copy through Excel automation, sets three columns' number format, writes all values in
    ''' one range assignment, saves, quits Excel, releases the COM objects and opens the file with
    ''' its default program.
    ''' </summary>
    Private Sub ExportInvent()
        Dim xlApp As New Excel.ApplicationClass
        Dim xlBook As Excel.Workbook = Nothing
        Dim xlSheet As Excel.Worksheet
        Dim colNum As Integer
        Dim strcolName As String
        Dim strCellRange As String
        Dim arrValues(,) As Object
        Dim index1 As Integer
        Dim strDataDir As String
        Dim strTempFile As String
        Dim bSysInfoSet As Boolean = False

        Try
            Dim stor As String = cboStore.SelectedValue & String.Empty
            Dim dtYear As Date = dtpYear.Value
            Dim dataTable As DataTable = InventoriesBus.ListForExportExcel(stor, dtYear.Year)

            strDataDir = mStrReportFolder & mG.ax(736393567)
            strTempFile = mTempFolder & mG.ax(736393535) & Now.Year.ToString & Now.Month.ToString & Now.Day.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Millisecond.ToString & mG.ax(736403997)

            Dim dtbInfo As DataTable = ReportBus.TableRpt_CompanyInfo(Now.Date, Now.Date, Now.Date)

            ' Without the template, Excel is quit and released here before the message is shown
            ' and the method exits.
            If Not System.IO.File.Exists(strDataDir) Then xlApp.Quit() : mReleaseComObject(xlApp)
            If System.IO.File.Exists(strDataDir) Then System.IO.File.Copy(strDataDir, strTempFile) Else mShowMessage(String.Empty, String.Empty, mG.ax(736403976), mStrCaptionMessage) : Exit Sub

            mSetSystemInfo_E()
            ' The flag records that mSetSystemInfo_E ran, so the Catch calls mSetSystemInfo_V only
            ' in that case.
            bSysInfoSet = True
            xlBook = xlApp.Workbooks.Open(strTempFile)
            xlSheet = xlBook.ActiveSheet
            Dim str As String = String.Empty

            xlApp.Columns(mG.ax(736393507)).NumberFormat = mG.ax(736393486)
            xlApp.Columns(mG.ax(736393478)).NumberFormat = mG.ax(736393486)
            xlApp.Columns(mG.ax(736393726)).NumberFormat = mG.ax(736393486)

            ' VB array bounds are inclusive, so the array has Rows.Count + 1 rows and the last one
            ' stays empty. For example, 3 data rows and 5 columns give bounds (3, 4).
            ReDim arrValues(dataTable.Rows.Count, dataTable.Columns.Count - 1)
            For index1 = 0 To dataTable.Columns.Count - 1
                For index2 As Integer = 0 To dataTable.Rows.Count - 1
                    arrValues(index2, index1) = dataTable.Rows(index2).ItemArray(index1)
                Next
            Next

            strcolName = String.Empty
            strcolName = mExcelColName(dataTable.Columns.Count)
            ' The range passed in ends at row Rows.Count + 1, using the column count given to
            ' mExcelColName.
            strCellRange = String.Format(mG.ax(736404175), strcolName, dataTable.Rows.Count + 1)

            ' A single Value2 assignment of the whole array writes every cell in one COM call
            ' instead of one call per cell.
            xlSheet.Range(strCellRange).Value2 = arrValues
            xlSheet = Nothing
            xlBook.Save()
            xlBook.Close(False)
            mReleaseComObject(xlBook)
            xlBook = Nothing
            xlApp.Quit()
            mReleaseComObject(xlApp)
            ' Waiting for finalizers and collecting after releasing the COM references lets
            ' Excel's objects be freed before the file is opened again.
            System.GC.WaitForPendingFinalizers()
            System.GC.Collect()
            System.Windows.Forms.Application.DoEvents()
            System.Diagnostics.Process.Start(strTempFile)


            ' On success the formats are put back here; the error path puts them back in the Catch.
            mSetSystemInfo_V()
        Catch ex As Exception
            ' On failure the workbook is closed without saving, if it was opened, and Excel is
            ' quit and released.
            If xlBook IsNot Nothing Then xlBook.Close(False) : mReleaseComObject(xlBook)
            xlApp.Quit()
            If bSysInfoSet Then mSetSystemInfo_V()
            mReleaseComObject(xlApp)
            mShowException(ex)
        End Try

    End Sub
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            Application.DoEvents()

            ExportInvent()
        Catch ex As Exception
            mShowException(ex)
            Exit Sub
        Finally
            If Not mFrmWaiting Is Nothing Then mFrmWaiting.Hide()

        End Try


    End Sub
    ''' <summary>
    ''' Streams every row that the mG.ax query reads from the file over OleDb straight into
    ''' tableName in the application database using SqlBulkCopy, with no in-memory table. The first
    ''' fieldCount columns map by position. The connection string is chosen by file extension, so
    ''' filePath must contain the separator string; otherwise LastIndexOf gives -1 and Substring
    ''' throws.
    ''' </summary>
    Public Sub CopyTable(ByVal filePath As String, ByVal tableName As String, ByVal fieldCount As Integer)

        Dim sql As String = mG.ax(736410941)
        Dim strTmp As String
        If filePath.Substring(filePath.LastIndexOf(mG.ax(736422183))).ToLower = mG.ax(736410907) Then
            strTmp = mG.ax(736410903) & filePath & mG.ax(736411100)
        Else
            strTmp = mG.ax(736411045) & filePath & mG.ax(736410729)
        End If

        ' The Using blocks dispose the bulk copy, then the reader, then the connection, whether
        ' WriteToServer succeeds or throws.
        Using cn As New OleDbConnection(strTmp)
            Dim cmd As New OleDbCommand(sql, cn)
            cn.Open()
            ' khởi tạo mot data reader va chay command
            Using dr As Data.Common.DbDataReader = cmd.ExecuteReader
                Dim connectionString As String = DataAccessTier.BaseData.strConnect

                Using s As New SqlClient.SqlBulkCopy(connectionString)
                    ' ghi du liệu 
                    Dim i As Integer
                    For i = 0 To fieldCount - 1
                        s.ColumnMappings.Add(i, i)


                    Next

                    s.DestinationTableName = tableName
                    s.WriteToServer(dr)
                End Using
            End Using
        End Using


    End Sub

End Class
