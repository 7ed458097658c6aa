Imports EntityTier
Imports BussinessTier

''' <summary>
''' Cash, bank and debt vouchers, period end, history, recovery and renumbering through the Bus
''' classes as the forms call them (database/30_cash.sql). Every test uses its own customer,
''' vendor or month of year 2030 in store CASH-S.
''' </summary>
<TestFixture>
Public Class CashTests

    Const Store As String = "CASH-S"

    Private Shared Function NewReceipt(id As String, customerID As String, amount As Double, day As Date, Optional number As String = "PT300001") As ReceiptEntity
        Return New ReceiptEntity With {.ID = id, .RootID = id, .Status = 1, .ReceiptType = "1", .CustomerID = customerID,
            .Amount = amount, .Date = day, .Number = number, .StoreID = Store, .UpdateTime = Now, .UserID = "admin"}
    End Function

    <Test>
    Public Sub Receipt_LowersCustomerDebt_FromOpeningBalanceAndSale_CashAndBank()
        ReceivableBalanceBus.AddNew(New ReceivableBalanceEntity With {.CustomerID = "CASH-C1", .Year = 2030, .StoreID = Store, .OpenDebit = 1000})
        ExportBus.AddNew(New ExportEntity With {.ID = "CASH-E1", .RootID = "CASH-E1", .Status = 1, .Number = "0001", .Date = #3/2/2030#,
            .CustomerID = "CASH-C1", .StoreID = Store, .ReceivedAmount = 100, .DiscountAmount = 0, .UpdateTime = Now})
        ExportDetailBus.AddNew(New ExportDetailEntity With {.ID = "CASH-ED1", .ExportID = "CASH-E1", .StoreID = Store,
            .ProductID = "CASH-P", .Quantity = 1, .Amount = 500, .TaxAmount = 50})
        Assert.AreEqual(1450, GlobalBus.GetCloseReceivableObject("CASH-C1", #3/2/2030#))

        ReceiptBus.AddNew(NewReceipt("CASH-R1", "CASH-C1", 300, #3/5/2030#))
        ReceiptBankBus.AddNew(New ReceiptBankEntity With {.ID = "CASH-RB1", .RootID = "CASH-RB1", .Status = 1, .ReceiptBankType = 1,
            .ObjectID = "CASH-C1", .Amount = 150, .Date = #3/6/2030#, .Number = "BC300001", .StoreID = Store})
        Assert.AreEqual(1450, GlobalBus.GetCloseReceivableObject("CASH-C1", #3/4/2030#))
        Assert.AreEqual(1150, GlobalBus.GetCloseReceivableObject("CASH-C1", #3/5/2030#))
        Assert.AreEqual(1000, GlobalBus.GetCloseReceivableObject("CASH-C1", #3/6/2030#))
    End Sub

    <Test>
    Public Sub Payment_LowersVendorDebt_CashAndBank()
        PayableBalanceBus.AddNew(New PayableBalanceEntity With {.VendorID = "CASH-V1", .Year = 2030, .StoreID = Store, .OpenDebit = 800})
        AddDebitVendorBus.AddNew(New AddDebitVendorEntity With {.ID = "CASH-DV1", .RootID = "CASH-DV1", .Status = 1,
            .VendorID = "CASH-V1", .Amount = 200, .Date = #4/1/2030#, .StoreID = Store})
        Assert.AreEqual(1000, GlobalBus.GetClosePayableObject("CASH-V1", #4/1/2030#))

        PaymentBus.AddNew(New PaymentEntity With {.ID = "CASH-PA1", .RootID = "CASH-PA1", .Status = 1, .PaymentType = 1,
            .VendorID = "CASH-V1", .Amount = 400, .Date = #4/2/2030#, .Number = "PC300001", .StoreID = Store})
        PaymentBankBus.AddNew(New PaymentBankEntity With {.ID = "CASH-PB1", .RootID = "CASH-PB1", .Status = 1, .PaymentBankType = "1",
            .ObjectID = "CASH-V1", .Amount = 100, .Date = #4/3/2030#, .Number = "BN300001", .StoreID = Store})
        Assert.AreEqual(600, GlobalBus.GetClosePayableObject("CASH-V1", #4/2/2030#))
        Assert.AreEqual(500, GlobalBus.GetClosePayableObject("CASH-V1", #4/3/2030#))
    End Sub

    <Test>
    Public Sub Balances_CarriedToNextMonthAndYear()
        ReceivableBalanceBus.AddNew(New ReceivableBalanceEntity With {.CustomerID = "CASH-C2", .Year = 2030, .StoreID = Store, .OpenDebit = 1000})
        AddDebitCustomerBus.AddNew(New AddDebitCustomerEntity With {.ID = "CASH-DC2", .RootID = "CASH-DC2", .Status = 1,
            .CustomerID = "CASH-C2", .Amount = 500, .Date = #11/10/2030#, .StoreID = Store})
        ReceiptBus.AddNew(NewReceipt("CASH-R2", "CASH-C2", 200, #11/12/2030#))

        GlobalBus.UpdateBalanceToNextMonth(11, 2030)
        Dim month = ReceivableBalanceBus.GetItemByKey("CASH-C2", 2030, Store)
        Assert.AreEqual(500, CDbl(month.Debit11))
        Assert.AreEqual(200, CDbl(month.Credit11))

        GlobalBus.UpdateBalanceToNextYear(2030)
        Dim nextYear = ReceivableBalanceBus.GetItemByKey("CASH-C2", 2031, Store)
        Assert.AreEqual(1300, CDbl(nextYear.OpenDebit))
        Assert.AreEqual(1300, GlobalBus.GetCloseReceivableObject("CASH-C2", #1/1/2031#))
    End Sub

    ''' <summary>
    ''' The forms refuse a voucher date on or before GetCloseBookByDate, in a month whose CloseBook
    ''' row is closed, or on a closed CloseDate day.
    ''' </summary>
    <Test>
    Public Sub ClosedPeriod_RefusesVoucherDateInside()
        CloseBookBus.Save(New CloseBookEntity With {.Month = 5, .Year = 2030, .Status = True})
        CloseDateBus.Save(New CloseDateEntity With {.Date = #6/10/2030#, .IsClosed = True})
        Try
            Assert.IsTrue(CloseBookBus.GetItemByKey(5, 2030).Status)
            Assert.IsTrue(GlobalBus.GetCloseBookByDate() >= #5/15/2030#)
            Assert.IsTrue(CloseDateBus.GetItemByKey(#6/10/2030#).IsClosed)
            Assert.IsNull(CloseDateBus.GetItemByKey(#6/11/2030#))
        Finally
            ' Reopened, so that the voucher forms' tests can date vouchers in 2030.
            CloseBookBus.Save(New CloseBookEntity With {.Month = 5, .Year = 2030, .Status = False})
            CloseDateBus.Save(New CloseDateEntity With {.Date = #6/10/2030#, .IsClosed = False})
        End Try
    End Sub

    <Test>
    Public Sub DeletedVoucher_ListedAndRecovered_EditListedInHistory()
        ReceiptBus.AddNew(NewReceipt("CASH-R3", "CASH-C3", 70, #7/3/2030#))
        ReceiptBus.UpdateStatus("CASH-R3", 0)
        Dim deleted = RecoverVoucherDeletedBus.ListReceipt(7, 2030).Select("ID = 'CASH-R3'")
        Assert.AreEqual(1, deleted.Length)
        Assert.AreEqual(0, GlobalBus.GetCloseReceivableObject("CASH-C3", #7/31/2030#))

        RecoverVoucherDeletedBus.RecoverVoucherByID_tableName("CASH-R3", deleted(0)("TableName"))
        Assert.AreEqual(1, CInt(ReceiptBus.GetItemByKey("CASH-R3").Status))
        Assert.AreEqual(0, RecoverVoucherDeletedBus.ListReceipt(7, 2030).Select("ID = 'CASH-R3'").Length)
        Assert.AreEqual(-70, GlobalBus.GetCloseReceivableObject("CASH-C3", #7/31/2030#))

        ' An edit: the versions of the root go to status 2 and the new version is added.
        ReceiptBus.UpdateStatusByRootID("CASH-R3", 2)
        Dim edited = NewReceipt("CASH-R3b", "CASH-C3", 90, #7/3/2030#)
        edited.RootID = "CASH-R3"
        ReceiptBus.AddNew(edited)
        Assert.AreEqual(1, HistoryVoucherBus.ListReceipt(7, 2030).Select("ID = 'CASH-R3'").Length)
        Assert.AreEqual(2, HistoryVoucherBus.ListVoucherModifyByRootID_TableName("CASH-R3", "receipt").Rows.Count)
        Assert.AreEqual(-90, GlobalBus.GetCloseReceivableObject("CASH-C3", #7/31/2030#))
    End Sub

    <Test>
    Public Sub Vouchers_RenumberedByDate()
        ReceiptBus.AddNew(NewReceipt("CASH-R4", "CASH-C4", 1, #8/1/2030#, "PT300005"))
        ReceiptBus.AddNew(NewReceipt("CASH-R5", "CASH-C4", 1, #8/2/2030#, "PT300002"))
        ReceiptBus.AddNew(NewReceipt("CASH-R6", "CASH-C4", 1, #8/3/2030#, "PT300009"))
        Assert.AreEqual("0010", ReceiptBus.GetNewNumberReceipt(8, 2030, Store))

        SortVoucherNumberBus.SortReceipt(8, 2030, Store)
        Assert.AreEqual({"PT300001", "PT300002", "PT300003"},
            {"CASH-R4", "CASH-R5", "CASH-R6"}.Select(Function(id) ReceiptBus.GetItemByKey(id).Number).ToArray())
        Assert.AreEqual("0004", ReceiptBus.GetNewNumberReceipt(8, 2030, Store))
    End Sub

    <Test>
    Public Sub NewNumbers_KeepFourDigits_ThirdOfAMonthIs0003()
        For day = 1 To 2
            AddCashBus.AddNew(New AddCashEntity With {.ID = "CASH-AC" & day, .RootID = "CASH-AC" & day, .Status = 1, .Amount = 1,
                .Date = New Date(2030, 9, day), .Number = "NT3009" & AddCashBus.GetNewNumberAddCash(9, 2030, Store), .StoreID = Store})
        Next
        Assert.AreEqual("NT30090002", AddCashBus.GetItemByKey("CASH-AC2").Number)
        Assert.AreEqual("0003", AddCashBus.GetNewNumberAddCash(9, 2030, Store))
        Assert.AreEqual("0001", OrderVendorBus.GetNewNumberOrderVendor(9, 2030, Store))
    End Sub

    ''' <summary>
    ''' The bank and cash payment forms and the customer and employee debt forms put their prefix,
    ''' store and month before the number these give, so the first of a month is 0001 as the next is 0002.
    ''' </summary>
    <Test>
    Public Sub NewNumbers_FirstOfAMonthIs0001_NextIs0002()
        Assert.AreEqual("0001", PaymentBankBus.GetNewNumberPaymentBank(10, 2030, Store))
        PaymentBankBus.AddNew(New PaymentBankEntity With {.ID = "CASH-PB10", .RootID = "CASH-PB10", .Status = 1, .PaymentBankType = "1",
            .Amount = 1, .Date = #10/1/2030#, .Number = "BN3010" & PaymentBankBus.GetNewNumberPaymentBank(10, 2030, Store), .StoreID = Store})
        Assert.AreEqual("0002", PaymentBankBus.GetNewNumberPaymentBank(10, 2030, Store))
        Assert.AreEqual({"0001", "0001", "0001"}, {PaymentBus.GetNewNumberPayment(10, 2030, Store),
            AddDebitCustomerBus.GetNewNumberAddDebitCustomer(10, 2030, Store), AddDebitEmployeeBus.GetNewNumberAddDebitEmployee(10, 2030, Store)})
    End Sub

End Class
