Imports System.IO
Imports SMmodule.SMmodule

''' <summary>
''' The master-data lists through their forms, opened as Command opens them (inside an MDI main
''' window, behind Session.LogIn): add a row with the form's boxes and its Save button, find it
''' listed when the form opens again, edit it, search it, delete it. Keys of their own (T15...).
''' </summary>
<TestFixture>
Public Class FormsListsTests
    Private main As Form

    <OneTimeSetUp>
    Public Sub LogIn()
        Call New DbSetup().PointAtTestDatabase()
        DataAccessTier.BaseData.con = Nothing
        Session.LogIn()
        main = New Form With {.IsMdiContainer = True}
        main.Show()
    End Sub

    <OneTimeTearDown>
    Public Sub CloseMain()
        main.Close()
    End Sub

    ''' <summary>As Command opens it: New X(mItemID) (mItemID = the menu item's code), inside the main window.</summary>
    Private Function Open(ByVal formName As String) As Form
        Dim frm As Form = CType(Activator.CreateInstance(GetType(PresentationTier.frmAreaList).Assembly.GetType("PresentationTier." & formName), mItemID), Form)
        frm.MdiParent = main
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' As a mouse click: the button takes the focus (the box left is validated), then clicks; the
    ''' messages it shows are answered Yes. Gives their texts.
    ''' </summary>
    Private Shared Function Click(ByVal frm As Form, ByVal name As String) As List(Of String)
        Return Answering(DialogResult.Yes, Sub()
                                               Ctl(Of Button)(frm, name).Focus()
                                               Application.DoEvents()
                                               Ctl(Of Button)(frm, name).PerformClick()
                                               Application.DoEvents()
                                           End Sub)
    End Function

    ''' <summary>Runs action, answering every message box it shows with answer; gives their texts.</summary>
    Private Shared Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If box.GetType().Name <> "MessageBoxForm" Then Continue For
                                       shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                                       box.DialogResult = answer
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return shown
    End Function

    ''' <summary>Add, the code and the name typed, Save: gives the texts of the messages shown.</summary>
    Private Shared Function AddRow(ByVal frm As Form, ByVal id As String, ByVal name As String) As List(Of String)
        Click(frm, "btnAdd")
        Ctl(Of TextBox)(frm, "txtID").Text = id
        Ctl(Of TextBox)(frm, "txtName").Text = name
        Return Click(frm, "btnEdit")
    End Function

    ''' <summary>The list view's rows as "ID|Name".</summary>
    Private Shared Function Rows(ByVal frm As Form) As List(Of String)
        Return FindList(frm).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(0).Text & "|" & i.SubItems(1).Text).ToList()
    End Function

    Private Shared Function FindList(ByVal ctl As Control) As ListView
        For Each c As Control In ctl.Controls
            If TypeOf c Is ListView Then Return CType(c, ListView)
            Dim inner As ListView = FindList(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Private Shared Sub SelectRow(ByVal frm As Form, ByVal id As String)
        Dim row As ListViewItem = FindList(frm).Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(0).Text = id)
        row.Focused = True
        row.Selected = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Add (Add, the boxes, Save), listed again when the form opens anew, edit (Edit, the name,
    ''' Save), search by code (the search box's first kind), delete (answered Yes).
    ''' </summary>
    <TestCase("frmAreaList", "0201")>
    <TestCase("frmBankList", "0214")>
    <TestCase("frmBranchList", "0202")>
    <TestCase("frmCategoriesList", "0205")>
    <TestCase("frmContractorList", "0211")>
    <TestCase("frmCustomerList", "0210")>
    <TestCase("frmEmployeeList", "0213")>
    <TestCase("frmExpenseList", "0215")>
    <TestCase("frmProcessingType", "0207")>
    <TestCase("frmStoreList", "0203")>
    <TestCase("frmUnitList", "0204")>
    <TestCase("frmVendorList", "0212")>
    Public Sub List_AddReopenEditSearchDelete(ByVal formName As String, ByVal menuItem As String)
        mItemID = menuItem
        Dim id As String = "T15" & formName.Substring(3, 4).ToUpper()
        Dim frm As Form = Open(formName)
        CollectionAssert.IsEmpty(AddRow(frm, id, "Tên một"))
        frm.Close()

        frm = Open(formName)
        CollectionAssert.Contains(Rows(frm), id & "|Tên một")
        SelectRow(frm, id)
        Click(frm, "btnEdit")
        Ctl(Of TextBox)(frm, "txtName").Text = "Tên hai"
        Click(frm, "btnEdit")
        CollectionAssert.Contains(Rows(frm), id & "|Tên hai")

        If frm.Controls.Find("btnSearch", True).Length > 0 Then
            Ctl(Of ComboBox)(frm, "cboSearch").SelectedIndex = 0
            Ctl(Of TextBox)(frm, "txtSearch").Text = id
            Click(frm, "btnSearch")
            CollectionAssert.AreEqual({id & "|Tên hai"}, Rows(frm))
        End If

        SelectRow(frm, id)
        Assert.AreEqual(1, Click(frm, "btnDelete").Count)
        frm.Close()
        frm = Open(formName)
        Assert.IsFalse(Rows(frm).Any(Function(r) r.StartsWith(id & "|")))
        frm.Close()
    End Sub

    ''' <summary>
    ''' A row just added (with another row listed before it) is the row that Edit, then Delete,
    ''' act on in the list.
    ''' </summary>
    <TestCase("frmAreaList", "0201")>
    <TestCase("frmBranchList", "0202")>
    Public Sub List_AddedRowIsTheOneEditedAndDeleted(ByVal formName As String, ByVal menuItem As String)
        mItemID = menuItem
        Dim id As String = "T16" & formName.Substring(3, 4).ToUpper()
        Dim frm As Form = Open(formName)
        AddRow(frm, id & "A", "Tên một")
        frm.Close()

        frm = Open(formName)
        Dim before As List(Of String) = Rows(frm)
        AddRow(frm, id, "Tên một")
        Click(frm, "btnEdit")
        Ctl(Of TextBox)(frm, "txtName").Text = "Tên hai"
        Click(frm, "btnEdit")
        CollectionAssert.AreEqual(before.Concat({id & "|Tên hai"}), Rows(frm))
        Assert.AreEqual(1, Click(frm, "btnDelete").Count)
        CollectionAssert.AreEqual(before, Rows(frm))
        frm.Close()
    End Sub

    ''' <summary>
    ''' A row added while another was shown, then its Edit cancelled: the form shows the new row
    ''' again, and Delete deletes it, not the row shown before the Add.
    ''' </summary>
    <TestCase("frmCategoriesList", "0205")>
    <TestCase("frmContractorList", "0211")>
    <TestCase("frmCustomerList", "0210")>
    <TestCase("frmEmployeeList", "0213")>
    <TestCase("frmVendorList", "0212")>
    Public Sub List_AddedRowCancelledThenDeleted(ByVal formName As String, ByVal menuItem As String)
        mItemID = menuItem
        Dim shown As String = "T16" & formName.Substring(3, 4).ToUpper() & "A"
        Dim added As String = "T16" & formName.Substring(3, 4).ToUpper() & "B"
        Dim frm As Form = Open(formName)
        CollectionAssert.IsEmpty(AddRow(frm, shown, "Trước"))
        frm.Close()

        frm = Open(formName)
        SelectRow(frm, shown)
        CollectionAssert.IsEmpty(AddRow(frm, added, "Mới"))
        Click(frm, "btnEdit")
        Click(frm, "btnExit")
        Assert.AreEqual(added, Ctl(Of TextBox)(frm, "txtID").Text)
        Assert.AreEqual(1, Click(frm, "btnDelete").Count)
        frm.Close()
        frm = Open(formName)
        CollectionAssert.Contains(Rows(frm), shown & "|Trước")
        Assert.IsFalse(Rows(frm).Any(Function(r) r.StartsWith(added & "|")))
        frm.Close()
    End Sub

    ''' <summary>frmStoreList: a store added and saved, then deleted, leaves the list without it and with the store shown before.</summary>
    <Test>
    Public Sub StoreList_DeleteAfterAddRemovesTheAddedRow()
        BussinessTier.StoreBus.AddNew(New EntityTier.StoreEntity With {.ID = "T15SA", .Name = "Kho A", .Sign = "T15SA"})
        mItemID = "0203"
        Dim frm As Form = Open("frmStoreList")
        SelectRow(frm, "T15SA")
        CollectionAssert.IsEmpty(AddRow(frm, "T15SB", "Kho B"))
        Assert.AreEqual(1, Click(frm, "btnDelete").Count)
        Dim listed As List(Of String) = Rows(frm)
        frm.Close()
        CollectionAssert.Contains(listed, "T15SA|Kho A")
        Assert.IsFalse(listed.Any(Function(r) r.StartsWith("T15SB|")))
    End Sub

    ''' <summary>frmVendorList: a vendor saved with two of three stores ticked is linked to those two.</summary>
    <Test>
    Public Sub VendorList_LinksTheVendorToTheStoresTicked()
        For Each store As String In {"T15S1", "T15S2"}
            BussinessTier.StoreBus.AddNew(New EntityTier.StoreEntity With {.ID = store, .Name = "Kho " & store, .Sign = store})
        Next
        mItemID = "0212"
        Dim frm As Form = Open("frmVendorList")
        Click(frm, "btnAdd")
        Ctl(Of TextBox)(frm, "txtID").Text = "T15VS"
        Ctl(Of TextBox)(frm, "txtName").Text = "Nhà cung cấp hai kho"
        Dim stores As DataGridViewRow() = Ctl(Of DataGridView)(frm, "dgStore").Rows.Cast(Of DataGridViewRow).ToArray()
        stores.Single(Function(r) CStr(r.Cells("colStoreID").Value) = "T15S1").Cells("colSelect").Value = False
        Dim ticked As String() = stores.Select(Function(r) CStr(r.Cells("colStoreID").Value)).Where(Function(s) s <> "T15S1").ToArray()
        CollectionAssert.IsEmpty(Click(frm, "btnEdit"))
        frm.Close()
        CollectionAssert.AreEquivalent(ticked, BussinessTier.Vendor_StoreBus.ListByVendorID("T15VS").Cast(Of EntityTier.Vendor_StoreEntity).Select(Function(s) s.StoreID))
    End Sub

    ''' <summary>A vendor, customer or employee shown, edited and saved keeps its note.</summary>
    <TestCase("frmVendorList", "0212")>
    <TestCase("frmCustomerList", "0210")>
    <TestCase("frmEmployeeList", "0213")>
    Public Sub List_EditKeepsTheNote(ByVal formName As String, ByVal menuItem As String)
        Dim id As String = "T15N" & formName.Substring(3, 4).ToUpper()
        Dim note As Func(Of String)
        Select Case formName
            Case "frmVendorList"
                BussinessTier.VendorBus.AddNew(New EntityTier.VendorEntity With {.ID = id, .Name = "Tên", .Note = "Giao buổi sáng"})
                note = Function() BussinessTier.VendorBus.GetItemByKey(id).Note
            Case "frmCustomerList"
                BussinessTier.CustomerBus.AddNew(New EntityTier.CustomerEntity With {.ID = id, .Name = "Tên", .Note = "Giao buổi sáng"})
                note = Function() BussinessTier.CustomerBus.GetItemByKey(id).Note
            Case Else
                BussinessTier.EmployeeBus.AddNew(New EntityTier.EmployeeEntity With {.ID = id, .Name = "Tên", .Note = "Giao buổi sáng"})
                note = Function() BussinessTier.EmployeeBus.GetItemByKey(id).Note
        End Select
        mItemID = menuItem
        Dim frm As Form = Open(formName)
        SelectRow(frm, id)
        Click(frm, "btnEdit")
        Ctl(Of TextBox)(frm, "txtName").Text = "Tên mới"
        CollectionAssert.IsEmpty(Click(frm, "btnEdit"))
        frm.Close()
        Assert.AreEqual("Giao buổi sáng", note())
    End Sub

    ''' <summary>frmIncomeList: its modes rest on hidden strings, so a row added through IncomeBus is listed, searched and deleted.</summary>
    <Test>
    Public Sub IncomeList_ListsSearchesDeletes()
        mItemID = "0216"
        BussinessTier.IncomeBus.AddNew(New EntityTier.IncomeEntity With {.ID = "T15INCO", .Name = "Thu khác"})
        Dim frm As Form = Open("frmIncomeList")
        CollectionAssert.Contains(Rows(frm), "T15INCO|Thu khác")
        Ctl(Of ComboBox)(frm, "cboSearch").SelectedIndex = 1
        Ctl(Of TextBox)(frm, "txtSearch").Text = "khác"
        Click(frm, "btnSearch")
        CollectionAssert.AreEqual({"T15INCO|Thu khác"}, Rows(frm))
        SelectRow(frm, "T15INCO")
        Assert.AreEqual(1, Click(frm, "btnDelete").Count)
        frm.Close()
        Assert.IsNull(BussinessTier.IncomeBus.GetItemByKey("T15INCO"))
    End Sub

    ''' <summary>frmIncomeList: Delete after a search that found nothing does nothing (no row to remove).</summary>
    <Test>
    Public Sub IncomeList_DeleteOnAnEmptySearchDoesNothing()
        mItemID = "0216"
        BussinessTier.IncomeBus.AddNew(New EntityTier.IncomeEntity With {.ID = "T15INC2", .Name = "Thu hai"})
        Dim frm As Form = Open("frmIncomeList")
        Ctl(Of ComboBox)(frm, "cboSearch").SelectedIndex = 1
        Ctl(Of TextBox)(frm, "txtSearch").Text = "không có"
        Click(frm, "btnSearch")
        CollectionAssert.IsEmpty(Rows(frm))
        Assert.DoesNotThrow(Sub() Click(frm, "btnDelete"))
        frm.Close()
        Assert.IsNotNull(BussinessTier.IncomeBus.GetItemByKey("T15INC2"))
    End Sub

    ''' <summary>
    ''' frmCloseDateList: a closing date added, listed (dd/MM/yyyy) when the form opens again; the row
    ''' selected loads its date, so its "closed" changed and its deletion hit that row, not its neighbour.
    ''' </summary>
    <Test>
    Public Sub CloseDateList_AddReopenEditDelete()
        mItemID = "0217"
        BussinessTier.CloseDateBus.AddNew(New EntityTier.CloseDateEntity With {.Date = New Date(2031, 11, 30), .IsClosed = True})
        Dim frm As Form = Open("frmCloseDateList")
        Click(frm, "btnAdd")
        Ctl(Of DateTimePicker)(frm, "dtpDate").Value = New Date(2031, 12, 31)
        Ctl(Of CheckBox)(frm, "chkIsClosed").Checked = True
        CollectionAssert.IsEmpty(Click(frm, "btnEdit"))
        frm.Close()
        frm = Open("frmCloseDateList")
        CollectionAssert.Contains(Rows(frm), "31/12/2031|Có")
        SelectRow(frm, "31/12/2031")
        Assert.AreEqual(New Date(2031, 12, 31), Ctl(Of DateTimePicker)(frm, "dtpDate").Value.Date)
        Click(frm, "btnEdit")
        Ctl(Of CheckBox)(frm, "chkIsClosed").Checked = False
        Click(frm, "btnEdit")
        Assert.IsFalse(BussinessTier.CloseDateBus.GetItemByKey(New Date(2031, 12, 31)).IsClosed)
        Assert.AreEqual(1, Click(frm, "btnDelete").Count)
        frm.Close()
        Assert.IsNull(BussinessTier.CloseDateBus.GetItemByKey(New Date(2031, 12, 31)))
        Assert.IsTrue(BussinessTier.CloseDateBus.GetItemByKey(New Date(2031, 11, 30)).IsClosed)
    End Sub

    ''' <summary>
    ''' frmCloseDateList: a date added while another row was selected is the row its Edit refreshes,
    ''' its cancelled Edit shows again and Delete removes; the row selected before stays.
    ''' </summary>
    <Test>
    Public Sub CloseDateList_AddedDateEditedAndDeleted()
        mItemID = "0217"
        BussinessTier.CloseDateBus.AddNew(New EntityTier.CloseDateEntity With {.Date = New Date(2031, 10, 31), .IsClosed = True})
        Dim frm As Form = Open("frmCloseDateList")
        SelectRow(frm, "31/10/2031")
        Click(frm, "btnAdd")
        Ctl(Of DateTimePicker)(frm, "dtpDate").Value = New Date(2032, 1, 31)
        Ctl(Of CheckBox)(frm, "chkIsClosed").Checked = True
        CollectionAssert.IsEmpty(Click(frm, "btnEdit"))
        Click(frm, "btnEdit")
        Ctl(Of CheckBox)(frm, "chkIsClosed").Checked = False
        Click(frm, "btnEdit")
        CollectionAssert.IsSupersetOf(Rows(frm), {"31/10/2031|Có", "31/01/2032|Không"})
        Click(frm, "btnEdit")
        Click(frm, "btnExit")
        Assert.AreEqual(New Date(2032, 1, 31), Ctl(Of DateTimePicker)(frm, "dtpDate").Value.Date)
        Assert.AreEqual(1, Click(frm, "btnDelete").Count)
        CollectionAssert.Contains(Rows(frm), "31/10/2031|Có")
        Assert.IsFalse(Rows(frm).Any(Function(r) r.StartsWith("31/01/2032|")))
        frm.Close()
        Assert.IsNull(BussinessTier.CloseDateBus.GetItemByKey(New Date(2032, 1, 31)))
        Assert.IsTrue(BussinessTier.CloseDateBus.GetItemByKey(New Date(2031, 10, 31)).IsClosed)
    End Sub

    ''' <summary>frmLogo: a picture saved in edit mode is shown when the form opens again.</summary>
    <Test>
    Public Sub Logo_SavedPictureShownAgain()
        mItemID = "0108"
        Dim frm As Form = Open("frmLogo")
        Click(frm, "btnEdit")
        Ctl(Of PictureBox)(frm, "picTopLogo").Image = New Bitmap(4, 3)
        Click(frm, "btnEdit")
        frm.Close()
        frm = Open("frmLogo")
        Assert.AreEqual(4, Ctl(Of PictureBox)(frm, "picTopLogo").Image.Width)
        frm.Close()
    End Sub

    ''' <summary>frmLogo: Edit then Cancel (the exit button) shows the saved picture again.</summary>
    <Test>
    Public Sub Logo_CancelShowsTheSavedPictureAgain()
        mItemID = "0108"
        Dim frm As Form = Open("frmLogo")
        Click(frm, "btnEdit")
        Ctl(Of PictureBox)(frm, "picTopLogo").Image = New Bitmap(5, 3)
        Click(frm, "btnEdit")
        Click(frm, "btnEdit")
        Click(frm, "btnExit")
        Dim shown As Image = Ctl(Of PictureBox)(frm, "picTopLogo").Image
        frm.Close()
        Assert.IsNotNull(shown)
        Assert.AreEqual(5, shown.Width)
    End Sub

    ''' <summary>frmConfig: a value edited in the grid and saved is there when the form opens again.</summary>
    <Test>
    Public Sub Config_EditedValueShownAgain()
        mItemID = "0103"
        Dim frm As Form = Open("frmConfig")
        Click(frm, "btnEdit")
        Dim dg As DataGridView = Ctl(Of DataGridView)(frm, "dg")
        Dim fax As DataGridViewRow = dg.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, DataRowView)("Name").ToString() = "Fax")
        fax.Cells("colValue").Value = "028 1234"
        Assert.AreEqual(1, Click(frm, "btnEdit").Count)
        frm.Close()
        frm = Open("frmConfig")
        dg = Ctl(Of DataGridView)(frm, "dg")
        Assert.IsTrue(dg.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("colValue").Value & "" = "028 1234"))
        frm.Close()
    End Sub

    ''' <summary>frmSalePriceByCategories: the price typed for a group is saved on the group's products.</summary>
    <Test>
    Public Sub SalePriceByCategories_SetsTheGroupsProductsPrice()
        mItemID = "0208"
        BussinessTier.CategoriesBus.AddNew(New EntityTier.CategoriesEntity With {.ID = "T15G", .Name = "Nhóm", .UnitID = "KG"})
        BussinessTier.ProductBus.AddNew(New EntityTier.ProductEntity With {.ID = "T15P", .Name = "Hàng", .CategoryID = "T15G", .UnitID = "KG"})
        Dim frm As Form = Open("frmSalePriceByCategories")
        Click(frm, "btnEdit")
        Ctl(Of DataGridView)(frm, "dgDetail").Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("colCategoryID").Value & "" = "T15G").Cells("colEditValue1").Value = "1500"
        Click(frm, "btnEdit")
        frm.Close()
        Assert.AreEqual(1500, BussinessTier.ProductBus.GetItemByKey("T15P").SalePrice)
    End Sub
    ''' <summary>
    ''' frmInventories: a new price typed on a line that has a quantity and an amount works the amount
    ''' out again (price × quantity). The store combo's members are hidden strings: the list shows no
    ''' rows, and picking mStoreID in it stops the Load (so mStoreID is left empty); the line is typed
    ''' in the add state, where the year picker is off (a new year would load the grid again).
    ''' </summary>
    <Test>
    Public Sub Inventories_NewPriceWorksTheAmountOutAgain()
        BussinessTier.ProductBus.AddNew(New EntityTier.ProductEntity With {.ID = "T15INV", .Name = "Hàng tồn", .UnitID = "KG", .UnitID2 = "KG"})
        mItemID = "0501"
        Dim store = mStoreID
        mStoreID = String.Empty
        Dim frm As Form = Open("frmInventories")
        mStoreID = store
        Click(frm, "btnAdd")
        Dim dg As DataGridView = Ctl(Of DataGridView)(frm, "dg")
        For Each cell In {"colProductID=T15INV", "colQuantity=4", "colAmount=40", "colPrice=12"}
            dg.CurrentCell = dg.Rows(0).Cells(cell.Split("="c)(0))
            dg.BeginEdit(False)
            dg.EditingControl.Text = cell.Split("="c)(1)
            dg.EndEdit()
        Next
        Assert.AreEqual(48, mGetNumberDouble(dg.Rows(0).Cells("colAmount").Value))
        Assert.IsFalse(Ctl(Of DateTimePicker)(frm, "dtpYear").Enabled)
        Click(frm, "btnExit")
        frm.Close()
    End Sub
    ''' <summary>
    ''' frmInventories: a product name typed that is part of another product's name too takes the
    ''' product named so, with its ID and unit (opened as Inventories_NewPriceWorksTheAmountOutAgain).
    ''' </summary>
    <Test>
    Public Sub Inventories_TypedNameTakesTheProductNamedSo()
        BussinessTier.ProductBus.AddNew(New EntityTier.ProductEntity With {.ID = "T15NM1", .Name = "T15 bolt", .UnitID = "KG", .UnitID2 = "KG"})
        BussinessTier.ProductBus.AddNew(New EntityTier.ProductEntity With {.ID = "T15NM2", .Name = "T15 bolt long", .UnitID = "BOX", .UnitID2 = "BOX"})
        mItemID = "0501"
        Dim store = mStoreID
        mStoreID = String.Empty
        Dim frm As Form = Open("frmInventories")
        mStoreID = store
        Click(frm, "btnAdd")
        Dim dg As DataGridView = Ctl(Of DataGridView)(frm, "dg")
        dg.CurrentCell = dg.Rows(0).Cells("colProductName")
        dg.BeginEdit(False)
        dg.EditingControl.Text = "t15 BOLT"
        dg.EndEdit()
        Assert.AreEqual({"T15NM1", "T15 bolt", "KG"}, {"colProductID", "colProductName", "colUnit"}.Select(Function(c) dg.Rows(0).Cells(c).Value & "").ToArray())
        Click(frm, "btnExit")
        frm.Close()
    End Sub
    ''' <summary>The pickers (as the voucher and report forms open them, with their one-choice flag) list the rows and hand back the chosen one.</summary>
    <TestCase("frmCategoriesChoice", "2", "retCategoriesID")>
    <TestCase("frmContractorChoice", "getcontractorinfo", "retContractorID")>
    <TestCase("frmExpenseChoice", "single", "retExpenseID")>
    <TestCase("frmIncomeChoice", "1004", "retIncomeID")>
    <TestCase("frmUnitChoice", "single", "retUnitID")>
    Public Sub Picker_ListsAndReturnsTheChosenRow(ByVal formName As String, ByVal flag As String, ByVal result As String)
        Select Case formName
            Case "frmCategoriesChoice" : BussinessTier.CategoriesBus.AddNew(New EntityTier.CategoriesEntity With {.ID = "T15PICK", .Name = "n"})
            Case "frmContractorChoice" : BussinessTier.ContractorBus.AddNew(New EntityTier.ContractorEntity With {.ID = "T15PICK", .Name = "n"})
            Case "frmExpenseChoice" : BussinessTier.ExpenseBus.AddNew(New EntityTier.ExpenseEntity With {.ID = "T15PICK", .Name = "n"})
            Case "frmIncomeChoice" : BussinessTier.IncomeBus.AddNew(New EntityTier.IncomeEntity With {.ID = "T15PICK", .Name = "n"})
            Case "frmUnitChoice" : BussinessTier.UnitBus.AddNew(New EntityTier.UnitEntity With {.ID = "T15PICK", .Name = "n"})
        End Select
        Dim type As Type = GetType(PresentationTier.frmAreaList).Assembly.GetType("PresentationTier." & formName)
        Dim frm As Form = CType(Activator.CreateInstance(type, flag), Form)
        frm.Show()
        Application.DoEvents()
        SelectRow(frm, "T15PICK")
        Click(frm, "btnAccept")
        Assert.AreEqual("T15PICK", type.GetField(result).GetValue(frm))
    End Sub
    ''' <summary>
    ''' The customer and vendor lists' Excel exports: each copies its template, shipped in Reports beside
    ''' the program, into Temp and writes the list there below the template's header row.
    ''' </summary>
    <Test>
    Public Sub CustomerAndVendorLists_ExportIntoWorkbooksInTemp()
        BussinessTier.CustomerBus.AddNew(New EntityTier.CustomerEntity With {.ID = "T15XLC", .Name = "Khách hàng Excel", .Tel = "0808"})
        BussinessTier.VendorBus.AddNew(New EntityTier.VendorEntity With {.ID = "T15XL", .Name = "Nhà cung cấp Excel", .Tel = "0909"})
        Dim written As String() = WrittenIntoTemp(Sub()
                                                      mItemID = "0210"
                                                      Dim frm As Form = Open("frmCustomerList")
                                                      Click(frm, "btnExportExcel")
                                                      frm.Close()
                                                      mItemID = "0212"
                                                      frm = Open("frmVendorList")
                                                      Click(frm, "btnExportExcel")
                                                      frm.Close()
                                                  End Sub)
        Dim customers As String() = File.ReadAllLines(written.Single(Function(f) Path.GetFileName(f).StartsWith("ds-kh")))
        StringAssert.StartsWith("ID,Name,Address,Tel", customers(0))
        Assert.IsTrue(customers.Skip(1).Any(Function(l) l.StartsWith("T15XLC,Khách hàng Excel,,0808")))
        Dim vendors As String() = File.ReadAllLines(written.Single(Function(f) Path.GetFileName(f).StartsWith("Template_Vendor_EN_")))
        StringAssert.StartsWith("ID,Name,Address,Tel", vendors(0))
        Assert.IsTrue(vendors.Skip(1).Any(Function(l) l.StartsWith("T15XL,Nhà cung cấp Excel,,0909")))
    End Sub
    ''' <summary>
    ''' SMmodule's table export writes the rows into the program's Temp folder, and a save that
    ''' fails gives the user's culture back before the error reaches the caller.
    ''' </summary>
    <Test>
    Public Sub DataTableExport_WritesIntoTempAndGivesTheCultureBackOnAFailure()
        Dim table As New DataTable
        table.Columns.Add("ID")
        table.Rows.Add("T46XL")
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Dim written As String() = WrittenIntoTemp(Sub()
                                                          Try
                                                              mExportDataTableToExcel(table)
                                                          Catch ex As ComponentModel.Win32Exception
                                                              ' No program here opens the saved workbook.
                                                          End Try
                                                      End Sub)
            StringAssert.Contains("T46XL", File.ReadAllText(written.Single()))
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Dim folder As String = mTempFolder
            mTempFolder = Path.Combine(TestContext.CurrentContext.TestDirectory, "NoSuchFolder")
            Try
                Assert.Catch(Sub() mExportDataTableToExcel(table))
            Finally
                mTempFolder = folder
            End Try
            Assert.AreEqual("vi-VN", Threading.Thread.CurrentThread.CurrentCulture.Name)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
End Class
