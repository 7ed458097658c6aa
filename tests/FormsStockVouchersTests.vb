Imports EntityTier
Imports SMmodule.SMmodule
Imports BussinessTier
Imports PresentationTier

''' <summary>
''' The stock vouchers (transfer between stores, return to a vendor, direct purchase delivered to a
''' customer, inner exports) through their forms, opened as Command opens them (inside an MDI main
''' window, behind Session.LogIn): a new voucher gets a number, takes lines, is saved through the
''' form's own buttons and read back from the database; shown again, edited, deleted and printed
''' where the hidden strings allow (see each test). Message boxes are answered by the test. Keys
''' and texts of their own (T17...).
''' </summary>
<TestFixture>
Public Class FormsStockVouchersTests
    Private main As Form

    <OneTimeSetUp>
    Public Sub LogIn()
        Call New DbSetup().PointAtTestDatabase()
        DataAccessTier.BaseData.con = Nothing
        ' Without AppConfigs.xml beside the runner the start says so in a message box.
        Answering(DialogResult.OK, AddressOf Session.LogIn)
        ' The forms write dates in the short date pattern mSetSystemInfo_V sets and read them back.
        mSetSystemInfo_V()
        main = New Form With {.IsMdiContainer = True}
        main.Show()
    End Sub

    <OneTimeTearDown>
    Public Sub CloseMain()
        main.Close()
    End Sub

    ''' <summary>Opens a voucher form as Command does, for the menu item that starts it.</summary>
    Private Function Open(ByVal type As Type, ByVal itemID As String) As Form
        mItemID = itemID
        Dim frm As Form = CType(Activator.CreateInstance(type, itemID), Form)
        frm.MdiParent = main
        Answering(DialogResult.OK, Sub() frm.Show())
        Return frm
    End Function

    Private Shared Sub Click(ByVal frm As Form, ByVal name As String, Optional ByVal answer As DialogResult = DialogResult.OK)
        Answering(answer, Sub() Ctl(Of Button)(frm, name).PerformClick())
    End Sub

    ''' <summary>
    ''' Types a line into a grid's row as a user does: the grid takes the focus, then each cell is
    ''' edited in turn (the form gives the grid its rows).
    ''' </summary>
    Private Shared Sub TypeLine(ByVal frm As Form, ByVal grid As String, ByVal row As Integer, ByVal values As Object(,))
        Dim dg As DataGridView = Ctl(Of DataGridView)(frm, grid)
        dg.Focus()
        For i As Integer = 0 To values.GetLength(0) - 1
            dg.CurrentCell = dg.Rows(row).Cells(CStr(values(i, 0)))
            dg.BeginEdit(False)
            dg.EditingControl.Text = CStr(values(i, 1))
            dg.EndEdit()
        Next
    End Sub

    ''' <summary>The voucher's print on the screen, through its print button and frmPrintGeneral.</summary>
    Private Shared Function Printed(ByVal frm As Form) As DataTable
        Click(frm, "btnPrint")
        Dim print As frmPrintGeneral = Application.OpenForms.OfType(Of frmPrintGeneral).Single()
        Ctl(Of RadioButton)(print, "radScreen").Checked = True
        Answering(DialogResult.OK, Sub() Ctl(Of Button)(print, "btnAccept").PerformClick())
        print.Close()
        Dim viewer As frmReportViewer = Application.OpenForms.OfType(Of frmReportViewer)().Last()
        Dim tabs As TabControl = CType(viewer.CrystalReportViewer1.Controls(0), TabControl)
        Dim table As DataTable = CType(CType(tabs.TabPages(tabs.TabPages.Count - 1).Controls(0), DataGridView).DataSource, DataTable)
        viewer.Close()
        Return table
    End Function

    Private Shared Function Find(ByVal tbl As DataTable, ByVal column As String, ByVal value As String) As DataRow
        Return tbl.Rows.Cast(Of DataRow).Single(Function(r) r(column) & String.Empty = value)
    End Function

    ''' <summary>
    ''' A transfer: new number, two lines typed from one store to another (the grid gives itself its
    ''' rows), saved; its lines are read back.
    ''' Printing opens the transfer's print; deleting marks it deleted. The transfer header is read
    ''' through StockTransferEntity, whose columns are hidden strings: showing it again fails (an
    ''' error box) and the list of the month stays empty.
    ''' </summary>
    <Test>
    Public Sub TransferIsAddedSavedPrintedAndDeleted()
        Dim frm As Form = Open(GetType(frmExportTransfer), "0503")
        Click(frm, "btnAdd")
        Assert.That(Ctl(Of TextBox)(frm, "txtNumber").Text, Does.EndWith("0001"))
        Ctl(Of TextBox)(frm, "txtContent").Text = "T17 transfer"
        TypeLine(frm, "dgDetail", 0, {{"colProductID", "T17P"}, {"colFromStore", "CH01"}, {"colToStore", "T17S"},
                                      {"colQuantity", 2}, {"colPrice", 5}, {"colAmount", 10}})
        TypeLine(frm, "dgDetail", 1, {{"colProductID", "T17Q"}, {"colFromStore", "CH01"}, {"colToStore", "T17S"}, {"colQuantity", 1}})
        Click(frm, "btnEdit")
        Dim head As DataRow = Find(StockTransferBus.GetListTable(), "Description", "T17 transfer")
        Dim lines As DataTable = StockTransferDetailBus.ListByStockTransferID(head("ID").ToString())
        Assert.That(lines.Rows.Cast(Of DataRow).Select(Function(r) r("ProductID")), [Is].EqualTo({"T17P", "T17Q"}))
        Assert.That(lines.Rows(0)("ImportStore"), [Is].EqualTo("T17S"))

        Assert.That(Printed(frm).Rows(0)("Ma_hang"), [Is].EqualTo("T17P"))

        Click(frm, "btnDelete", DialogResult.Yes)
        Assert.That(Find(StockTransferBus.GetListTable(), "Description", "T17 transfer")("Status"), [Is].EqualTo(0))
        frm.Close()
    End Sub

    ''' <summary>
    ''' A direct purchase with its delivery to a customer, as the form's save writes its header (the
    ''' lines of ImExportDirectDetailBus go through hidden-string actions, so the form's add, which
    ''' starts from an empty line table, stops there): the form opens on it, shows it again, prints
    ''' it and deletes it.
    ''' </summary>
    <Test>
    Public Sub DirectVoucherIsShownAgainPrintedAndDeleted()
        Dim today As Date = Date.Today
        ImExportDirectBus.AddNew(New EntityTier.ImExportDirectEntity With {.ID = "T17D1", .Sign = "T17", .Number = "0007",
            .Date = New Date(today.Year, today.Month, 1), .VendorID = "T17V", .CustomerName = "T17 customer", .Description = "T17 direct",
            .Status = 1, .RootID = "T17D1", .UserID = mUserID, .UpdateTime = today})
        Dim frm As Form = Open(GetType(frmImExportDirect), "0404")
        Assert.That(Ctl(Of TextBox)(frm, "txtNumber").Text, [Is].EqualTo("T17/0007"))
        Assert.That(Ctl(Of TextBox)(frm, "txtCustomerName").Text, [Is].EqualTo("T17 customer"))

        Assert.That(Printed(frm).Rows(0)("So_chung_tu"), [Is].EqualTo("0007"))

        Click(frm, "btnDelete", DialogResult.Yes)
        Assert.That(ImExportDirectBus.GetItemByKey("T17D1").Status, [Is].EqualTo(0))
        frm.Close()
    End Sub

    ''' <summary>
    ''' A direct purchase (the month's last) that a return to the vendor names is not opened for
    ''' editing: the warning is shown, its lines stay read-only and the form stays in review.
    ''' </summary>
    <Test>
    Public Sub DirectVoucherLinkedToAVendorReturn_IsNotEdited()
        Dim today As Date = Date.Today
        ImExportDirectBus.AddNew(New EntityTier.ImExportDirectEntity With {.ID = "T17D6", .Sign = "T17", .Number = "0010",
            .Date = New Date(today.Year, today.Month, Date.DaysInMonth(today.Year, today.Month)), .VendorID = "T17V",
            .Status = 1, .RootID = "T17D6", .UserID = mUserID, .UpdateTime = today})
        ExportVendorBus.AddNew(New EntityTier.ExportVendorEntity With {.ID = "T17E6", .ImportID = "T17D6", .Date = today,
            .Description = "T17 return 6", .Status = 1, .RootID = "T17E6", .UserID = mUserID, .UpdateTime = today})
        Dim frm As Form = Open(GetType(frmImExportDirect), "0404")
        Assert.That(Ctl(Of TextBox)(frm, "txtNumber").Text, [Is].EqualTo("T17/0010"))
        Click(frm, "btnEdit")
        Assert.That(Ctl(Of DataGridView)(frm, "dgDetail").ReadOnly, [Is].True)
        Assert.That(Member(Of String)(frm, "mstrAction"), [Is].EqualTo(SMcommon.SM.gc_ACTION_REVIEW))
        frm.Close()
        ExportVendorBus.UpdateStatus("T17E6", 0)
        ImExportDirectBus.UpdateStatus("T17D6", 0)
    End Sub

    ''' <summary>
    ''' A return to a vendor, from one of his direct purchases: new number, the vendor's purchases
    ''' offered, two lines typed after Add (it gives the grid its first row), saved and read back,
    ''' printed. Showing it again, editing and deleting read ExportVendorEntity, whose columns are
    ''' hidden strings.
    ''' </summary>
    <Test>
    Public Sub VendorReturnIsAddedSavedAndPrinted()
        Dim today As Date = Date.Today
        VendorBus.AddNew(New EntityTier.VendorEntity With {.ID = "T17W", .Name = "T17 vendor", .Address = "T17 street"})
        ImExportDirectBus.AddNew(New EntityTier.ImExportDirectEntity With {.ID = "T17D2", .Sign = "T17", .Number = "0008",
            .Date = today, .VendorID = "T17W", .Status = 1, .RootID = "T17D2", .UserID = mUserID, .UpdateTime = today})
        Dim frm As Form = Open(GetType(frmExportVendor), "0403")
        Click(frm, "btnAdd")
        Assert.That(Ctl(Of TextBox)(frm, "txtNumber").Text, Does.EndWith("0001"))
        Ctl(Of TextBox)(frm, "txtObjectID").Text = "T17W"
        Assert.That(Ctl(Of TextBox)(frm, "txtObjectName").Text, [Is].EqualTo("T17 vendor"))
        Assert.That(Ctl(Of ComboBox)(frm, "cboImport").SelectedValue, [Is].EqualTo("T17D2"))
        Ctl(Of TextBox)(frm, "txtContent").Text = "T17 return"
        TypeLine(frm, "dgDetail", 0, {{"colProductID", "T17P"}, {"colProductName", "T17 product"}, {"colQuantity", 3}, {"colUnitPrice", 4}})
        TypeLine(frm, "dgDetail", 1, {{"colProductID", "T17Q"}, {"colQuantity", 1}, {"colUnitPrice", 5}})
        Click(frm, "btnEdit")
        Dim head As DataRow = Find(ExportVendorBus.GetListTable(), "Description", "T17 return")
        Assert.That(head("ImportID"), [Is].EqualTo("T17D2"))
        Dim lines As DataTable = ExportVendorDetailBus.ListByExportVendorID(head("ID").ToString())
        Assert.That(lines.Select("", "ProductID").Select(Function(r) r("Amount")), [Is].EqualTo({12, 5}))

        Assert.That(Printed(frm).Rows(0)("Ma_hang"), [Is].EqualTo("T17P"))
        frm.Close()
    End Sub

    ''' <summary>
    ''' A return to a vendor whose blank entry line is deleted (the grid's Delete key) before the
    ''' save: its one typed line is still saved.
    ''' </summary>
    <Test>
    Public Sub VendorReturnWithItsBlankLineDeleted_SavesItsLastLine()
        VendorBus.AddNew(New EntityTier.VendorEntity With {.ID = "T17X", .Name = "T17 vendor 2"})
        ImExportDirectBus.AddNew(New EntityTier.ImExportDirectEntity With {.ID = "T17D3", .Sign = "T17", .Number = "0009",
            .Date = Date.Today, .VendorID = "T17X", .Status = 1, .RootID = "T17D3", .UserID = mUserID, .UpdateTime = Date.Today})
        Dim frm As Form = Open(GetType(frmExportVendor), "0403")
        Click(frm, "btnAdd")
        Ctl(Of TextBox)(frm, "txtObjectID").Text = "T17X"
        Ctl(Of TextBox)(frm, "txtContent").Text = "T17 return 2"
        TypeLine(frm, "dgDetail", 0, {{"colProductID", "T17P"}, {"colProductName", "T17 product"}, {"colQuantity", 3}, {"colUnitPrice", 4}})
        Dim dg As DataGridView = Ctl(Of DataGridView)(frm, "dgDetail")
        dg.CurrentCell = dg.Rows(1).Cells("colProductID")
        dg.Rows(1).Selected = True
        GetType(DataGridView).GetMethod("ProcessDeleteKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dg, {Keys.Delete})
        Assert.That(dg.Rows.Count, [Is].EqualTo(1))
        Click(frm, "btnEdit")
        Dim head As DataRow = Find(ExportVendorBus.GetListTable(), "Description", "T17 return 2")
        Dim lines As DataTable = ExportVendorDetailBus.ListByExportVendorID(head("ID").ToString())
        Assert.That(lines.Rows.Cast(Of DataRow).Select(Function(r) r("ProductID")), [Is].EqualTo({"T17P"}))
        frm.Close()
    End Sub

    ''' <summary>
    ''' An inner export through frmInnerExport2 on the 15th: new number, two lines typed on each tab
    ''' (each grid gives itself its rows; a product's amount is worked out), saved and read back,
    ''' shown again (the date as the program writes and reads it, MM/dd/yyyy), edited (a new version
    ''' of the same root; both keep the sign shown), printed and deleted.
    ''' </summary>
    <Test>
    Public Sub InnerExportIsAddedSavedShownEditedPrintedAndDeleted()
        Dim day15 As String = New Date(Date.Today.Year, Date.Today.Month, 15).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim frm As Form = Open(GetType(frmInnerExport2), "0307")
        Click(frm, "btnAdd")
        Assert.That(Ctl(Of TextBox)(frm, "txtNumber").Text, Does.EndWith("0001"))
        Ctl(Of TextBox)(frm, "txtDat").Text = day15
        Ctl(Of TextBox)(frm, "txtImportDate").Text = day15
        Ctl(Of TextBox)(frm, "txtContent").Text = "T17 inner"
        TypeLine(frm, "dgDetail", 0, {{"colProductID", "T17P"}, {"colProductName", "T17 product"}, {"colStoreID", "CH01"},
                                      {"colQuantity", 2}, {"colUnitPrice", 6}})
        TypeLine(frm, "dgDetail", 1, {{"colProductID", "T17Q"}, {"colStoreID", "CH01"}, {"colQuantity", 1}})
        Ctl(Of TabControl)(frm, "tabDetail").SelectedIndex = 1
        TypeLine(frm, "dgImportDetail", 0, {{"colProductID_", "T17M"}, {"colQuantity_", 4}, {"colUnitPrice_", 2}})
        TypeLine(frm, "dgImportDetail", 1, {{"colProductID_", "T17N"}, {"colQuantity_", 1}, {"colUnitPrice_", 7}})
        Click(frm, "btnEdit")
        Dim saved = InnerExports().Single(Function(x) x.Description = "T17 inner")
        Assert.That(InnerExportDetailBus.ListByInnerExportID(saved.ID).Rows.Cast(Of DataRow).Select(Function(r) r("ProductID")), [Is].EqualTo({"T17P", "T17Q"}))
        Assert.That(InnerExportImportDetailBus.ListByInnerExportID(saved.ID).Rows.Cast(Of DataRow).Select(Function(r) r("Amount")), [Is].EqualTo({8, 7}))
        Assert.That(Ctl(Of TextBox)(frm, "txtNumber").Text, [Is].EqualTo(saved.Date.ToString("yyMM") & saved.Number))
        Assert.That(Ctl(Of TextBox)(frm, "txtDat").Text, [Is].EqualTo(day15))

        Click(frm, "btnEdit")
        Ctl(Of TextBox)(frm, "txtContent").Text = "T17 inner edited"
        Click(frm, "btnEdit")
        Dim edited = InnerExports().Single(Function(x) x.RootID = saved.ID AndAlso x.ID <> saved.ID)
        Assert.That(edited.Description, [Is].EqualTo("T17 inner edited"))
        Assert.That({saved.Sign, edited.Sign}, [Is].All.EndsWith("-XTN/"))
        Assert.That(InnerExportImportDetailBus.ListByInnerExportID(edited.ID).Rows.Count, [Is].EqualTo(2))

        Assert.That(Printed(frm).Rows(0)("Noi_dung"), [Is].EqualTo("T17 inner edited"))

        Click(frm, "btnDelete", DialogResult.Yes)
        Assert.That(InnerExportBus.GetItemByKey(edited.ID).Status, [Is].EqualTo(0))
        frm.Close()
    End Sub

    ''' <summary>
    ''' frmInnerExport opens on the month's list with its two line tables bound. Its order list is
    ''' bound through hidden member names (StringDecoder.Get), so adding (which clears the order
    ''' pick), showing a voucher and editing it stop there with an error box.
    ''' </summary>
    <Test>
    Public Sub InnerExportOpensWithItsLineTables()
        Dim frm As Form = Open(GetType(frmInnerExport), "0306")
        Assert.That(Ctl(Of DataGridView)(frm, "dgDetail").DataSource, [Is].InstanceOf(Of DataTable))
        Assert.That(Ctl(Of DataGridView)(frm, "dgImportDetail").DataSource, [Is].InstanceOf(Of DataTable))
        frm.Close()
    End Sub

    Private Shared Function InnerExports() As IEnumerable(Of EntityTier.InnerExportEntity)
        Return InnerExportBus.GetListArr().Cast(Of EntityTier.InnerExportEntity)
    End Function

    ''' <summary>
    ''' Two direct purchases of the month: from the last one, Previous walks back to the first,
    ''' where Next is offered and Previous is not.
    ''' </summary>
    <Test>
    Public Sub DirectVoucherList_OffersNextOnTheFirst()
        For Each id As String In {"T17D4", "T17D5"}
            ImExportDirectBus.AddNew(New EntityTier.ImExportDirectEntity With {.ID = id, .Sign = "T17", .Number = "000" & id.Substring(4),
                .Date = Date.Today, .VendorID = "T17Y", .Status = 1, .RootID = id, .UserID = mUserID, .UpdateTime = Date.Today})
        Next
        Dim frm As Form = Open(GetType(frmImExportDirect), "0404")
        For i As Integer = 2 To ImExportDirectBus.ListByMonth_Year(Date.Today.Month, Date.Today.Year).Count
            Click(frm, "btnPre")
        Next
        Assert.That(Ctl(Of Button)(frm, "btnNext").Enabled, [Is].True)
        Assert.That(Ctl(Of Button)(frm, "btnPre").Enabled, [Is].False)
        frm.Close()
        ImExportDirectBus.UpdateStatus("T17D4", 0)
        ImExportDirectBus.UpdateStatus("T17D5", 0)
    End Sub

    ''' <summary>
    ''' frmInnerExport2 on a month with no inner export: Add, then Cancel, leaves Add and Close
    ''' usable.
    ''' </summary>
    <Test>
    Public Sub InnerExport2OnAnEmptyMonth_KeepsAddAndClose()
        Dim working As Date = mDateWorking
        mDateWorking = #3/15/2043#
        Try
            Dim frm As Form = Open(GetType(frmInnerExport2), "0307")
            Click(frm, "btnAdd")
            Click(frm, "btnExit")
            Assert.That(Ctl(Of Button)(frm, "btnAdd").Enabled, [Is].True)
            Assert.That(Ctl(Of Button)(frm, "btnExit").Enabled, [Is].True)
            frm.Close()
        Finally
            mDateWorking = working
        End Try
    End Sub
End Class
