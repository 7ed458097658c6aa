Imports BussinessTier
Imports EntityTier
Imports PresentationTier
Imports SMmodule.SMmodule

''' <summary>
''' The forms of the bank receipt, bank payment, cash receipt, purchase order and goods receipt
''' vouchers and the product list, opened behind the licence check as Command (or the search list)
''' opens them and driven through their own buttons and fields. What rests on hidden strings is
''' left out (see each form's test).
''' </summary>
<TestFixture>
Public Class FormsCashAndPurchaseVouchersTests
    ''' <summary>Answers the message boxes a job shows (Yes) and keeps their texts.</summary>
    Private Class MessageBoxes
        Implements IDisposable
        Public ReadOnly Texts As New List(Of String)
        Private WithEvents timer As New Timer With {.Interval = 50}

        Public Sub New()
            timer.Start()
        End Sub

        Private Sub Answer(sender As Object, e As EventArgs) Handles timer.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                    Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Texts.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                    f.DialogResult = DialogResult.Yes
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub
    End Class

    Private boxes As MessageBoxes

    Private Shared Sub Click(f As Form, button As String)
        Member(Of Button)(f, button).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Shown(Of T As Form)(f As T) As T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Fill(f As Form, ParamArray fieldsAndTexts() As String)
        For i As Integer = 0 To fieldsAndTexts.Length - 1 Step 2
            Member(Of TextBox)(f, fieldsAndTexts(i)).Text = fieldsAndTexts(i + 1)
        Next
    End Sub

    ''' <summary>Codes typed into boxes, each left for the next control as Tab leaves it (its Leave looks the code up).</summary>
    Private Shared Sub Typed(f As Form, ParamArray fieldsAndTexts() As String)
        For i As Integer = 0 To fieldsAndTexts.Length - 1 Step 2
            Dim box = Member(Of TextBox)(f, fieldsAndTexts(i))
            box.Focus()
            box.Text = fieldsAndTexts(i + 1)
            f.SelectNextControl(box, True, True, True, True)
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>The bank, customer and vendors whose codes the bank vouchers type.</summary>
    Private Shared Sub BankMasters()
        BankBus.Save(New BankEntity With {.ID = "S3-B1", .Name = "S3 bank"})
        CustomerBus.Save(New CustomerEntity With {.ID = "S3-C2", .Name = "S3 customer", .Address = "S3 street"})
        For Each id In {"S3-V1", "S3-V2"}
            VendorBus.Save(New VendorEntity With {.ID = id, .Name = "S3 vendor"})
        Next
    End Sub

    Private Shared Sub SelectFirst(f As Form, list As String)
        Member(Of ListView)(f, list).Items(0).Selected = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The form's print button, then Accept of frmPrintGeneral ("screen"): the voucher table that
    ''' frmReportViewer shows.
    ''' </summary>
    Private Function Printed(f As Form) As DataTable
        Click(f, "btnPrint")
        Click(Application.OpenForms.OfType(Of frmPrintGeneral).Single(), "btnAccept")
        Dim viewer = Application.OpenForms.OfType(Of frmReportViewer).SingleOrDefault()
        Assert.IsNotNull(viewer, String.Join(" | ", boxes.Texts))
        Dim pages = DirectCast(viewer.CrystalReportViewer1.Controls(0), TabControl).TabPages
        Return DirectCast(DirectCast(pages(1).Controls(0), DataGridView).DataSource, DataTable)
    End Function

    <SetUp>
    Public Sub LogIn()
        boxes = New MessageBoxes
        ' The waiting form the program keeps; another fixture may have closed it.
        If mFrmWaiting IsNot Nothing AndAlso mFrmWaiting.IsDisposed Then mFrmWaiting = Nothing
        Session.LogIn()
        boxes.Texts.Clear()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot mFrmWaiting Then f.Dispose()
        Next
        boxes.Dispose()
    End Sub

    ''' <summary>
    ''' A bank receipt gets the month's next number and the bank's and customer's names from the codes
    ''' typed, is saved through the form and printed. Reading it back as ReceiptBankEntity (list, show,
    ''' edit, delete) rests on its hidden column names, so it is read from the table; the user has no
    ''' store, as the load reads a hidden setting for a store.
    ''' </summary>
    <Test>
    Public Sub ReceiptBank_AddedSavedAndPrinted()
        mStoreID = String.Empty
        BankMasters()
        Dim f = Shown(New frmReceiptBank("0603"))
        Click(f, "btnAdd")
        Dim number = Member(Of TextBox)(f, "txtNumber").Text
        StringAssert.EndsWith(ReceiptBankBus.GetNewNumberReceiptBank(mDateWorking.Month, mDateWorking.Year, mStoreID), number)
        Typed(f, "txtBankID", "S3-B1", "txtObjectID", "S3-C2")
        Fill(f, "txtAmount", "1500")
        Click(f, "btnEdit")
        Dim rows = ReceiptBankBus.GetListTable().Select("Number = '" & number & "' AND Status = 1")
        Assert.AreEqual({1500.0, 1.0}, {CDbl(rows.Single()("Amount")), CDbl(rows.Single()("ReceiptBankType"))})
        Assert.AreEqual({"S3 bank", "S3 customer", "S3 street"}, {rows.Single()("BankName"), rows.Single()("ObjectName"), rows.Single()("ObjectAddress")})
        Assert.AreEqual(1, Member(Of ListView)(f, "lsv").Items.Count)
        Dim print = Printed(f).Rows(0)
        Assert.AreEqual(number, print("So_chung_tu"))
        Assert.AreEqual(1500, CDbl(print("So_tien")))
    End Sub

    Private Shared Function SavedPaymentBank(vendorID As String) As frmPaymentBank
        BankMasters()
        Dim f = Shown(New frmPaymentBank("0604"))
        Click(f, "btnAdd")
        Typed(f, "txtBankID", "S3-B1", "txtObjectID", vendorID)
        Fill(f, "txtAmount", "2500")
        Click(f, "btnEdit")
        Return f
    End Function

    Private Shared Function CurrentPaymentBank(vendorID As String) As PaymentBankEntity
        Return PaymentBankBus.ListByMonthYear(mDateWorking.Month, mDateWorking.Year, mUserID).Cast(Of PaymentBankEntity).Single(Function(p) p.ObjectID = vendorID)
    End Function

    ''' <summary>
    ''' A bank payment is added and saved with the month's next number (type 1, a vendor) and the bank's and
    ''' vendor's names filled from the codes typed.
    ''' </summary>
    <Test>
    Public Sub PaymentBank_AddedAndSaved()
        Dim f = SavedPaymentBank("S3-V1")
        Dim saved = CurrentPaymentBank("S3-V1")
        Assert.AreEqual({"1", Member(Of TextBox)(f, "txtNumber").Text}, {saved.PaymentBankType, saved.Number})
        Assert.AreEqual(2500, CDbl(saved.Amount))
        Assert.AreEqual({"S3 bank", "S3 vendor"}, {saved.BankName, saved.ObjectName})
    End Sub

    ''' <summary>
    ''' The saved payment is shown again from the list and edited: the edit is a new version and the
    ''' old one keeps status 2. (Deleting asks with a hidden kind of box and printing uses a hidden
    ''' print name.)
    ''' </summary>
    <Test>
    Public Sub PaymentBank_ShownAgainAndEdited()
        Dim f = SavedPaymentBank("S3-V2")
        Dim oldID = CurrentPaymentBank("S3-V2").ID
        Fill(f, "txtObjectName", String.Empty)
        SelectFirst(f, "lsv")
        Assert.AreEqual("S3 vendor", Member(Of TextBox)(f, "txtObjectName").Text)
        Click(f, "btnEdit")
        Fill(f, "txtAmount", "2700")
        Click(f, "btnEdit")
        Assert.AreEqual(2700, CDbl(CurrentPaymentBank("S3-V2").Amount))
        Assert.AreEqual(2, CInt(PaymentBankBus.GetItemByKey(oldID).Status))
    End Sub

    ''' <summary>
    ''' The cash receipt opens ready for a new receipt with the month's next number and lists the
    ''' month's receipts; a listed receipt is shown again, a customer receipt with no income though
    ''' the form's start picked the first (only other-income receipts, type 4, carry one). Saving
    ''' stops at the income list, which the form binds through hidden member names (the load needs
    ''' at least one income).
    ''' </summary>
    <Test>
    Public Sub Receipt_NewNumberListedAndShownAgain()
        IncomeBus.AddNew(New IncomeEntity With {.ID = "S3-I1", .Name = "S3 income"})
        ReceiptBus.AddNew(New ReceiptEntity With {.ID = "S3-R1", .RootID = "S3-R1", .Number = "S3R0001", .Date = mDateWorking, .Status = 1,
            .CustomerID = "S3-C1", .ObjectName = "S3 customer", .Amount = 1200, .StoreID = mStoreID, .ReceiptType = "1", .UserID = mUserID})
        Dim number = ReceiptBus.GetNewNumberReceipt(mDateWorking.Month, mDateWorking.Year, mStoreID)
        Dim f = Shown(New frmReceipt("0601"))
        StringAssert.EndsWith(number, Member(Of TextBox)(f, "txtNumber").Text)
        Dim listed = Member(Of ListView)(f, "lstInformation").Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "S3-R1")
        Click(f, "btnCancel")
        Assert.AreEqual(0, Member(Of ComboBox)(f, "cbxObjectName").SelectedIndex)
        listed.Selected = False
        listed.Selected = True
        Application.DoEvents()
        Assert.AreEqual({"S3 customer", "S3-C1"}, {Member(Of TextBox)(f, "txtObjectName").Text, Member(Of TextBox)(f, "txtCustomerID").Text})
        Assert.AreEqual(-1, Member(Of ComboBox)(f, "cbxObjectName").SelectedIndex)
    End Sub

    ''' <summary>
    ''' A bank payment whose amount is already apportioned to purchase lines (Payment_impdt) is not
    ''' opened for editing: the warning is shown and the voucher stays as saved.
    ''' </summary>
    <Test>
    Public Sub PaymentBank_ApportionedToPurchases_IsNotEdited()
        VendorBus.Save(New VendorEntity With {.ID = "S3-V3", .Name = "S3 vendor"})
        Dim f = SavedPaymentBank("S3-V3")
        Dim id = CurrentPaymentBank("S3-V3").ID
        Payment_impdtBus.AddNew(New Payment_impdtEntity With {.PaymentID = id, .ImportDetailID = "S3-ID1", .Amount = 500, .PaymentType = 2})
        Click(f, "btnEdit")
        Fill(f, "txtAmount", "2700")
        Click(f, "btnEdit")
        Assert.AreEqual(id, CurrentPaymentBank("S3-V3").ID)
        Assert.AreEqual(2500, CDbl(CurrentPaymentBank("S3-V3").Amount))
    End Sub

    ''' <summary>
    ''' A bank payment whose number another payment takes before it is saved gets the month's next
    ''' number on saving, built as Add builds it (with the date part).
    ''' </summary>
    <Test>
    Public Sub PaymentBank_NumberTakenMeanwhile_GetsTheNextWithItsDate()
        For Each id In {"S3-V4", "S3-V5"}
            VendorBus.Save(New VendorEntity With {.ID = id, .Name = "S3 vendor"})
        Next
        BankMasters()
        Dim f = Shown(New frmPaymentBank("0604"))
        Click(f, "btnAdd")
        Dim number = Member(Of TextBox)(f, "txtNumber").Text
        Typed(f, "txtBankID", "S3-B1", "txtObjectID", "S3-V4")
        Fill(f, "txtAmount", "2500")
        Assert.AreEqual(number, Member(Of TextBox)(SavedPaymentBank("S3-V5"), "txtNumber").Text)
        Dim expected = number.Remove(number.Length - 4) & PaymentBankBus.GetNewNumberPaymentBank(mDateWorking.Month, mDateWorking.Year, mStoreID)
        Click(f, "btnEdit")
        Assert.AreEqual(expected, CurrentPaymentBank("S3-V4").Number)
    End Sub

    ''' <summary>
    ''' A bank payment the data layer does not store (an amount of 17 digits, more than its column
    ''' holds) is not taken for saved: the form stays in adding, with the amount typed, and lists
    ''' nothing new.
    ''' </summary>
    <Test>
    Public Sub PaymentBank_NotStored_StaysInAdding()
        BankMasters()
        Dim f = Shown(New frmPaymentBank("0604"))
        Dim listed = Member(Of ListView)(f, "lsv").Items.Count
        Click(f, "btnAdd")
        Dim adding = Member(Of String)(f, "strStatus")
        Typed(f, "txtBankID", "S3-B1", "txtObjectID", "S3-V1")
        Fill(f, "txtAmount", "10000000000000000")
        Click(f, "btnEdit")
        Assert.AreEqual({adding, "10000000000000000"}, {Member(Of String)(f, "strStatus"), Member(Of TextBox)(f, "txtAmount").Text})
        Assert.AreEqual(listed, Member(Of ListView)(f, "lsv").Items.Count)
    End Sub

    ''' <summary>An order of the month shown (its list is the month's), added through the form (dated dat if given).</summary>
    Private Shared Function SavedOrderVendor(vendorID As String, month As Date, Optional dat As String = Nothing) As frmOrderVendor
        ProductBus.Save(New ProductEntity With {.ID = "S3-P1", .Name = "S3 product", .UnitID = "KG", .UnitID2 = "KG", .UnitIn = "KG", .UnitOut = "KG"})
        Dim f = Shown(New frmOrderVendor("0401"))
        Member(Of DateTimePicker)(f, "dtpMonth").Value = month
        Click(f, "btnAdd")
        Fill(f, "txtObjectID", vendorID, "txtObjectName", "S3 vendor")
        If dat IsNot Nothing Then Fill(f, "txtDat", dat)
        Dim lines = CType(Member(Of DataGridView)(f, "dgDetail").DataSource, DataTable)
        Dim line = lines.NewRow()
        line("ProductID") = "S3-P1" : line("Quantity") = 3 : line("UnitPrice") = 100 : line("Amount") = 300
        lines.Rows.Add(line) : lines.Rows.Add(lines.NewRow())
        Click(f, "btnEdit")
        Return f
    End Function

    Private Shared Function CurrentOrders(vendorID As String, month As Date) As List(Of OrderVendorEntity)
        Return OrderVendorBus.ListByMonth_Year(month.Month, month.Year, mUserID).Cast(Of OrderVendorEntity).Where(Function(o) o.VendorID = vendorID).ToList()
    End Function

    ''' <summary>
    ''' A purchase order is added and saved with its line (the trailing blank line is dropped), and
    ''' printed with it.
    ''' </summary>
    <Test>
    Public Sub OrderVendor_AddedSavedAndPrinted()
        Dim f = SavedOrderVendor("S3-V1", Now.Date)
        Dim saved = CurrentOrders("S3-V1", Now.Date).Single()
        Dim lines = OrderVendorDetailBus.ListByOrderVendorID(saved.ID)
        Assert.AreEqual("S3-P1", lines.Rows.Cast(Of DataRow).Single()("ProductID"))
        Assert.AreEqual(300, CDbl(lines.Rows(0)("Amount")))
        Dim print = Printed(f).Rows.Cast(Of DataRow).Single()
        Assert.AreEqual({"S3-P1", "300"}, {CStr(print("Ma_hang")), CDbl(print("Thanh_tien")).ToString()})
    End Sub

    ''' <summary>
    ''' The month's last order is shown when the month is picked (a month after the periods other
    ''' tests close, as an edit is refused up to the last closed day); an edit saves a new version
    ''' with the lines and the old one keeps status 2; a delete sets the order's status 0. (The edit also
    ''' moves the order's imports through ImportBus, whose action is a hidden string: a box says so.)
    ''' </summary>
    <Test>
    Public Sub OrderVendor_ShownAgainEditedDeleted()
        Dim month = #1/1/2039#
        SavedOrderVendor("S3-V2", month).Dispose()
        Dim oldID = CurrentOrders("S3-V2", month).Single().ID
        Dim f = Shown(New frmOrderVendor("0401"))
        Member(Of DateTimePicker)(f, "dtpMonth").Value = month
        Assert.AreEqual("S3 vendor", Member(Of TextBox)(f, "txtObjectName").Text)
        Click(f, "btnEdit")
        Fill(f, "txtObjectName", "S3 vendor 2")
        Click(f, "btnEdit")
        Dim edited = CurrentOrders("S3-V2", month).Single()
        Assert.AreEqual({"S3 vendor 2", "1"}, {edited.VendorName, CStr(OrderVendorDetailBus.ListByOrderVendorID(edited.ID).Rows.Count)})
        Assert.AreEqual(2, OrderVendorBus.GetItemByKey(oldID).Status)
        Click(f, "btnDelete")
        Assert.IsEmpty(CurrentOrders("S3-V2", month))
    End Sub

    ''' <summary>
    ''' A product typed on a purchase order's line takes its incoming unit, and its second unit is
    ''' the product's other unit.
    ''' </summary>
    <Test>
    Public Sub OrderVendor_AProductsSecondUnit_IsNotItsIncomingUnit()
        CategoriesBus.Save(New CategoriesEntity With {.ID = "S3-CAT2", .Name = "S3 boxed category", .UnitID = "BOX", .UnitID2 = "PCS"})
        ProductBus.Save(New ProductEntity With {.ID = "S3-P2", .Name = "S3 boxed", .CategoryID = "S3-CAT2", .UnitID = "BOX", .UnitID2 = "PCS", .UnitIn = "PCS", .UnitOut = "BOX"})
        Dim f = Shown(New frmOrderVendor("0401"))
        Click(f, "btnAdd")
        Dim grid = Member(Of DataGridView)(f, "dgDetail")
        Dim lines = CType(grid.DataSource, DataTable)
        lines.Rows.Add(lines.NewRow())
        ' The cell is filled and its edit ended as the grid ends it, without the focus leaving the
        ' date box (its Validated is a licence check).
        Dim cell = grid.Rows(0).Cells("colProductID")
        grid.CurrentCell = cell
        cell.Value = "S3-P2"
        GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(cell.ColumnIndex, 0)})
        Assert.AreEqual({"PCS", "BOX"}, {grid.Rows(0).Cells("colUnit").Value, grid.Rows(0).Cells("colUnit2").Value})
    End Sub

    ''' <summary>
    ''' Add checks the closing date of the new order's date (the month's default), not that of the
    ''' order shown: with the default day closed and the order shown dated another day, Add is
    ''' refused with a message and the order stays shown.
    ''' </summary>
    <Test>
    Public Sub OrderVendor_AddOnAClosedDefaultDay_Refused()
        Dim month = #5/1/2041#
        Dim defaultDay = CDate(mStrDefaultDateByMonthYear(month.Month, month.Year))
        Dim f = SavedOrderVendor("S3-V3", month, defaultDay.AddDays(If(defaultDay.Day = 1, 1, -1)).ToString("MM/dd/yyyy"))
        Dim shownDay = Member(Of TextBox)(f, "txtDat").Text
        CloseDateBus.AddNew(New CloseDateEntity With {.Date = defaultDay, .IsClosed = True})
        boxes.Texts.Clear()
        Click(f, "btnAdd")
        Assert.AreEqual({shownDay, "1"}, {Member(Of TextBox)(f, "txtDat").Text, CStr(boxes.Texts.Count)})
    End Sub

    ''' <summary>
    ''' A product name typed on an order line (its name cell is open when an order is copied) that is
    ''' part of another product's name too takes the product named so, in any case, not the last
    ''' one the search returns.
    ''' </summary>
    <Test>
    Public Sub OrderVendor_TypedNameTakesTheProductNamedSo()
        ProductBus.Save(New ProductEntity With {.ID = "S3-NM1", .Name = "T46 bolt", .UnitID = "KG", .UnitID2 = "KG"})
        ProductBus.Save(New ProductEntity With {.ID = "S3-NM2", .Name = "T46 bolt long", .UnitID = "KG", .UnitID2 = "KG"})
        Dim f = SavedOrderVendor("S3-V4", #7/1/2043#)
        Click(f, "btnCopy")
        Dim grid = Member(Of DataGridView)(f, "dgDetail")
        Dim name = Member(Of DataGridViewColumn)(f, "colProductName").Index
        ' The text is put in the cell and its edit ended without focusing the grid: leaving the date
        ' box that Copy focuses checks the licence.
        grid.CurrentCell = grid.Rows(0).Cells(name)
        grid.CurrentCell.Value = "t46 BOLT"
        GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(name, 0)})
        Assert.AreEqual("S3-NM1", grid.Rows(0).Cells(Member(Of DataGridViewColumn)(f, "colProductID").Index).Value & "")
    End Sub

    ''' <summary>
    ''' The goods receipt opens as the search list opens it and lists the month's imports (the one
    ''' ImportBus action that is not a hidden string); Add starts a purchase whose number begins
    ''' with the import type's name. Saving, showing, deleting and printing go through ImportBus's
    ''' hidden actions.
    ''' </summary>
    <Test>
    Public Sub Import_OpensAndStartsAPurchase()
        Dim f = Shown(New frmImport("0402"))
        Click(f, "btnAdd")
        StringAssert.StartsWith(ImportTypeBus.GetItemByKey(1).Name & "/", Member(Of TextBox)(f, "txtNumber").Text)
        Assert.IsFalse(Member(Of Button)(f, "btnDelete").Enabled)
    End Sub

    ''' <summary>
    ''' A new purchase line's quantity from the formula box (its menu on the quantity cell): 5 typed,
    ''' then + and Accept, gives 5, the number typed, not 5 + 5.
    ''' </summary>
    <Test>
    Public Sub Import_FormulaGivesTheQuantity()
        Dim f = Shown(New frmImport("0402"))
        Click(f, "btnAdd")
        Dim grid = Member(Of DataGridView)(f, "dgDetail")
        Dim quantity = Member(Of DataGridViewColumn)(f, "colQuantity")
        Dim lines = CType(grid.DataSource, DataTable)
        lines.Rows.Add(lines.NewRow())
        grid.CurrentCell = grid.Rows(0).Cells(quantity.Index)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim formula = Application.OpenForms.OfType(Of frmFormula).FirstOrDefault()
                                   If formula Is Nothing Then Return
                                   t.Stop()
                                   Dim box = Member(Of TextBox)(formula, "txtFormula")
                                   box.Text = "5"
                                   GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {New KeyPressEventArgs("+"c)})
                                   Member(Of Button)(formula, "btnAccept").PerformClick()
                               End Sub
            t.Start()
            Member(Of ToolStripMenuItem)(f, "mnuItem_Formula").PerformClick()
        End Using
        Assert.AreEqual(mFormatNumber(5, mIntDigit_Quantity), grid.Rows(0).Cells(quantity.Index).FormattedValue)
    End Sub

    ''' <summary>
    ''' Two goods receipts of a month (put in by SQL, as ImportBus's other actions are hidden): from
    ''' the last one, Previous goes to the first, where Next is offered and Previous is not.
    ''' </summary>
    <Test>
    Public Sub Import_PreviousToTheFirstOffersNext()
        For Each id In {"S3-I1", "S3-I2"}
            Using cmd As New SqlClient.SqlCommand("INSERT INTO Import (ID, RootID, Status, Num, Date, ObjectID, StoreID) VALUES (@ID, @ID, 1, @ID, @Date, 'S3-V1', @S)", DataAccessTier.BaseData.OpenConnection())
                cmd.Parameters.AddWithValue("@ID", id)
                cmd.Parameters.AddWithValue("@Date", #5/10/2042#)
                cmd.Parameters.AddWithValue("@S", mStoreID)
                cmd.ExecuteNonQuery()
            End Using
        Next
        Dim working = mDateWorking
        mDateWorking = #5/15/2042#
        Try
            Dim f = Shown(New frmImport("0402"))
            Click(f, "btnPre")
            Assert.IsTrue(Member(Of Button)(f, "btnNext").Enabled)
            Assert.IsFalse(Member(Of Button)(f, "btnPre").Enabled)
        Finally
            mDateWorking = working
        End Try
    End Sub

    Private Shared Function ProductList(productID As String) As frmProductList
        CategoriesBus.Save(New CategoriesEntity With {.ID = "S3-CAT", .Name = "S3 category", .Number = "BALO", .UnitID = "KG", .UnitID2 = "KG", .UnitIn = "KG", .UnitOut = "KG"})
        ProductBus.AddNew(New ProductEntity With {.ID = productID, .Name = "S3 first", .CategoryID = "S3-CAT", .UnitID = "KG", .UnitID2 = "KG"})
        Return Shown(New frmProductList("0206"))
    End Function

    Private Shared Function Listed(f As Form) As String()
        Return Member(Of ListView)(f, "lsvProductList").Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>The products are listed; one is added through the form and saved with its category's units.</summary>
    <Test>
    Public Sub ProductList_ListedAndAdded()
        Dim f = ProductList("S3-PL1")
        CollectionAssert.Contains(Listed(f), "S3-PL1")
        Click(f, "btnAdd")
        Fill(f, "txtID", "S3-PL2", "txtName", "S3 second")
        Member(Of ComboBox)(f, "cboCategories").SelectedValue = "S3-CAT"
        Click(f, "btnEdit")
        Assert.AreEqual({"S3 second", "KG"}, {ProductBus.GetItemByKey("S3-PL2").Name, ProductBus.GetItemByKey("S3-PL2").UnitID})
        CollectionAssert.Contains(Listed(f), "S3-PL2")
    End Sub

    ''' <summary>A listed product is shown, edited and deleted, and the list is searched by code.</summary>
    <Test>
    Public Sub ProductList_EditedSearchedDeleted()
        Dim f = ProductList("S3-PE1")
        Fill(f, "txtSearch", "S3-PE")
        Click(f, "btnSearch")
        Assert.AreEqual({"S3-PE1"}, Listed(f))
        Dim list = Member(Of ListView)(f, "lsvProductList")
        list.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
        Assert.AreEqual("S3 first", Member(Of TextBox)(f, "txtName").Text)
        Click(f, "btnEdit")
        Fill(f, "txtName", "S3 renamed")
        Click(f, "btnEdit")
        Assert.AreEqual("S3 renamed", ProductBus.GetItemByKey("S3-PE1").Name)
        Click(f, "btnDelete")
        Assert.IsNull(ProductBus.GetItemByKey("S3-PE1"))
    End Sub

    ''' <summary>The products are exported into Temp, in a copy of the template shipped in Reports\Export, written by Excel (here as CSV).</summary>
    <Test>
    Public Sub ProductList_ExportedToExcel()
        ' A user's culture is writable (mSetSystemInfo_E changes its formats while Excel writes).
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim written As String()
        Try
            written = WrittenIntoTemp(Sub() Click(ProductList("S3-PX1"), "btnExportExcel"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        StringAssert.Contains("S3-PX1", IO.File.ReadAllText(written.Single(Function(f) IO.Path.GetFileName(f).StartsWith("Products"))))
    End Sub
End Class
