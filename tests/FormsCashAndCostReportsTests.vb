Imports System.IO
Imports EntityTier
Imports BussinessTier
Imports PresentationTier
Imports SMmodule.SMmodule

''' <summary>
''' Report forms behind Session.LogIn, over a fixed set of vouchers of February 2041 (and their
''' January openings) in store R1-S, saved through the Bus classes: each form's "screen" shows the
''' report's rows in frmReportViewer (database/40_reports.sql computes them); "excel" writes them.
''' </summary>
<TestFixture>
Public Class FormsCashAndCostReportsTests
    Const S As String = "R1-S"
    Private main As Form
    Private messages As List(Of String)
    Private tempFolder As String

    <OneTimeSetUp>
    Public Sub Vouchers()
        Call New DbSetup().PointAtTestDatabase()
        DataAccessTier.BaseData.con = Nothing
        Session.LogIn()
        main = New Form With {.IsMdiContainer = True}
        main.Show()
        StoreBus.AddNew(New StoreEntity With {.ID = S, .Name = "R1"})
        User_StoreBus.AddNew(New User_StoreEntity With {.UserID = mUserID, .StoreID = S, .IsPrimary = False})
        EmployeeBus.AddNew(New EmployeeEntity With {.ID = "R1-E", .Name = "R1 employee"})
        ContractorBus.AddNew(New ContractorEntity With {.ID = "R1-K", .Name = "R1 contractor"})
        CustomerBus.AddNew(New CustomerEntity With {.ID = "R1-C", .Name = "R1 customer", .ContractorID = "R1-K"})
        VendorBus.AddNew(New VendorEntity With {.ID = "R1-V", .Name = "R1 vendor"})
        ProductBus.AddNew(New ProductEntity With {.ID = "R1-P", .Name = "R1 product", .UnitID = "KG"})
        BankBus.AddNew(New BankEntity With {.ID = "R1-B", .Name = "R1 bank"})
        ' Cash: 1000 in and 200 advanced in January; in February 300 + 50 in, 100 + 70 + 40 out.
        AddCashBus.AddNew(New AddCashEntity With {.ID = "R1-AC", .RootID = "R1-AC", .Status = 1, .Number = "AC1", .Date = #1/5/2041#, .Amount = 1000, .StoreID = S})
        Pay("R1-PC1", 4, "R1-E", 200, #1/20/2041#)
        Receive("R1-RC1", "1", "R1-C", 300, #2/3/2041#)
        Pay("R1-PC2", 4, "R1-E", 100, #2/5/2041#)
        Pay("R1-PC3", 5, "R1-K", 70, #2/6/2041#)
        Pay("R1-PC4", 3, "", 40, #2/7/2041#)
        Receive("R1-RC2", "2", "R1-E", 50, #2/10/2041#)
        ' Bank R1-B: 500 in January; 120 in and 80 out in February.
        AddCashInBankBus.AddNew(New AddCashInBankEntity With {.ID = "R1-AB", .RootID = "R1-AB", .Status = 1, .Date = #1/6/2041#, .Amount = 500, .StoreID = S, .BankID = "R1-B"})
        ReceiptBankBus.AddNew(New ReceiptBankEntity With {.ID = "R1-RB", .RootID = "R1-RB", .Status = 1, .ReceiptBankType = 1, .ObjectID = "R1-C", .Amount = 120, .Date = #2/11/2041#, .StoreID = S, .BankID = "R1-B"})
        PaymentBankBus.AddNew(New PaymentBankEntity With {.ID = "R1-PB", .RootID = "R1-PB", .Status = 1, .PaymentBankType = "1", .ObjectID = "R1-V", .Amount = 80, .Date = #2/12/2041#, .StoreID = S, .BankID = "R1-B"})
        ' Bought 10 at 50 (+ tax 50), the expense of 40 apportioned to it; sold 4 at 80 (cost 50 each,
        ' discount 20), 2 sold internally at 90; other income 60.
        ' ImportBus names its actions with hidden strings, so the purchase's header goes in by SQL.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO Import (ID, RootID, Status, Num, Date, ObjectID, StoreID) VALUES (@ID, @ID, 1, '0001', @Date, 'R1-V', @S)", DataAccessTier.BaseData.OpenConnection())
            cmd.Parameters.AddWithValue("@ID", "R1-I")
            cmd.Parameters.AddWithValue("@Date", #2/2/2041#)
            cmd.Parameters.AddWithValue("@S", S)
            cmd.ExecuteNonQuery()
        End Using
        ImportDetailBus.AddNew(New ImportDetailEntity With {.ID = "R1-ID", .ImportID = "R1-I", .StoreID = S, .ProductID = "R1-P", .Code = "", .Quantity = 10, .UnitPrice = 50, .Amount = 500, .TaxAmount = 50})
        Payment_impdtBus.AddNew(New Payment_impdtEntity With {.PaymentID = "R1-PC4", .ImportDetailID = "R1-ID", .Amount = 40, .ApportionType = 1})
        ExportBus.AddNew(New ExportEntity With {.ID = "R1-X", .RootID = "R1-X", .Status = 1, .Number = "0001", .Date = #2/4/2041#, .CustomerID = "R1-C", .StoreID = S, .DiscountAmount = 20, .ReceivedAmount = 0})
        ExportDetailBus.AddNew(New ExportDetailEntity With {.ID = "R1-XD", .ExportID = "R1-X", .StoreID = S, .ProductID = "R1-P", .Code = "", .Quantity = 4, .UnitPrice = 80, .Amount = 320, .TaxAmount = 32, .CostAmount = 200})
        IncomeVoucherBus.AddNew(New IncomeVoucherEntity With {.ID = "R1-IV", .RootID = "R1-IV", .Status = 1, .Date = #2/8/2041#, .ObjectID = "R1-C", .IncomeID = "R1-IN", .Amount = 60, .StoreID = S})
        InnerExportBus.AddNew(New InnerExportEntity With {.ID = "R1-IE", .RootID = "R1-IE", .Status = 1, .Date = #2/15/2041#, .CustomerID = "R1-C", .EmployeeID = "R1-E", .StoreID = S})
        InnerExportDetailBus.AddNew(New InnerExportDetailEntity With {.ID = "R1-IED", .InnerExportID = "R1-IE", .StoreID = S, .ProductID = "R1-P", .Code = "", .Quantity = 2, .UnitPrice = 90, .Amount = 180, .CostAmount = 100})
        tempFolder = mTempFolder
        mTempFolder = Path.Combine(TestContext.CurrentContext.TestDirectory, "Temp")
    End Sub

    <OneTimeTearDown>
    Public Sub CloseMain()
        mTempFolder = tempFolder
        main.Close()
    End Sub

    Private Shared Sub Pay(id As String, type As Integer, objectID As String, amount As Double, day As Date, Optional store As String = S)
        PaymentBus.AddNew(New PaymentEntity With {.ID = id, .RootID = id, .Status = 1, .PaymentType = type, .VendorID = objectID,
            .ExpenseID = If(type = 3, "R1-EX", ""), .Amount = amount, .Date = day, .Number = id, .StoreID = store})
    End Sub

    Private Shared Sub Receive(id As String, type As String, objectID As String, amount As Double, day As Date)
        ReceiptBus.AddNew(New ReceiptEntity With {.ID = id, .RootID = id, .Status = 1, .ReceiptType = type, .CustomerID = objectID,
            .Amount = amount, .Date = day, .Number = id, .StoreID = S})
    End Sub

    ''' <summary>Runs action, answering OK to every message box it shows; gives their texts.</summary>
    Private Shared Function Answering(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If box.GetType().Name <> "MessageBoxForm" OrElse box.DialogResult = DialogResult.OK Then Continue For
                                       texts.Add(String.Join(" ", box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                           .Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) f.GetValue(box))))
                                       box.DialogResult = DialogResult.OK
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>Runs act, ticking the row id in the list of the chooser it opens and accepting; gives whether the chooser listed it.</summary>
    Private Shared Function Choosing(act As Action, list As String, id As String) As Boolean
        Dim listed As Boolean
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   Dim chooser As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If chooser Is Nothing Then Return
                                   For Each row As ListViewItem In Ctl(Of ListView)(chooser, list).Items
                                       If row.Text = id Then row.Checked = True : listed = True
                                   Next
                                   Ctl(Of Button)(chooser, "btnAccept").PerformClick()
                               End Sub
            t.Start()
            act()
        End Using
        Return listed
    End Function

    ''' <summary>
    ''' Opens the form as the menu does (Command, with the menu item of the form's command), sets the period, lets choose set its other boxes, checks the
    ''' output option and clicks Print; gives the report table of the frmReportViewer shown.
    ''' </summary>
    Private Function Report(formName As String, from As Date, till As Date, Optional choose As Action(Of Form) = Nothing,
                            Optional output As String = "radScreen") As DataTable
        Dim frm As Form = CType(Activator.CreateInstance(GetType(frmReportViewer).Assembly.GetType("PresentationTier." & formName), MenuBus.GetItemByCommand(formName).itemID), Form)
        frm.MdiParent = main
        Assert.IsEmpty(Answering(AddressOf frm.Show), formName & " opens")
        Application.DoEvents()
        Ctl(Of DateTimePicker)(frm, "datFromDate").Value = from
        Ctl(Of DateTimePicker)(frm, "datToDate").Value = till
        If choose IsNot Nothing Then choose(frm)
        Ctl(Of RadioButton)(frm, output).Checked = True
        Dim before As Integer = Application.OpenForms.OfType(Of frmReportViewer)().Count()
        messages = Answering(Sub() Ctl(Of Button)(frm, "btnPrint").PerformClick())
        Application.DoEvents()
        frm.Close()
        Dim viewers = Application.OpenForms.OfType(Of frmReportViewer)().ToList()
        If output <> "radScreen" Then Return Nothing
        Assert.IsEmpty(messages, formName)
        Assert.AreEqual(before + 1, viewers.Count, formName & " shows its report")
        Dim viewer As frmReportViewer = viewers.Last()
        Dim tabs As TabControl = CType(viewer.CrystalReportViewer1.Controls(0), TabControl)
        Dim table As DataTable = CType(CType(tabs.TabPages(1).Controls(0), DataGridView).DataSource, DataTable)
        viewer.Close()
        Return table
    End Function

    Private Shared Function Sum(table As DataTable, column As String) As Decimal
        Return table.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r(column)))
    End Function

    Private Shared Sub InStore(frm As Form)
        Ctl(Of ComboBox)(frm, "cboStore").SelectedValue = S
    End Sub

    <Test>
    Public Sub CashAndBankBooks_CloseOnOpeningPlusInLessOut()
        Dim cash As DataTable = Report("frmCashBook", #2/1/2041#, #2/28/2041#, AddressOf InStore)
        Assert.AreEqual(5, cash.Rows.Count)
        Assert.AreEqual(800D, CDec(cash.Rows(0)("ton_dau_ky")))
        Assert.AreEqual({350D, 210D}, {Sum(cash, "so_tien_thu"), Sum(cash, "so_tien_chi")})
        Assert.AreEqual(940D, CDec(cash.Rows(4)("ton")))
        Assert.AreEqual(940D, CDec(cash.Rows(0)("ton_cuoi_ky")))

        Dim bank As DataTable = Report("frmCashInBank", #2/1/2041#, #2/28/2041#, Sub(f) Ctl(Of ComboBox)(f, "cboObject").SelectedValue = "R1-B")
        Assert.AreEqual(2, bank.Rows.Count)
        Assert.AreEqual({500D, 540D}, {CDec(bank.Rows(0)("ton_dau_ky")), CDec(bank.Rows(1)("ton_cuoi_ky"))})
    End Sub

    ''' <summary>Sales 320 less discount 20, cost 200, other income 60, expense 40.</summary>
    <Test>
    Public Sub IncomeStatements_PeriodAndDay()
        Dim month As DataTable = Report("frmIncomeStatement", #2/1/2041#, #2/28/2041#, AddressOf InStore)
        Assert.AreEqual({320D, 20D, 300D, 200D, 100D, 60D, 40D, 120D}, month.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("amount"))).ToArray())
        Assert.AreEqual(120D, CDec(month.Rows(7)("accumulate")))

        Dim day As DataTable = Report("frmIncomeStatement_Date", #2/4/2041#, #2/4/2041#, AddressOf InStore)
        Assert.AreEqual({100D, 100D}, {CDec(day.Rows(7)("amount")), CDec(day.Rows(7)("accumulate"))})
    End Sub

    ''' <summary>Employee: 200 advanced in January, 100 more and 50 returned in February; a contractor: his customer's sales, 70 paid to him.</summary>
    <Test>
    Public Sub AdvancesAndContractorSales()
        Dim advance As DataRow = Report("frmAdvanceSummaryBook", #2/1/2041#, #2/28/2041#, Sub(f) Ctl(Of ComboBox)(f, "cboObject").SelectedValue = "R1-E").Select("ma_nhan_vien = 'R1-E'")(0)
        Assert.AreEqual({200D, 100D, 50D, 250D}, {CDec(advance("du_dau_ky")), CDec(advance("tam_ung")), CDec(advance("hoan_ung")), CDec(advance("du_cuoi_ky"))})
        Dim detail As DataRow() = Report("frmAdvanceDetailBook", #2/1/2041#, #2/28/2041#).Select("ma_nhan_vien = 'R1-E'")
        Assert.AreEqual({300D, 250D}, detail.Select(Function(r) CDec(r("du_cuoi_ky"))).ToArray())

        Dim sales As DataTable = Report("frmContractorSaleSummaryBook", #2/1/2041#, #2/28/2041#)
        Assert.AreEqual(320D, CDec(sales.Select("ma_dai_ly = 'R1-K' AND ma_khach_hang = 'R1-C'")(0)("doanh_thu")))
        Dim paid As DataRow = Report("frmContractorPaidSummaryBook", #2/1/2041#, #2/28/2041#).Select("VendorID = 'R1-K'")(0)
        Assert.AreEqual({0D, 70D, 70D}, {CDec(paid("OpenDebit")), CDec(paid("Debit")), CDec(paid("CloseDebit"))})
        ' The detail book's "form" shows the payments in the payable book's view.
        Report("frmContractorPaidDetailBook", #2/1/2041#, #2/28/2041#, output:="radForm")
        Assert.IsEmpty(messages)
        Dim view As Form = Application.OpenForms.OfType(Of frmPayableSummaryBook_View)().Last()
        Dim shown As DataTable = CType(Ctl(Of DataGridView)(view, "dgResult").DataSource, DataTable)
        view.Close()
        Assert.AreEqual(70D, CDec(shown.Select("ID = 'R1-PC3'")(0)("Debit")))
    End Sub

    ''' <summary>An employee picked, then another store: the employee combo is blanked, and the advance books list every employee again.</summary>
    <Test>
    Public Sub Advances_StoreChangeDropsTheEmployeePicked()
        Dim pickThenStore As Action(Of Form) = Sub(f)
                                                   Ctl(Of ComboBox)(f, "cboObject").SelectedValue = "ADMIN"
                                                   InStore(f)
                                                   Assert.AreEqual(-1, Ctl(Of ComboBox)(f, "cboObject").SelectedIndex)
                                               End Sub
        Assert.AreEqual(1, Report("frmAdvanceSummaryBook", #2/1/2041#, #2/28/2041#, pickThenStore).Select("ma_nhan_vien = 'R1-E'").Length)
        Assert.AreEqual(2, Report("frmAdvanceDetailBook", #2/1/2041#, #2/28/2041#, pickThenStore).Select("ma_nhan_vien = 'R1-E'").Length)
    End Sub

    ''' <summary>Contractor R1-K2 paid 100 in January and 400 twice in February (from another store): the view sums them once each.</summary>
    <Test>
    Public Sub ContractorPaidDetail_ViewSumsOpeningPaidClosing()
        ContractorBus.AddNew(New ContractorEntity With {.ID = "R1-K2", .Name = "R1 contractor 2"})
        Pay("R1-KP0", 5, "R1-K2", 100, #1/10/2041#, "R1-S2")
        Pay("R1-KP1", 5, "R1-K2", 400, #2/5/2041#, "R1-S2")
        Pay("R1-KP2", 5, "R1-K2", 400, #2/15/2041#, "R1-S2")
        Report("frmContractorPaidDetailBook", #2/1/2041#, #2/28/2041#, output:="radForm")
        Dim view As Form = Application.OpenForms.OfType(Of frmPayableSummaryBook_View)().Last()
        Ctl(Of Control)(view, "txtObjectName").Text = "R1 contractor 2"
        Ctl(Of Button)(view, "btnSearch").PerformClick()
        Dim sums As String() = {"lblOpenDebit_value", "lblArisingDebit_value", "lblCloseDebit_value"}.Select(Function(n) Ctl(Of Label)(view, n).Text).ToArray()
        view.Close()
        Assert.AreEqual({"100", "800", "900"}, sums)
    End Sub

    ''' <summary>Bought 10 at 50 with tax 50; the expense of 40 apportioned to that line.</summary>
    <Test>
    Public Sub PurchasesAndApportionedCosts()
        Dim byVendor As DataTable = Report("frmImportSummaryBook", #2/1/2041#, #2/28/2041#, Sub(f) Ctl(Of RadioButton)(f, "radByVendor").Checked = True)
        Dim row As DataRow = byVendor.Select("nhom = 'R1-V'")(0)
        Assert.AreEqual({10D, 500D, 550D}, {CDec(row("so_luong")), CDec(row("thanh_tien")), CDec(row("tong_cong"))})
        Assert.AreEqual(550D, CDec(Report("frmImportDetailBook", #2/1/2041#, #2/28/2041#).Select("ImportID = 'R1-I'")(0)("tong_cong")))

        Dim cost As DataRow = Report("frmApportionCostSummaryBook", #2/1/2041#, #2/28/2041#).Select("ma_hang = 'R1-P'")(0)
        Assert.AreEqual({40D, 540D, 54D}, {CDec(cost("chi_phi_phan_bo")), CDec(cost("tong_cong")), CDec(cost("don_gia_von"))})
        For Each detail In {"frmApportionCostDetailBook", "frmApportionCostDetailBook_Product"}
            Assert.AreEqual(40D, CDec(Report(detail, #2/1/2041#, #2/28/2041#).Select("PaymentID = 'R1-PC4'")(0)("chi_phi_phan_bo")), detail)
        Next
    End Sub

    ''' <summary>By product with R1-P ticked in the chooser: the summary's row (no purchase lines), the detail's line.</summary>
    <Test>
    Public Sub Purchases_ByProductPicked()
        Dim listed As Boolean
        Dim pick As Action(Of Form) = Sub(f)
                                          Ctl(Of RadioButton)(f, "radProduct").Checked = True
                                          listed = Choosing(Sub() Ctl(Of RadioButton)(f, "radSome").PerformClick(), "lsvProduct", "R1-P")
                                      End Sub
        Dim summary As DataTable = Report("frmImportSummaryBook", #2/1/2041#, #2/28/2041#, pick)
        Assert.IsFalse(summary.Columns.Contains("DetailID"))
        Assert.AreEqual({10D, 550D}, {CDec(summary.Rows(0)("so_luong")), CDec(summary.Rows(0)("tong_cong"))})
        Dim detail As DataTable = Report("frmImportDetailBook", #2/1/2041#, #2/28/2041#, pick)
        Assert.IsTrue(listed, "frmImportDetailBook's chooser lists R1-P")
        Assert.AreEqual({"R1-ID"}, detail.Rows.Cast(Of DataRow).Select(Function(r) r("DetailID").ToString()).ToArray())
    End Sub

    ''' <summary>Another product picked in the by-product view, then the by-stock view: it lists the cost apportioned to R1-P.</summary>
    <Test>
    Public Sub ApportionCostByStock_ProductPickedBeforeIsDropped()
        ProductBus.AddNew(New ProductEntity With {.ID = "R1-P2", .Name = "R1 product 2", .UnitID = "KG"})
        Dim pickThenStock As Action(Of Form) = Sub(f)
                                                   Choosing(Sub() Ctl(Of RadioButton)(f, "radSome").PerformClick(), "lsvProduct", "R1-P2")
                                                   Ctl(Of RadioButton)(f, "radStock").Checked = True
                                               End Sub
        Assert.AreEqual(1, Report("frmApportionCostDetailBook_Product", #2/1/2041#, #2/28/2041#, pickThenStock).Select("PaymentID = 'R1-PC4'").Length)
    End Sub

    <Test>
    Public Sub ExpensesOtherIncomeAndInternalSales()
        Assert.AreEqual(40D, Report("frmExpenseDetail", #2/1/2041#, #2/28/2041#).Select("ma_kho = 'R1-S'").Sum(Function(r) CDec(r("so_tien"))))
        Assert.AreEqual(40D, CDec(Report("frmExpenseSummaryBook", #2/1/2041#, #2/28/2041#).Select("ma_kho = 'R1-S'")(0)("so_tien")))
        Assert.AreEqual(60D, CDec(Report("frmIncomeVoucherSummary", #2/1/2041#, #2/28/2041#).Select("ma_doanh_thu = 'R1-IN'")(0)("so_tien")))
        Assert.AreEqual(60D, CDec(Report("frmIncomeVoucherDetail", #2/1/2041#, #2/28/2041#).Select("nhom = 'R1-C'")(0)("so_tien")))
        Dim inner As DataRow = Report("frmInnerSaleSummaryBook", #2/1/2041#, #2/28/2041#).Select("nhom = 'R1-P'")(0)
        Assert.AreEqual({180D, 100D, 80D}, {CDec(inner("doanh_thu")), CDec(inner("tien_von")), CDec(inner("chenh_lech"))})
        Assert.AreEqual(180D, CDec(Report("frmInnerSaleDetailBook", #2/1/2041#, #2/28/2041#).Select("InnerExportID = 'R1-IE'")(0)("doanh_thu")))
    End Sub

    ''' <summary>
    ''' "excel" writes the report's tables to Temp\&lt;layout name&gt;.xls; opening it afterwards
    ''' finds no program here and shows the error, which is answered.
    ''' </summary>
    <Test>
    Public Sub Excel_WritesTheReportFile()
        Dim file As String = mTempFolder & "\Daily.xls"
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Report("frmCashBook", #2/1/2041#, #2/28/2041#, AddressOf InStore, "radExcel")
        Assert.AreEqual(1, messages.Count)
        Dim text As String = IO.File.ReadAllText(file)
        StringAssert.Contains("R1-RC1", text)
        StringAssert.Contains("940", text)
    End Sub
End Class
