Imports BussinessTier
Imports EntityTier

''' <summary>
''' Sales and stock vouchers through their Bus classes, saved as the voucher forms save them
''' (master, then its lines; Status 1 and RootID = ID for a new voucher), against the database
''' setup.sh builds.  Stock is read as the forms read it, GlobalBus.GetQuantityInventory.  Each
''' test has its own products and month of 2031.  A purchase is not among them: ImportBus sends
''' only hidden-string actions, so an import cannot be saved through it.
''' </summary>
<TestFixture>
Public Class VoucherTests
    Const Store As String = "CH01"

    Private Shared Function Stock(product As String, Optional storeID As String = Store) As Double
        Return GlobalBus.GetQuantityInventory(product, storeID, String.Empty, #1/1/2031#, #12/31/2031#)
    End Function

    Private Shared Sub Opening(product As String, qty As Integer)
        InventoriesBus.AddNew(New InventoriesEntity With {.StoreID = Store, .ProductID = product, .Year = 2031,
                                                          .Code = String.Empty, .OpenQty = qty, .OpenAmt = qty * 10})
    End Sub

    ''' <summary>A sale and its lines (product, quantity pairs), as frmExport saves it.</summary>
    Private Shared Sub Sell(id As String, day As Date, rootID As String, ParamArray lines() As Object)
        ExportBus.AddNew(New ExportEntity With {.ID = id, .ExportTypeID = "1", .Number = ExportBus.GetNewNumberExport(1, day.Month, day.Year, Store),
            .Date = day, .CustomerID = "VT-C", .CustomerName = "Customer", .Status = 1, .RootID = rootID,
            .StoreID = Store, .UserID = "admin", .UpdateTime = Now})
        For i = 0 To lines.Length - 1 Step 2
            ExportDetailBus.AddNew(New ExportDetailEntity With {.ID = id & "-" & i, .ExportID = id, .StoreID = Store,
                .ProductID = lines(i), .Code = String.Empty, .Quantity = lines(i + 1), .Amount = lines(i + 1) * 20})
        Next
    End Sub

    <Test>
    Public Sub Sale_TwoLines_IsSavedWithItsNumber_AndReadBack()
        Assert.AreEqual("0001", ExportBus.GetNewNumberExport(1, 5, 2031, Store))
        Sell("VT-E1", #5/10/2031#, "VT-E1", "VT-P1", 2, "VT-P2", 1)

        Dim found = ExportBus.SearchAll(1, 5, 2031, "admin").Select("ID = 'VT-E1'")
        Assert.AreEqual("0001", found(0)("Number"))
        Assert.AreEqual(60, ExportBus.GetAmountByKey("VT-E1"))
        Assert.AreEqual(2, ExportDetailBus.ListByExportID("VT-E1").Rows.Count)
        Assert.AreEqual(2, CInt(ExportBus.GetNewNumberExport(1, 5, 2031, Store)))
    End Sub

    <Test>
    Public Sub Stock_GoesDownWithASale_AndUpWithItsReturn()
        Opening("VT-P3", 10)
        Sell("VT-E3", #6/5/2031#, "VT-E3", "VT-P3", 3)
        Assert.AreEqual(7, Stock("VT-P3"))

        SaleReturnBus.AddNew(New SaleReturnEntity With {.ID = "VT-R3", .Number = "0001", .Date = #6/6/2031#,
            .ExportID = "VT-E3", .Status = 1, .RootID = "VT-R3", .StoreID = Store})
        SaleReturnDetailBus.AddNew(New SaleReturnDetailEntity With {.ID = "VT-R3-1", .SaleReturnID = "VT-R3",
            .StoreID = Store, .ProductID = "VT-P3", .Code = String.Empty, .Quantity = 1})
        Assert.AreEqual(8, Stock("VT-P3"))
    End Sub

    ''' <summary>An edit keeps the old version (Status 2, same RootID); a delete sets Status 0.</summary>
    <Test>
    Public Sub Stock_CountsOnlyTheCurrentVersionOfASale()
        Opening("VT-P4", 10)
        Sell("VT-E4", #7/5/2031#, "VT-E4", "VT-P4", 3)
        ExportBus.UpdateStatusByRootID("VT-E4", 2)
        Sell("VT-E4b", #7/5/2031#, "VT-E4", "VT-P4", 5)
        Assert.AreEqual(5, Stock("VT-P4"))

        ExportBus.UpdateStatus("VT-E4b", 0)
        Assert.AreEqual(10, Stock("VT-P4"))
    End Sub

    <Test>
    Public Sub Transfer_MovesStockBetweenStores()
        Opening("VT-P5", 10)
        StockTransferBus.AddNew(New StockTransferEntity With {.ID = "VT-T5", .Number = StockTransferBus.GetNewNumberStockTransfer(8, 2031),
            .Date = #8/5/2031#, .Status = 1, .RootID = "VT-T5", .UserID = "admin"})
        StockTransferDetailBus.AddNew(New StockTransferDetailEntity With {.ID = "VT-T5-1", .StockTransferID = "VT-T5",
            .ExportStore = Store, .ImportStore = "VT-S2", .ProductID = "VT-P5", .Code = String.Empty, .Quantity = 4})

        Assert.AreEqual(6, Stock("VT-P5"))
        Assert.AreEqual(4, Stock("VT-P5", "VT-S2"))
    End Sub

    <Test>
    Public Sub Adjustment_ChangesTheStoreStock()
        Opening("VT-P6", 10)
        AdjustInventoryBus.AddNew(New AdjustInventoryEntity With {.ID = "VT-A6", .Number = AdjustInventoryBus.GetNewNumberAdjustInventory(9, 2031, Store),
            .Date = #9/30/2031#, .StoreID = Store, .Status = 1, .RootID = "VT-A6", .UserID = "admin"})
        AdjustInventoryDetailBus.Save(New AdjustInventoryDetailEntity With {.AdjustInventoryID = "VT-A6", .ProductID = "VT-P6",
            .Code = String.Empty, .Quantity = -2, .Amount = -20})

        Assert.AreEqual(8, Stock("VT-P6"))
    End Sub
End Class
