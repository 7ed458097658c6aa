Imports System.Reflection
Imports BussinessTier
Imports EntityTier
Imports PresentationTier
Imports SMmodule.SMmodule

''' <summary>
''' The sales voucher forms (frmExport, frmExport2, frmOrder, frmQuotation, frmSaleReturn) and the
''' voucher list frmSearchVoucher, behind the licence check (Session.LogIn), opened as Command opens
''' them and driven through their own buttons; their message boxes are answered. What rests on hidden
''' strings is left out: an export read back as an entity (ExportEntity's columns), frmExport's and
''' frmOrder's store-sign setting (so these run without a current store), frmSaleReturn's save.
''' </summary>
<TestFixture>
Public Class FormsSplit1Tests
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    <OneTimeSetUp>
    Public Sub LogIn()
        Call New DbSetup().PointAtTestDatabase()
        DataAccessTier.BaseData.con = Nothing
        Answering(AddressOf Session.LogIn)
    End Sub

    ''' <summary>
    ''' The culture the forms' dates need: they read back with CDate the dates they write as
    ''' MM/dd/yyyy (mStrDefaultDate*), the short date pattern mSetSystemInfo_V keeps.
    ''' </summary>
    <SetUp>
    Public Sub ProgramCulture()
        mSetSystemInfo_V()
    End Sub

    ''' <summary>Runs act, answering each message box it shows with answer.</summary>
    Private Shared Sub Answering(act As Action, Optional answer As DialogResult = DialogResult.OK)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray()
                                       f.DialogResult = answer
                                   Next
                               End Sub
            t.Start()
            act()
            Application.DoEvents()
        End Using
    End Sub

    Private Shared Function Opened(Of T As Form)(frm As T) As T
        Answering(AddressOf frm.Show)
        Return frm
    End Function

    Private Shared Function Box(frm As Form, name As String) As Control
        Return Member(Of Control)(frm, name)
    End Function

    Private Shared Sub Click(frm As Form, name As String, Optional answer As DialogResult = DialogResult.OK)
        Answering(AddressOf Member(Of Button)(frm, name).PerformClick, answer)
    End Sub

    ''' <summary>Runs the button's Click handlers although the button is disabled.</summary>
    Private Shared Sub RaiseClick(frm As Form, name As String)
        Answering(Sub() GetType(Button).GetMethod("OnClick", Flags).Invoke(Member(Of Button)(frm, name), {EventArgs.Empty}))
    End Sub

    ''' <summary>What a click on the menu item of this Command method leaves in mItemID, which the form is opened with.</summary>
    Private Shared Function FromMenu(command As String) As String
        mItemID = MenuBus.GetItemByCommand(command).itemID
        Return mItemID
    End Function

    ''' <summary>The first day of the working month, as the forms' date boxes are read (CDate).</summary>
    Private Shared ReadOnly Property FirstDay As String
        Get
            Return New Date(mDateWorking.Year, mDateWorking.Month, 1).ToShortDateString()
        End Get
    End Property

    ''' <summary>Runs act without a current store (the store-sign setting's key is hidden).</summary>
    Private Shared Sub WithoutStore(act As Action)
        Dim store = mStoreID
        mStoreID = String.Empty
        Try
            act()
        Finally
            mStoreID = store
        End Try
    End Sub

    ''' <summary>The sales invoices of a type in the working month, as frmSearchVoucher lists them.</summary>
    Private Shared Function Exports(typeID As Integer) As DataTable
        Return ExportBus.SearchAll(typeID, mDateWorking.Month, mDateWorking.Year, mUserID)
    End Function

    <Test>
    Public Sub SearchVoucher_ListsTheSalesInvoicesOfTheMonth_AndPrintsOne()
        ExportBus.AddNew(New ExportEntity With {.ID = "S1-E0", .ExportTypeID = "1", .Number = "9990", .Date = mDateWorking,
            .CustomerName = "S1 customer", .Status = 1, .RootID = "S1-E0", .StoreID = mStoreID, .UserID = mUserID, .UpdateTime = Now})
        FromMenu("frmExport")
        Using frm = Opened(New frmSearchVoucher(CommandStrings_Export, 1, mDateWorking.Month, mDateWorking.Year))
            Dim grid = Member(Of DataGridView)(frm, "dgResult")
            Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "S1-E0")
            Assert.AreEqual("9990", row.Cells(1).Value)
            grid.CurrentCell = row.Cells(1)
            Click(frm, "btnPrint")
            Dim print = Application.OpenForms.OfType(Of frmPrintGeneral).Single
            print.Close()
        End Using
    End Sub

    ''' <summary>The table key Command passes for the sales invoices (CommandStrings.Export is Friend to SMcomponents).</summary>
    Private Const CommandStrings_Export As String = "Export"

    <Test>
    Public Sub Export_NewInvoice_IsNumbered_AndSaved()
        WithoutStore(Sub()
                         Using frm = Opened(New frmExport(FromMenu("frmExport")))
                             Dim number = ExportBus.GetNewNumberExport(1, mDateWorking.Month, mDateWorking.Year, mStoreID)
                             Click(frm, "btnAdd")
                             StringAssert.EndsWith(number, Box(frm, "txtNumber").Text)
                             Box(frm, "txtDat").Text = FirstDay
                             Box(frm, "txtObjectName").Text = "S1 customer 1"
                             Click(frm, "btnEdit")
                             Dim saved = Exports(1).Select("Number = '" & number & "'")
                             Assert.AreEqual(1, saved.Length)
                             Assert.AreEqual("S1 customer 1", saved(0)("CustomerName"))
                         End Using
                     End Sub)
    End Sub

    <Test>
    Public Sub Export2_NewInvoiceWithALine_IsSavedWithTheLine()
        Using frm = Opened(New frmExport2(FromMenu("frmExport2")))
            Click(frm, "btnAdd")
            Dim number = Box(frm, "txtNumber").Text
            Box(frm, "txtDat").Text = FirstDay
            Box(frm, "txtObjectName").Text = "S1 customer 2"
            Dim lines = CType(Member(Of DataGridView)(frm, "dgDetail").DataSource, DataTable)
            Dim line = lines.NewRow
            line("ProductID") = "S1-P2" : line("Quantity") = 3 : line("UnitPrice") = 5 : line("Amount") = 15
            lines.Rows.Add(line)
            Click(frm, "btnEdit")
            Dim saved = Exports(3).Select("CustomerName = 'S1 customer 2'")
            Assert.AreEqual(1, saved.Length)
            Dim savedLines = ExportDetailBus.ListByExportID(CStr(saved(0)("ID")))
            Assert.AreEqual(1, savedLines.Rows.Count)
            Assert.AreEqual("S1-P2", savedLines.Rows(0)("ProductID"))
            Assert.AreEqual(15, CDbl(savedLines.Rows(0)("Amount")))
        End Using
    End Sub

    <Test>
    Public Sub Order_NewOrder_IsNumbered_Saved_AndListedInItsMonth()
        WithoutStore(Sub()
                         Using frm = Opened(New frmOrder(FromMenu("frmOrder")))
                             Dim number = OrderBus.GetNewNumberOrder(mDateWorking.Month, mDateWorking.Year, mStoreID)
                             Click(frm, "btnAdd")
                             StringAssert.EndsWith(number, Box(frm, "txtNumber").Text)
                             Box(frm, "txtDat").Text = FirstDay
                             Box(frm, "txtObjectName").Text = "S1 customer 3"
                             ' The add state frmOrder.4 sets is a hidden string that ChangeAction (frmOrder.3) does not know, so the save button stays disabled.
                             RaiseClick(frm, "btnEdit")
                             Assert.IsTrue(OrderBus.ListByMonth_Year(mDateWorking.Month, mDateWorking.Year, mUserID).Cast(Of OrderEntity).Any(Function(o) o.CustomerName = "S1 customer 3"))
                         End Using
                     End Sub)
    End Sub

    <Test>
    Public Sub Quotation_NewQuotation_IsNumbered_Saved_Edited_AndDeleted()
        Using frm = Opened(New frmQuotation(FromMenu("frmQuotation")))
            Click(frm, "btnAdd")
            StringAssert.EndsWith(QuotationBus.GetNewNumberQuotation(mDateWorking.Month, mDateWorking.Year), Box(frm, "txtNumber").Text)
            Box(frm, "txtDat").Text = FirstDay
            Box(frm, "txtObjectName").Text = "S1 customer 4"
            Box(frm, "txtContactMobile").Text = "0900"
            Box(frm, "txtEndDate").Text = FirstDay
            Click(frm, "btnEdit")
            Assert.IsTrue(QuotationBus.ListByMonthYear(mDateWorking.Month, mDateWorking.Year).Cast(Of QuotationEntity).Any(Function(q) q.CustomerName = "S1 customer 4"))
            Click(frm, "btnEdit")
            Box(frm, "txtObjectName").Text = "S1 customer 4b"
            Click(frm, "btnEdit")
            Dim month = QuotationBus.ListByMonthYear(mDateWorking.Month, mDateWorking.Year).Cast(Of QuotationEntity)
            Assert.AreEqual({"S1 customer 4b"}, month.Where(Function(q) q.CustomerName.StartsWith("S1 customer 4")).Select(Function(q) q.CustomerName).ToArray())
            Click(frm, "btnDelete", DialogResult.Yes)
            Assert.IsFalse(QuotationBus.ListByMonthYear(mDateWorking.Month, mDateWorking.Year).Cast(Of QuotationEntity).Any(Function(q) q.CustomerName.StartsWith("S1 customer 4")))
        End Using
    End Sub

    <Test>
    Public Sub SaleReturn_NewReturn_IsNumbered()
        Using frm = Opened(New frmSaleReturn(FromMenu("frmSaleReturn")))
            Dim number = SaleReturnBus.GetNewNumberSaleReturn(mDateWorking.Month, mDateWorking.Year, mStoreID)
            Click(frm, "btnAdd")
            StringAssert.EndsWith(number, Box(frm, "txtNumber").Text)
        End Using
    End Sub
End Class
