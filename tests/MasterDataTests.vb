Imports System.Data.SqlClient
Imports BussinessTier
Imports DataAccessTier
Imports EntityTier

''' <summary>
''' The master-data lists through their Bus classes, called as the list forms call them, against
''' database/10_master.sql (through the SQL Server stand-in).  Each test uses keys of its own
''' (T8..., 801, the year 2031).
''' </summary>
<TestFixture>
Public Class MasterDataTests

    ''' <summary>Other fixtures change the shared connection (LowerTierTests empties it): point it back.</summary>
    <OneTimeSetUp>
    Public Sub PointAtTestDatabase()
        Call New DbSetup().PointAtTestDatabase()
        BaseData.con = Nothing
    End Sub

    ''' <summary>frmAreaList: add (its isExist check refuses the same ID again), read, edit, search by a part of the name, delete.</summary>
    <Test>
    Public Sub Area_AddReadUpdateSearchDelete()
        AreaBus.AddNew(New AreaEntity With {.ID = "T8A", .Name = "Miền Bắc", .Note = "n"})
        Assert.IsTrue(AreaBus.isExist("T8A"))
        Assert.AreEqual("Miền Bắc", AreaBus.GetItemByKey("T8A").Name)
        AreaBus.Update(New AreaEntity With {.ID = "T8A", .Name = "Miền Nam", .Note = "n2"})
        Assert.AreEqual("n2", AreaBus.GetItemByKey("T8A").Note)
        Assert.AreEqual(1, AreaBus.SearchByName("ền Na").Count)
        AreaBus.Delete(New AreaEntity With {.ID = "T8A"})
        Assert.IsNull(AreaBus.GetItemByKey("T8A"))
    End Sub

    ''' <summary>frmBankList: add, search by tax code, IsExistData (no voucher names it), edit, delete.</summary>
    <Test>
    Public Sub Bank_AddSearchUpdateDelete()
        BankBus.AddNew(New BankEntity With {.ID = "T8B", .Name = "Bank", .TaxCode = "0101"})
        Assert.IsTrue(BankBus.isExist("T8B"))
        Assert.AreEqual("T8B", CType(BankBus.SearchByTaxCode("010")(0), BankEntity).ID)
        Assert.IsFalse(BankBus.IsExistData("T8B"))
        BankBus.Update(New BankEntity With {.ID = "T8B", .Name = "Bank 2", .Tel = "123"})
        Assert.AreEqual("123", BankBus.GetItemByKey("T8B").Tel)
        BankBus.Delete(New BankEntity With {.ID = "T8B"})
        Assert.IsNull(BankBus.GetItemByKey("T8B"))
    End Sub

    ''' <summary>frmBranchList, frmExpenseList, frmIncomeList, frmUnitList: the ID/name lists.</summary>
    <Test>
    Public Sub BranchExpenseIncomeUnit_AddUpdateDelete()
        BranchBus.AddNew(New BranchEntity With {.ID = "T8R", .Name = "Branch", .Sign = "R"})
        BranchBus.Update(New BranchEntity With {.ID = "T8R", .Name = "Branch", .Sign = "R2"})
        Assert.AreEqual("R2", BranchBus.GetItemByKey("T8R").Sign)
        BranchBus.Delete(New BranchEntity With {.ID = "T8R"})
        ExpenseBus.AddNew(New ExpenseEntity With {.ID = "T8E", .Name = "Rent"})
        ExpenseBus.Update(New ExpenseEntity With {.ID = "T8E", .Name = "Rent 2"})
        Assert.AreEqual("Rent 2", CType(ExpenseBus.SearchByID("T8E")(0), ExpenseEntity).Name)
        ExpenseBus.Delete(New ExpenseEntity With {.ID = "T8E"})
        IncomeBus.AddNew(New IncomeEntity With {.ID = "T8I", .Name = "Interest"})
        IncomeBus.Update(New IncomeEntity With {.ID = "T8I", .Name = "Interest 2"})
        Assert.AreEqual("Interest 2", IncomeBus.GetItemByKey("T8I").Name)
        IncomeBus.Delete(New IncomeEntity With {.ID = "T8I"})
        UnitBus.AddNew(New UnitEntity With {.ID = "T8U", .Name = "Kg"})
        Assert.IsTrue(UnitBus.isExist("T8U"))
        UnitBus.Update(New UnitEntity With {.ID = "T8U", .Name = "Kilogram"})
        Assert.AreEqual("Kilogram", UnitBus.GetItemByKey("T8U").Name)
        UnitBus.Delete(New UnitEntity With {.ID = "T8U"})
        Assert.IsNull(BranchBus.GetItemByKey("T8R"))
        Assert.IsNull(ExpenseBus.GetItemByKey("T8E"))
        Assert.IsNull(IncomeBus.GetItemByKey("T8I"))
        Assert.IsNull(UnitBus.GetItemByKey("T8U"))
    End Sub

    ''' <summary>Export and import kinds: numbered keys, saved, read and deleted.</summary>
    <Test>
    Public Sub ExportAndImportType_SaveReadDelete()
        ExportTypeBus.Save(New ExportTypeEntity With {.ID = 801, .Name = "Xuất mẫu"})
        Assert.AreEqual("Xuất mẫu", ExportTypeBus.GetItemByKey(801).Name)
        ExportTypeBus.Delete(New ExportTypeEntity With {.ID = 801})
        Assert.IsNull(ExportTypeBus.GetItemByKey(801))
        ImportTypeBus.Save(New ImportTypeEntity With {.ID = 801, .Name = "Nhập mẫu"})
        Assert.AreEqual("Nhập mẫu", ImportTypeBus.GetItemByKey(801).Name)
        ImportTypeBus.Delete(New ImportTypeEntity With {.ID = 801})
        Assert.IsNull(ImportTypeBus.GetItemByKey(801))
    End Sub

    ''' <summary>frmContractorList: add, partial update, search by tel, delete.</summary>
    <Test>
    Public Sub Contractor_AddUpdateSearchDelete()
        ContractorBus.AddNew(New ContractorEntity With {.ID = "T8K", .Name = "Builder", .Tel = "0909"})
        Assert.IsTrue(ContractorBus.isExist("T8K"))
        ContractorBus.Update(New ContractorEntity With {.ID = "T8K", .Name = "Builder 2", .Tel = "0808"})
        Assert.AreEqual("Builder 2", CType(ContractorBus.SearchByTel("080")(0), ContractorEntity).Name)
        ContractorBus.Delete(New ContractorEntity With {.ID = "T8K"})
        Assert.IsNull(ContractorBus.GetItemByKey("T8K"))
    End Sub

    ''' <summary>
    ''' frmCustomerList: add, give the customer the admin's store (DeleteByCustomerID then Save),
    ''' so the vouchers' list by user shows it; edit; delete takes its store rows along.
    ''' </summary>
    <Test>
    Public Sub Customer_WithStore_AddListByUserUpdateDelete()
        CustomerBus.AddNew(New CustomerEntity With {.ID = "T8C", .Name = "Khách", .DebtLimit = 1000D, .NoPrintDebt = True})
        Assert.IsTrue(CustomerBus.isExist("T8C"))
        Customer_StoreBus.DeleteByCustomerID("T8C")
        Customer_StoreBus.Save(New Customer_StoreEntity With {.CustomerID = "T8C", .StoreID = "CH01"})
        Assert.AreEqual(1, Customer_StoreBus.ListByCustomerID("T8C").Count)
        Assert.IsTrue(CustomerBus.GetListArrByUserID("admin").Cast(Of CustomerEntity).Any(Function(c) c.ID = "T8C"))
        CustomerBus.Update(New CustomerEntity With {.ID = "T8C", .Name = "Khách 2", .DebtLimit = 2000D})
        Dim edited = CustomerBus.GetItemByKey("T8C")
        Assert.AreEqual(2000D, edited.DebtLimit)
        Assert.IsFalse(edited.NoPrintDebt)
        CustomerBus.Delete(New CustomerEntity With {.ID = "T8C"})
        Assert.IsNull(CustomerBus.GetItemByKey("T8C"))
        Assert.AreEqual(0, Customer_StoreBus.ListByCustomerID("T8C").Count)
    End Sub

    ''' <summary>frmVendorList: add, its stores (DeleteByVendorID then Save), list by user, edit, delete.</summary>
    <Test>
    Public Sub Vendor_WithStore_AddListByUserUpdateDelete()
        VendorBus.AddNew(New VendorEntity With {.ID = "T8V", .Name = "Nhà cung cấp", .TaxCode = "555"})
        Assert.IsTrue(VendorBus.isExist("T8V"))
        Vendor_StoreBus.DeleteByVendorID("T8V")
        Vendor_StoreBus.Save(New Vendor_StoreEntity With {.VendorID = "T8V", .StoreID = "CH01"})
        Assert.IsTrue(VendorBus.GetListArrByUserID("admin").Cast(Of VendorEntity).Any(Function(v) v.ID = "T8V"))
        VendorBus.Update(New VendorEntity With {.ID = "T8V", .Name = "NCC 2", .DebtLimit = 50D})
        Assert.AreEqual(50D, VendorBus.GetItemByKey("T8V").DebtLimit)
        VendorBus.Delete(New VendorEntity With {.ID = "T8V"})
        Assert.IsNull(VendorBus.GetItemByKey("T8V"))
        Assert.AreEqual(0, Vendor_StoreBus.ListByVendorID("T8V").Count)
    End Sub

    ''' <summary>frmStoreList: add, read, edit, search by name, delete.</summary>
    <Test>
    Public Sub Store_AddUpdateSearchDelete()
        StoreBus.AddNew(New StoreEntity With {.ID = "T8S", .Name = "Kho phụ", .Sign = "KP"})
        Assert.IsTrue(StoreBus.isExist("T8S"))
        StoreBus.Update(New StoreEntity With {.ID = "T8S", .Name = "Kho phụ 2", .Sign = "K2"})
        Assert.AreEqual("K2", StoreBus.GetItemByKey("T8S").Sign)
        Assert.AreEqual(1, StoreBus.SearchByName("phụ 2").Count)
        StoreBus.Delete(New StoreEntity With {.ID = "T8S"})
        Assert.IsNull(StoreBus.GetItemByKey("T8S"))
    End Sub

    ''' <summary>
    ''' frmCategoriesList and frmProductList: a group and its product; a change of the group's units
    ''' reaches the product (UpdateProductForChangeUnit), frmSalePriceByCategories sets the group's
    ''' sale price (a 0 leaves the second price), then product and group are deleted.
    ''' </summary>
    <Test>
    Public Sub CategoryAndProduct_AddChangeUnitsPricesDelete()
        CategoriesBus.AddNew(New CategoriesEntity With {.ID = "T8G", .Name = "Thép", .UnitID = "KG", .UnitID2 = "CAY", .UnitIn = "1", .UnitOut = "10"})
        Assert.IsTrue(CategoriesBus.isExist("T8G"))
        ProductBus.AddNew(New ProductEntity With {.ID = "T8P", .Name = "Thép phi 10", .CategoryID = "T8G", .UnitID = "KG", .UnitID2 = "CAY", .SalePrice = 5D, .SalePrice2 = 50D, .UpdateTime = Now.Date})
        Assert.IsTrue(ProductBus.isExist("T8P"))
        Assert.AreEqual(1, ProductBus.ListByCategoryID("T8G").Count)
        Assert.IsTrue(CategoriesBus.CheckForUpdate("T8G"))
        CategoriesBus.UpdateProductForChangeUnit("T8G", "TAN", "CAY", "1", "5", "KG", "CAY")
        ProductBus.UpdateSalePriceByCategoryID("T8G", 7, 0, "TAN", "CAY", Now.Date)
        Dim p = ProductBus.GetItemByKey("T8P")
        Assert.AreEqual({"TAN", "CAY", "5"}, {p.UnitID, p.UnitID2, p.UnitOut})
        Assert.AreEqual({7D, 50D}, {p.SalePrice, p.SalePrice2})
        Assert.AreEqual(1, ProductBus.SearchByName("phi 1").Count)
        ProductBus.Delete(New ProductEntity With {.ID = "T8P"})
        CategoriesBus.Delete(New CategoriesEntity With {.ID = "T8G"})
        Assert.IsNull(ProductBus.GetItemByKey("T8P"))
        Assert.IsNull(CategoriesBus.GetItemByKey("T8G"))
    End Sub

    ''' <summary>
    ''' frmProductSalePrice: a customer's prices saved for a day, its dates and grid, the price in
    ''' force on a later day (frmExport), the day's prices deleted.
    ''' </summary>
    <Test>
    Public Sub ProductSalePrice_SaveListLastDelete()
        Dim day = #2024-03-01#
        ProductSalePriceBus.Save(New ProductSalePriceEntity With {.Date = day, .ProductID = "T8Q", .CustomerID = "T8D", .SalePrice = 10D})
        ProductSalePriceBus.Save(New ProductSalePriceEntity With {.Date = day, .ProductID = "T8Q", .CustomerID = "T8D", .SalePrice = 12D})
        Assert.AreEqual(day, ProductSalePriceBus.GetListDateByCustomerID("T8D").Rows(0)("Date"))
        Dim grid = ProductSalePriceBus.ListTableByCustomerID_Date("T8D", day)
        Assert.AreEqual(1, grid.Rows.Count)
        Assert.AreEqual(12D, grid.Rows(0)("salePrice"))
        Assert.AreEqual(12D, ProductSalePriceBus.GetLastItemByDate_ProductID_CustomerID("2024-04-30", "T8Q", "T8D").SalePrice)
        Assert.IsNull(ProductSalePriceBus.GetLastItemByDate_ProductID_CustomerID("2024-02-28", "T8Q", "T8D"))
        ProductSalePriceBus.DeleteByCustomerID_Date("T8D", day)
        Assert.AreEqual(0, ProductSalePriceBus.GetListDateByCustomerID("T8D").Rows.Count)
    End Sub

    ''' <summary>
    ''' The opening stocks' list by key keeps each row: two codes of one store, product and year, and
    ''' a store and product whose IDs run together as another pair's (T8S + 1P, T8S1 + P).
    ''' </summary>
    <Test>
    Public Sub Inventories_ListHash_KeepsEveryRow()
        For Each row In {({"T8S", "1P", ""}), ({"T8S", "1P", "C2"}), ({"T8S1", "P", ""})}
            InventoriesBus.AddNew(New InventoriesEntity With {.StoreID = row(0), .ProductID = row(1), .Year = 2031, .Code = row(2), .OpenQty = 1, .OpenAmt = 1})
        Next
        Dim listed = InventoriesBus.GetListHash().Values.Cast(Of InventoriesEntity)().Where(Function(i) i.StoreID.StartsWith("T8S"))
        Assert.AreEqual(3, listed.Count())
    End Sub

    ''' <summary>The customers' opening balances by key keep a customer's balances of one year in two stores.</summary>
    <Test>
    Public Sub ReceivableBalance_ListHash_KeepsEveryStore()
        For Each store In {"T8S", "T8S1"}
            ReceivableBalanceBus.AddNew(New ReceivableBalanceEntity With {.CustomerID = "T8C", .Year = 2031, .StoreID = store, .OpenDebit = 1})
        Next
        Dim listed = ReceivableBalanceBus.GetListHash().Values.Cast(Of ReceivableBalanceEntity)().Where(Function(b) b.CustomerID = "T8C")
        Assert.AreEqual(2, listed.Count())
    End Sub

    ''' <summary>frmProcessingType: add, edit, search by name, not in use, delete.</summary>
    <Test>
    Public Sub ProcessingType_AddUpdateSearchDelete()
        ProcessingTypeBus.AddNew(New ProcessingTypeEntity With {.ID = "T8T", .Name = "Cắt", .Rate = 1.5D, .Formula = ""})
        Assert.IsTrue(ProcessingTypeBus.isExist("T8T"))
        ProcessingTypeBus.Update(New ProcessingTypeEntity With {.ID = "T8T", .Name = "Cắt 2", .Rate = 2D, .Formula = ""})
        Assert.AreEqual(2D, ProcessingTypeBus.GetItemByKey("T8T").Rate)
        Assert.AreEqual(1, ProcessingTypeBus.SearchByName("t 2").Count)
        Assert.IsFalse(ProcessingTypeBus.isUsing("T8T"))
        ProcessingTypeBus.Delete(New ProcessingTypeEntity With {.ID = "T8T"})
        Assert.IsNull(ProcessingTypeBus.GetItemByKey("T8T"))
    End Sub

    ''' <summary>frmCloseDateList (a date is a day: a time of day finds it) and frmCloseBook (a year's months saved, one closed).</summary>
    <Test>
    Public Sub CloseDateAndCloseBook_SaveReadDelete()
        CloseDateBus.AddNew(New CloseDateEntity With {.Date = #2031-01-31#, .IsClosed = True})
        Assert.IsTrue(CloseDateBus.GetItemByKey(#2031-01-31 3:00:00 PM#).IsClosed)
        CloseDateBus.Update(New CloseDateEntity With {.Date = #2031-01-31#, .IsClosed = False})
        Assert.IsFalse(CloseDateBus.GetItemByKey(#2031-01-31#).IsClosed)
        CloseDateBus.Delete(New CloseDateEntity With {.Date = #2031-01-31#})
        Assert.IsNull(CloseDateBus.GetItemByKey(#2031-01-31#))
        For m = 1 To 12
            CloseBookBus.Save(New CloseBookEntity With {.Month = m, .Year = 2031, .Status = (m = 1)})
        Next
        Assert.AreEqual(12, CloseBookBus.ListByYear(2031).Rows.Count)
        Assert.IsTrue(CloseBookBus.GetItemByKey(1, 2031).Status)
        Assert.IsFalse(CloseBookBus.GetItemByKey(2, 2031).Status)
    End Sub

    ''' <summary>frmLogo: the picture's bytes saved, read back and saved over.</summary>
    <Test>
    Public Sub Logo_SaveReadSaveOver()
        LogoBus.Save(New LogoEntity With {.ID = "T8L", .Value = New Byte() {1, 2, 3}, .Hide = "0"})
        Assert.AreEqual(New Byte() {1, 2, 3}, LogoBus.GetItemByKey("T8L").Value)
        LogoBus.Save(New LogoEntity With {.ID = "T8L", .Value = New Byte() {9}, .Hide = "1"})
        Assert.AreEqual("1", LogoBus.GetItemByKey("T8L").Hide)
        Assert.AreEqual(New Byte() {9}, LogoBus.GetItemByKey("T8L").Value)
    End Sub

    ''' <summary>
    ''' The refusals the data layer shows in a message box, called here as it calls them: an ID that
    ''' exists, a closing date that exists, an area a customer uses.
    ''' </summary>
    <Test>
    Public Sub Refusals_DuplicateKeyAndRowInUse()
        Using con As New SqlConnection(BaseData.strConnect)
            con.Open()
            Run(con, "proc_AreaAction", "@Action", "SP_AREA_ADDNEW", "@ID", "T8X")
            StringAssert.Contains("Duplicate", Assert.Throws(Of SqlException)(Sub() Run(con, "proc_AreaAction", "@Action", "SP_AREA_ADDNEW", "@ID", "T8X")).Message)
            Run(con, "Customer_Update_Insert_Select", "@ActionMode", "ADD_NEW", "@ID", "T8X", "@AreaID", "T8X")
            StringAssert.Contains("is used by", Assert.Throws(Of SqlException)(Sub() Run(con, "proc_AreaAction", "@Action", "SP_AREA_DELETE", "@ID", "T8X")).Message)
            Run(con, "_CloseDate_GetAction", "@Action", "insert", "@Date", #2032-01-31#)
            StringAssert.Contains("exists", Assert.Throws(Of SqlException)(Sub() Run(con, "_CloseDate_GetAction", "@Action", "insert", "@Date", #2032-01-31#)).Message)
        End Using
        Assert.IsNotNull(AreaBus.GetItemByKey("T8X"))
    End Sub

    Private Shared Sub Run(con As SqlConnection, proc As String, ParamArray pairs As Object())
        Using cmd As New SqlCommand(proc, con) With {.CommandType = CommandType.StoredProcedure}
            For i = 0 To pairs.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(pairs(i)), pairs(i + 1))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
