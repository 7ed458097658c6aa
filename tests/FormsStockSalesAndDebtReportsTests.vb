Imports EntityTier
Imports BussinessTier
Imports PresentationTier
Imports SMmodule.SMmodule

''' <summary>
''' The inventory, sales, receivable/payable and journal report forms and the voucher print behind
''' Session.LogIn, over a fixed set of vouchers of March 2042 in store R2-S saved through the Bus
''' classes: opening stock 10 (value 100) of R2-P, 4 added (40) on the 8th, sold 3 (at 30, cost 30,
''' 20 paid at once) on the 5th and 2 (cost 20) on the 20th to R2-C, who owed 500 at the opening
''' and paid 100 on the 10th, and ordered for the 25th; vendor R2-V owed 300 on the 2nd, paid 120 on the 15th.  Each form's
''' "screen" shows the rows database/41_reports.sql computes in frmReportViewer.
''' </summary>
<TestFixture>
Public Class FormsStockSalesAndDebtReportsTests
    Const S As String = "R2-S"
    Private main As Form
    Private tempFolder As String

    <OneTimeSetUp>
    Public Sub Vouchers()
        Call New DbSetup().PointAtTestDatabase()
        DataAccessTier.BaseData.con = Nothing
        Session.LogIn()
        main = New Form With {.IsMdiContainer = True}
        main.Show()
        StoreBus.AddNew(New StoreEntity With {.ID = S, .Name = "R2"})
        User_StoreBus.AddNew(New User_StoreEntity With {.UserID = mUserID, .StoreID = S, .IsPrimary = False})
        AreaBus.AddNew(New AreaEntity With {.ID = "R2-K", .Name = "R2 area"})
        CustomerBus.AddNew(New CustomerEntity With {.ID = "R2-C", .Name = "R2 customer", .AreaID = "R2-K"})
        Customer_StoreBus.AddNew(New Customer_StoreEntity("R2-C", S))
        VendorBus.AddNew(New VendorEntity With {.ID = "R2-V", .Name = "R2 vendor"})
        ProductBus.AddNew(New ProductEntity With {.ID = "R2-P", .Name = "R2 product", .UnitID = "KG", .MinQuantity = 20})
        InventoriesBus.AddNew(New InventoriesEntity With {.StoreID = S, .ProductID = "R2-P", .Year = 2042, .Code = "", .OpenQty = 10, .OpenAmt = 100})
        AdjustInventoryBus.AddNew(New AdjustInventoryEntity With {.ID = "R2-A", .RootID = "R2-A", .Status = 1, .Number = "0001", .Date = #3/8/2042#, .StoreID = S})
        AdjustInventoryDetailBus.Save(New AdjustInventoryDetailEntity With {.AdjustInventoryID = "R2-A", .ProductID = "R2-P", .Code = "", .Quantity = 4, .Amount = 40})
        Sell("R2-E1", #3/5/2042#, 3, 20)
        Sell("R2-E2", #3/20/2042#, 2, 0)
        ReceivableBalanceBus.AddNew(New ReceivableBalanceEntity With {.CustomerID = "R2-C", .Year = 2042, .StoreID = S, .OpenDebit = 500})
        ReceiptBus.AddNew(New ReceiptEntity With {.ID = "R2-R", .RootID = "R2-R", .Status = 1, .ReceiptType = "1", .CustomerID = "R2-C",
            .Amount = 100, .Date = #3/10/2042#, .Number = "0001", .StoreID = S})
        AddDebitVendorBus.AddNew(New AddDebitVendorEntity With {.ID = "R2-DV", .RootID = "R2-DV", .Status = 1, .VendorID = "R2-V",
            .Amount = 300, .Date = #3/2/2042#, .Number = "0001", .StoreID = S})
        OrderBus.AddNew(New OrderEntity With {.ID = "R2-O", .RootID = "R2-O", .Status = 1, .Number = "0001", .Date = #3/1/2042#,
            .CustomerID = "R2-C", .CustomerName = "R2 customer", .CustomerAddress = "R2 street", .Note = "R2 note", .DeliveryDate = #3/25/2042#, .StoreID = S})
        PaymentBus.AddNew(New PaymentEntity With {.ID = "R2-PY", .RootID = "R2-PY", .Status = 1, .PaymentType = 1, .VendorID = "R2-V",
            .Amount = 120, .Date = #3/15/2042#, .Number = "0001", .StoreID = S})
        tempFolder = mTempFolder
        mTempFolder = IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "Temp")
    End Sub

    <OneTimeTearDown>
    Public Sub CloseMain()
        mTempFolder = tempFolder
        main.Close()
    End Sub

    ''' <summary>A sale of R2-P at 30 (cost 10 each) to R2-C, as frmExport saves it.</summary>
    Private Shared Sub Sell(id As String, day As Date, qty As Integer, paid As Integer)
        ExportBus.AddNew(New ExportEntity With {.ID = id, .RootID = id, .Status = 1, .Number = id, .Date = day, .CustomerID = "R2-C",
            .CustomerName = "R2 customer", .StoreID = S, .ReceivedAmount = paid})
        ExportDetailBus.AddNew(New ExportDetailEntity With {.ID = id & "-1", .ExportID = id, .StoreID = S, .ProductID = "R2-P", .Code = "",
            .Quantity = qty, .UnitPrice = 30, .Amount = qty * 30, .CostAmount = qty * 10})
    End Sub

    ''' <summary>The report table of the frmReportViewer that the last print showed (closed after).</summary>
    Private Shared Function Shown() As DataTable
        Dim viewer As frmReportViewer = Application.OpenForms.OfType(Of frmReportViewer)().Last()
        Dim tabs As TabControl = CType(viewer.CrystalReportViewer1.Controls(0), TabControl)
        Dim table As DataTable = CType(CType(tabs.TabPages(tabs.TabPages.Count - 1).Controls(0), DataGridView).DataSource, DataTable)
        viewer.Close()
        Return table
    End Function

    ''' <summary>The layout file the last print loaded into its frmReportViewer (closed after).</summary>
    Private Shared Function LayoutShown() As String
        Dim viewer As frmReportViewer = Application.OpenForms.OfType(Of frmReportViewer)().Last()
        Dim file As String = CType(viewer.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).FileName
        viewer.Close()
        Return file
    End Function

    ''' <summary>
    ''' Opens the form as Command does (with its menu item), sets March 2042, lets choose set its
    ''' other boxes, checks the output and clicks Print.
    ''' </summary>
    Private Sub Print(formName As String, Optional choose As Action(Of Form) = Nothing, Optional output As String = "radScreen")
        Dim item As String = MenuBus.GetItemByCommand(formName).itemID
        Dim frm As Form = CType(Activator.CreateInstance(GetType(frmReportViewer).Assembly.GetType("PresentationTier." & formName), item), Form)
        frm.MdiParent = main
        frm.Show()
        Application.DoEvents()
        Ctl(Of DateTimePicker)(frm, "datFromDate").Value = #3/1/2042#
        Ctl(Of DateTimePicker)(frm, "datToDate").Value = #3/31/2042#
        If choose IsNot Nothing Then choose(frm)
        Ctl(Of RadioButton)(frm, output).Checked = True
        Ctl(Of Button)(frm, "btnPrint").PerformClick()
        Application.DoEvents()
        frm.Close()
    End Sub

    Private Function Report(formName As String, Optional choose As Action(Of Form) = Nothing) As DataTable
        Print(formName, choose)
        Return Shown()
    End Function

    Private Shared Sub RemainInStore(frm As Form)
        Ctl(Of RadioButton)(frm, "radRemain").Checked = True
        Ctl(Of ComboBox)(frm, "cboStore").SelectedValue = S
    End Sub

    Private Shared Function Values(row As DataRow, ParamArray columns() As String) As Decimal()
        Return columns.Select(Function(c) CDec(row(c))).ToArray()
    End Function

    ''' <summary>Closing = opening + in - out, by store; the movements by product; under the minimum, 20 - 9 to buy.</summary>
    <Test>
    Public Sub Inventory_ClosesOnOpeningPlusInLessOut()
        Dim row As DataRow = Report("frmInventorySummary").Select("ma_kho = 'R2-S' AND ma_hang = 'R2-P'")(0)
        Assert.AreEqual({10D, 4D, 5D, 9D}, Values(row, "so_luong_ton_dau", "so_luong_nhap", "so_luong_xuat", "so_luong_ton_cuoi"))
        Assert.AreEqual({100D, 40D, 50D, 90D}, Values(row, "so_tien_ton_dau", "so_tien_nhap", "so_tien_xuat", "so_tien_ton_cuoi"))

        Dim lines As DataRow() = Report("frmInventoryDetail").Select("ma_hang = 'R2-P'", "ngay_chung_tu")
        Assert.AreEqual({"R2-E1", "0001", "R2-E2"}, lines.Select(Function(r) r("so_chung_tu").ToString()).ToArray())
        Assert.AreEqual({3D, 0D, 2D}, lines.Select(Function(r) CDec(r("so_luong_xuat"))).ToArray())

        Dim remind As DataRow = Report("frmRemindImport").Select("ProductID = 'R2-P'")(0)
        Assert.AreEqual({9D, 11D}, Values(remind, "CloseQty", "ImportQty"))
    End Sub

    ''' <summary>
    ''' frmInventorySummary by product, R2-S picked under Some: the stock of the picked store only,
    ''' not of CH01 (the user's other store, which holds R2-P2).
    ''' </summary>
    <Test>
    Public Sub Inventory_ByProductOfTheStoresPicked()
        ProductBus.AddNew(New ProductEntity With {.ID = "R2-P2", .Name = "R2 product 2", .UnitID = "KG"})
        InventoriesBus.AddNew(New InventoriesEntity With {.StoreID = "CH01", .ProductID = "R2-P2", .Year = 2042, .Code = "", .OpenQty = 1, .OpenAmt = 10})
        Dim byProduct As DataTable = Report("frmInventorySummary", Sub(f)
                                                                       Ctl(Of RadioButton)(f, "radProduct").Checked = True
                                                                       PickStore(f)
                                                                   End Sub)
        Assert.AreEqual({"R2-P"}, byProduct.Rows.Cast(Of DataRow).Select(Function(r) r("ma_hang").ToString()).ToArray())
    End Sub

    ''' <summary>Clicks Some and ticks store S in the store chooser it opens.</summary>
    Private Shared Sub PickStore(frm As Form)
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   Dim chooser As frmStoreChoice = Application.OpenForms.OfType(Of frmStoreChoice)().FirstOrDefault(Function(f) f.Visible)
                                   If chooser Is Nothing Then Return
                                   chooser.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem).Single(Function(i) i.Text = S).Checked = True
                                   CType(chooser.AcceptButton, Button).PerformClick()
                               End Sub
            t.Start()
            Ctl(Of RadioButton)(frm, "radSome").PerformClick()
        End Using
    End Sub

    ''' <summary>Revenue 150, cost 50; what is left to pay on each sale; the look-up's grid; the order to deliver.</summary>
    <Test>
    Public Sub Sales_TotalsByProductAndCustomer()
        Dim row As DataRow = Report("frmSaleSummaryBook").Select("ma_hang = 'R2-P'")(0)
        Assert.AreEqual({5D, 150D, 50D, 100D}, Values(row, "so_luong", "doanh_thu", "tien_von", "chenh_lech"))
        Assert.AreEqual(2, Report("frmSaleDetailBook").Select("ma_khach_hang = 'R2-C'").Length)

        Dim remain As DataRow() = Report("frmReceivableCustomerRetailBook", AddressOf RemainInStore).Select("ma_khach_hang = 'R2-C'", "so_chung_tu")
        Assert.AreEqual({70D, 60D}, remain.Select(Function(r) CDec(r("con_lai"))).ToArray())

        Dim lookup As New frmLookupSale(CInt(MenuBus.GetItemByCommand("frmLookupSale").itemID))
        lookup.Show()
        Ctl(Of DateTimePicker)(lookup, "dtpFromDate").Value = #3/1/2042#
        Ctl(Of DateTimePicker)(lookup, "dtpToDate").Value = #3/31/2042#
        Ctl(Of Button)(lookup, "btnExcute").PerformClick()
        Dim found As DataRow = CType(Ctl(Of DataGridView)(lookup, "dgResult").DataSource, DataTable).Select("ID = 'R2-C'")(0)
        lookup.Close()
        Assert.AreEqual({150D, 50D, 100D}, Values(found, "Amount", "CostAmount", "PriceDiff"))

        Dim delivery As New frmRemindDelivery(CInt(MenuBus.GetItemByCommand("frmRemindDelivery").itemID))
        delivery.Show()
        Ctl(Of DateTimePicker)(delivery, "dtpFromDate").Value = #3/1/2042#
        Ctl(Of DateTimePicker)(delivery, "dtpToDate").Value = #3/31/2042#
        Ctl(Of Button)(delivery, "btnExcute").PerformClick()
        Dim order As DataGridViewRow = Ctl(Of DataGridView)(delivery, "dgResult").Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("colOtherTransID").Value) = "R2-O")
        Assert.AreEqual({"0001", "R2 note", "R2 customer", "R2 street", "R2 area"},
                        {"colOderNumber", "colDescription", "colObjectName", "colAddress", "colAreaName"}.Select(Function(c) CStr(order.Cells(c).Value)).ToArray())
        delivery.Close()
    End Sub

    ''' <summary>
    ''' The sale detail book by store with the user's first store picked (not R2-S) lists no sale of R2-S,
    ''' also when printed again after a print by customer.
    ''' </summary>
    <Test>
    Public Sub SaleDetailBook_StoresPickedStayAfterAnotherBreakdown()
        Dim frm As New frmSaleDetailBook(MenuBus.GetItemByCommand("frmSaleDetailBook").itemID) With {.MdiParent = main}
        frm.Show()
        Application.DoEvents()
        Ctl(Of DateTimePicker)(frm, "datFromDate").Value = #3/1/2042#
        Ctl(Of DateTimePicker)(frm, "datToDate").Value = #3/31/2042#
        Ctl(Of RadioButton)(frm, "radStore").Checked = True
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   Dim chooser As Form = Application.OpenForms.OfType(Of frmStoreChoice)().FirstOrDefault()
                                   If chooser Is Nothing Then Return
                                   For Each row As ListViewItem In chooser.Controls.OfType(Of ListView)().Single().Items
                                       row.Checked = (row.Text = mStoreID)
                                   Next
                                   chooser.AcceptButton.PerformClick()
                               End Sub
            t.Start()
            Ctl(Of RadioButton)(frm, "radSome").PerformClick()
        End Using
        Dim printed As New List(Of DataTable)
        For Each breakdown As String In {"radStore", "radCustomer", "radStore"}
            Ctl(Of RadioButton)(frm, breakdown).Checked = True
            Ctl(Of Button)(frm, "btnPrint").PerformClick()
            Application.DoEvents()
            printed.Add(Shown())
        Next
        frm.Close()
        Assert.AreNotEqual(S, mStoreID)
        Assert.AreEqual(0, printed(0).Select("ma_kho = 'R2-S'").Length)
        Assert.AreEqual(0, printed(2).Select("ma_kho = 'R2-S'").Length)
    End Sub

    ''' <summary>
    ''' Customer: 500 + 150 - (20 + 100) = 530 owed; vendor: 300 - 120 = 180 owed to him; their
    ''' books in the forms' own views (the vendor's searched for the add-debit voucher of 300) and the
    ''' payable book's own layout; the old debt; the store's vouchers by day.
    ''' </summary>
    <Test>
    Public Sub Debts_CloseOnOpeningPlusDebitLessCredit()
        Dim customer As DataRow = Report("frmReceivableSummaryBook").Select("ma_doi_tuong = 'R2-C'")(0)
        Assert.AreEqual({500D, 150D, 120D, 530D}, Values(customer, "no_dau_ky", "no_phat_sinh", "co_phat_sinh", "no_cuoi_ky"))
        Dim vendor As DataRow = Report("frmPayableSummaryBook").Select("VendorID = 'R2-V'")(0)
        Assert.AreEqual({0D, 120D, 300D, 180D}, Values(vendor, "OpenCredit", "Debit", "Credit", "CloseCredit"))

        Print("frmReceivableDetailBook", Nothing, "radForm")
        Dim receivable As Form = main.MdiChildren.OfType(Of frmReceivableDetailBook_View)().Single()
        Ctl(Of ComboBox)(receivable, "cboObject").SelectedValue = "R2-C"
        Assert.AreEqual({"500", "150", "120", "530"}, {"lblOpenDebit_value", "lblArisingDebit_value", "lblArisingCredit_value", "lblCloseDebit_value"}.Select(Function(n) Ctl(Of Label)(receivable, n).Text).ToArray())
        Assert.AreEqual(4, CType(Ctl(Of DataGridView)(receivable, "dgResult").DataSource, DataTable).Rows.Count)
        receivable.Close()
        Print("frmPayableDetailBook", Nothing, "radForm")
        Dim payable As Form = main.MdiChildren.OfType(Of frmPayableDetailBook_View)().Single()
        Ctl(Of ComboBox)(payable, "cboObject").SelectedValue = "R2-V"
        Assert.AreEqual({"120", "300", "180"}, {"lblArisingDebit_value", "lblArisingCredit_value", "lblRemain_value"}.Select(Function(n) Ctl(Of Label)(payable, n).Text).ToArray())
        Ctl(Of ComboBox)(payable, "cboSearch").SelectedValue = "GD_AddDebit_13"
        Ctl(Of Control)(payable, "txtSearchAmount").Text = "300"
        Ctl(Of Button)(payable, "btnSearch").PerformClick()
        Assert.AreEqual({"R2-DV"}, CType(Ctl(Of DataGridView)(payable, "dgResult").DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ID"))).ToArray())
        payable.Close()
        Print("frmPayableDetailBook")
        StringAssert.EndsWith("\Accounting\PayableDetailBook.rpt", LayoutShown())

        Assert.AreEqual(530D, CDec(Report("frmOldDebt_Customer").Select("ma_doi_tuong = 'R2-C'")(0)("so_tien_no")))
        Dim journal As DataTable = Report("frmJournalBook", Sub(f) Ctl(Of ComboBox)(f, "cboStore").SelectedValue = S)
        Assert.AreEqual({"Export", "Receipt", "Payment", "Export"},
                        journal.Select("loai_chung_tu IN ('Export', 'Receipt', 'Payment')", "ngay_chung_tu").Select(Function(r) r("loai_chung_tu").ToString()).ToArray())
    End Sub

    ''' <summary>
    ''' The payable summary's own view: a store picked shows only the vendors of that store
    ''' (Vendor_Store); all stores show every vendor.
    ''' </summary>
    <Test>
    Public Sub PayableSummaryView_StorePicked_ShowsItsVendors()
        Vendor_StoreBus.Save(New Vendor_StoreEntity("R2-V", S))
        VendorBus.AddNew(New VendorEntity With {.ID = "R2-W", .Name = "R2 vendor 2"})
        PayableBalanceBus.AddNew(New PayableBalanceEntity With {.VendorID = "R2-W", .Year = 2042, .StoreID = S, .OpenCredit = 50})
        Print("frmPayableSummaryBook", Nothing, "radForm")
        Dim view As Form = main.MdiChildren.OfType(Of frmPayableSummaryBook_View)().Single()
        Dim listed = Function() CType(Ctl(Of DataGridView)(view, "dgResult").DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("VendorID"))).ToArray()
        Dim all = listed()
        Ctl(Of ComboBox)(view, "cboStore").SelectedValue = S
        Dim inStore = listed()
        view.Close()
        CollectionAssert.IsSubsetOf({"R2-V", "R2-W"}, all)
        CollectionAssert.Contains(inStore, "R2-V")
        CollectionAssert.DoesNotContain(inStore, "R2-W")
    End Sub

    ''' <summary>The receivable summary in its view, sorted by closing debt: the customer link clicked opens that customer's book.</summary>
    <Test>
    Public Sub ReceivableSummaryView_SortedGridOpensTheCustomerClicked()
        CustomerBus.AddNew(New CustomerEntity With {.ID = "R2-D", .Name = "R2 debtor", .AreaID = "R2-K"})
        Customer_StoreBus.AddNew(New Customer_StoreEntity("R2-D", S))
        ReceivableBalanceBus.AddNew(New ReceivableBalanceEntity With {.CustomerID = "R2-D", .Year = 2042, .StoreID = S, .OpenDebit = 900000})
        Print("frmReceivableSummaryBook", Nothing, "radForm")
        Dim summary As Form = main.MdiChildren.OfType(Of frmReceivableSummaryBook_View)().Single()
        Dim grid As DataGridView = Ctl(Of DataGridView)(summary, "dgResult")
        grid.Sort(grid.Columns("colCloseDebit"), ComponentModel.ListSortDirection.Descending)
        Dim clicked As String = CStr(grid.Rows(0).Cells("colObject").Value)
        Dim first As String = CStr(CType(grid.DataSource, DataTable).Rows(0)("Object"))
        summary.GetType().GetMethod("dgResult_CellContentClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(summary, {grid, New DataGridViewCellEventArgs(grid.Columns("colObject").Index, 0)})
        Dim detail As frmReceivableDetailBook_View = main.MdiChildren.OfType(Of frmReceivableDetailBook_View)().Single()
        Dim opened As String = detail.strObject
        detail.Close()
        summary.Close()
        Assert.AreEqual("R2-D", clicked)
        Assert.AreNotEqual(clicked, first, "the sort moved the row")
        Assert.AreEqual(clicked, opened)
    End Sub

    ''' <summary>With all stores (the blank one) the receivable book lists the customers of the user's stores.</summary>
    <Test>
    Public Sub ReceivableBook_ListsTheCustomersOfAllStores()
        Dim frm As New frmReceivableDetailBook(MenuBus.GetItemByCommand("frmReceivableDetailBook").itemID) With {.MdiParent = main}
        frm.Show()
        Dim customers As String() = Ctl(Of ComboBox)(frm, "cboObject").Items.Cast(Of ObjectForComboBox)().Select(Function(o) o.ValueMember).ToArray()
        frm.Close()
        CollectionAssert.Contains(customers, "R2-C")
    End Sub

    ''' <summary>The sale as frmPrintGeneral prints it: its line, total, paid and the debt before.</summary>
    <Test>
    Public Sub VoucherPrint_ShowsTheSale()
        mItemID = MenuBus.GetItemByCommand("frmExport").itemID
        Dim frm As New frmPrintGeneral("export", "R2-E1", "export")
        frm.Show()
        Ctl(Of Button)(frm, "btnAccept").PerformClick()
        frm.Close()
        Dim row As DataRow = Shown().Rows(0)
        Assert.AreEqual("R2-P", row("Ma_hang"))
        Assert.AreEqual({3D, 90D, 20D, 500D, 570D}, Values(row, "So_luong", "So_tien", "Tra_ky_nay", "No_ky_truoc", "So_du_no"))
    End Sub

    ''' <summary>
    ''' The hide-import-price setting picks the layout: frmInventoryDetail loads another file with it
    ''' off than on; the inner transfer's print loads its HideImportPrice layout only with it on.
    ''' </summary>
    <Test>
    Public Sub HideImportPrice_PicksTheLayout()
        Dim saved As Boolean = mIsHideImportPrice
        Dim detail As New List(Of String)
        Dim transfer As New List(Of String)
        Try
            For Each hide As Boolean In {True, False}
                mIsHideImportPrice = hide
                Print("frmInventoryDetail")
                detail.Add(LayoutShown())
                Dim frm As New frmPrintGeneral("innerexport", "R2-IX", "innerexport")
                frm.Show()
                Ctl(Of Button)(frm, "btnAccept").PerformClick()
                frm.Close()
                transfer.Add(LayoutShown())
            Next
        Finally
            mIsHideImportPrice = saved
        End Try
        Assert.AreNotEqual(detail(0), detail(1))
        StringAssert.EndsWith("Reports\OutputInnerTransferHideImportPrice.rpt", transfer(0))
        StringAssert.EndsWith("Reports\OutputInnerTransfer.rpt", transfer(1))
    End Sub

    ''' <summary>
    ''' "excel" writes the report's tables to Temp\&lt;layout name&gt;.xls; opening it afterwards
    ''' finds no program here and shows the error, which is answered.
    ''' </summary>
    <Test>
    Public Sub Excel_WritesTheReportFile()
        Dim file As String = mTempFolder & "\SaleSummaryBook_Product.xls"
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Answering(DialogResult.OK, Sub() Print("frmSaleSummaryBook", Nothing, "radExcel"))
        StringAssert.Contains("R2 product", IO.File.ReadAllText(file))
    End Sub
End Class
