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
Public Class FormsSalesVouchersTests
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    <OneTimeSetUp>
    Public Sub LogIn()
        Call New DbSetup().PointAtTestDatabase()
        DataAccessTier.BaseData.con = Nothing
        Answering(AddressOf Session.LogIn)
        CategoriesBus.AddNew(New CategoriesEntity With {.ID = "S1-G", .Name = "S1 group", .UnitID = "KG"})
        ProductBus.AddNew(New ProductEntity With {.ID = "S1-P1", .Name = "S1 product 1", .UnitID = "KG", .UnitID2 = "KG", .UnitOut = "KG", .CategoryID = "S1-G", .SalePrice = 100})
        ProductBus.AddNew(New ProductEntity With {.ID = "S1-P2", .Name = "S1 product 2", .UnitID = "KG", .UnitID2 = "KG", .UnitOut = "KG", .CategoryID = "S1-G", .SalePrice = 250})
    End Sub

    ''' <summary>
    ''' The culture the forms' dates need: they read back with CDate the dates they write as
    ''' MM/dd/yyyy (mStrDefaultDate*), the short date pattern mSetSystemInfo_V keeps.
    ''' </summary>
    <SetUp>
    Public Sub ProgramCulture()
        mSetSystemInfo_V()
    End Sub

    ''' <summary>Runs act, answering each message box it shows with answer; gives how many it answered.</summary>
    Private Shared Function Answering(act As Action, Optional answer As DialogResult = DialogResult.OK) As Integer
        Dim shown As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray()
                                       shown.Add(f)
                                       f.DialogResult = answer
                                   Next
                               End Sub
            t.Start()
            act()
            Application.DoEvents()
        End Using
        Return shown.Count
    End Function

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

    ''' <summary>Types text into a line's cell as a user does: into the cell's editor, then the edit is ended.</summary>
    Private Shared Sub Type(grid As DataGridView, row As Integer, column As String, text As String)
        Answering(Sub()
                      grid.CurrentCell = grid.Rows(row).Cells(column)
                      grid.BeginEdit(False)
                      grid.EditingControl.Text = text
                      grid.EndEdit()
                  End Sub)
    End Sub

    ''' <summary>Raises the grid's event as the grid does (OnEnter: the grid gets the focus; OnRowValidating: the row is left).</summary>
    Private Shared Sub Raise(grid As DataGridView, onEvent As String, e As EventArgs)
        GetType(DataGridView).GetMethod(onEvent, Flags).Invoke(grid, {e})
    End Sub

    ''' <summary>The tables the report viewer shows for the form's print (btnPrint, then frmPrintGeneral's Accept on the screen).</summary>
    Private Shared Function Printed(frm As Form) As List(Of DataTable)
        Click(frm, "btnPrint")
        Dim print = Application.OpenForms.OfType(Of frmPrintGeneral).Single
        Member(Of RadioButton)(print, "radScreen").Checked = True
        Click(print, "btnAccept")
        print.Close()
        Dim viewer = Application.OpenForms.OfType(Of frmReportViewer).Single
        Dim tables = CType(viewer.CrystalReportViewer1.Controls(0), TabControl).TabPages.Cast(Of TabPage) _
            .Select(Function(p) CType(CType(p.Controls(0), DataGridView).DataSource, DataTable)).ToList()
        viewer.Close()
        Return tables
    End Function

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

    ''' <summary>
    ''' Two sales by weight in a month, each typed with two lines: the second is saved with its lines
    ''' although the month's list cannot be read back (ExportEntity's hidden column names). The grid
    ''' adds the first line as it gets the focus and the next as a line is left (RowValidating,
    ''' which Mono's grid never raises, so it is raised here as .NET's grid does); a product code
    ''' fills its line's sale price.
    ''' </summary>
    <Test>
    Public Sub Export2_ASecondSaleOfTheMonth_IsSavedWithItsTwoLines()
        For Each customer In {"S1 customer 2", "S1 customer 2b"}
            Using frm = Opened(New frmExport2(FromMenu("frmExport2")))
                Click(frm, "btnAdd")
                Assert.AreEqual(CDate(mStrDefaultDateByMonthYear(mDateWorking.Month, mDateWorking.Year)), CDate(Box(frm, "txtDat").Text))
                Box(frm, "txtObjectName").Text = customer
                Dim grid = Member(Of DataGridView)(frm, "dgDetail")
                Raise(grid, "OnEnter", EventArgs.Empty)
                Type(grid, 0, "colProductID", "S1-P1") : Type(grid, 0, "colQuantity", "3") : Type(grid, 0, "colUnitPrice", "5")
                Raise(grid, "OnRowValidating", New DataGridViewCellCancelEventArgs(0, 0))
                Type(grid, 1, "colProductID", "S1-P2") : Type(grid, 1, "colQuantity", "2")
                Click(frm, "btnEdit")
            End Using
            Dim saved = Exports(3).Select("CustomerName = '" & customer & "'")
            Assert.AreEqual(1, saved.Length)
            Dim savedLines = ExportDetailBus.ListByExportID(CStr(saved(0)("ID"))).Select("", "ProductID")
            Assert.AreEqual({"S1-P1", "S1-P2"}, savedLines.Select(Function(r) r("ProductID")).ToArray())
            Assert.AreEqual({15, 500}, savedLines.Select(Function(r) CDbl(r("Amount"))).ToArray())
        Next
    End Sub

    ''' <summary>
    ''' A sale whose first line is left without a product and whose second carries sub-measurements
    ''' (the table the spec dialog, left out of this build, keeps in the grid row's Tag): the
    ''' sub-measurements are saved under the second line.
    ''' </summary>
    <Test>
    Public Sub Export2_TheSubMeasurementsOfALineAfterAnEmptyLine_AreSavedUnderIt()
        Using frm = Opened(New frmExport2(FromMenu("frmExport2")))
            Click(frm, "btnAdd")
            Box(frm, "txtObjectName").Text = "S1 customer 5"
            Dim grid = Member(Of DataGridView)(frm, "dgDetail")
            Raise(grid, "OnEnter", EventArgs.Empty)
            Raise(grid, "OnRowValidating", New DataGridViewCellCancelEventArgs(0, 0))
            Type(grid, 1, "colProductID", "S1-P1") : Type(grid, 1, "colQuantity", "3")
            Dim subLines = ExportDetail2Bus.ListByExportDetailID(String.Empty)
            Dim subLine = subLines.NewRow()
            subLine("Note") = "S1 sub 1" : subLine("Qty1") = 2 : subLine("Qty2") = 1.5 : subLine("Qty3") = 1
            subLines.Rows.Add(subLine)
            grid.Rows(1).Tag = subLines
            Click(frm, "btnEdit")
        End Using
        Dim saved = Exports(3).Select("CustomerName = 'S1 customer 5'")
        Dim line = ExportDetailBus.ListByExportID(CStr(saved(0)("ID"))).Rows(0)
        Assert.AreEqual({"S1 sub 1"}, ExportDetail2Bus.ListByExportDetailID(CStr(line("ID"))).Rows.Cast(Of DataRow).Select(Function(r) r("Note")).ToArray())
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
                             ' The add state frmOrder.Commands sets is a hidden string that ChangeAction (frmOrder.Display) does not know, so the save button stays disabled.
                             RaiseClick(frm, "btnEdit")
                             Assert.IsTrue(OrderBus.ListByMonth_Year(mDateWorking.Month, mDateWorking.Year, mUserID).Cast(Of OrderEntity).Any(Function(o) o.CustomerName = "S1 customer 3"))
                         End Using
                     End Sub)
    End Sub

    ''' <summary>An employee code that names no employee clears the name beside it as the code box is left.</summary>
    <Test>
    Public Sub Order_AnUnknownEmployeeCode_ClearsTheEmployeeName()
        WithoutStore(Sub()
                         Using frm = Opened(New frmOrder(FromMenu("frmOrder")))
                             Click(frm, "btnAdd")
                             Box(frm, "txtEmployeeName").Text = "S1 someone"
                             Dim code = Box(frm, "txtEmployeeID")
                             code.Text = "S1-NO-EMPLOYEE"
                             Answering(Sub() GetType(Control).GetMethod("OnLeave", Flags).Invoke(code, {EventArgs.Empty}))
                             Assert.AreEqual(String.Empty, Box(frm, "txtEmployeeName").Text)
                         End Using
                     End Sub)
    End Sub

    ''' <summary>The lines of the month's current quotation of the customer: product, quantity, amount.</summary>
    Private Shared Function QuotationLines(customer As String) As String()
        Dim quotation = QuotationBus.ListByMonthYear(mDateWorking.Month, mDateWorking.Year).Cast(Of QuotationEntity).Single(Function(q) q.CustomerName = customer)
        Return QuotationDetailBus.ListByQuotationID(quotation.ID).Select("", "ProductID") _
            .Select(Function(r) String.Format("{0} {1:0.##} {2:0.##}", r("ProductID"), r("Quantity"), r("Amount"))).ToArray()
    End Function

    ''' <summary>
    ''' A quotation typed with two lines (a code fills the product, its price and the price with the
    ''' 10 % rate; a quantity the amounts), saved, printed, shown again in a new window, edited there
    ''' (a quantity; the new version keeps the number); in a third window Add after the shown one
    ''' starts empty, with its dates, and the grid gives it its first line; cancelled, it is deleted.
    ''' </summary>
    <Test>
    Public Sub Quotation_NewQuotationWithTwoLines_IsSaved_Printed_ShownAgain_Edited_AndDeleted()
        Dim number = QuotationBus.GetNewNumberQuotation(mDateWorking.Month, mDateWorking.Year)
        Using frm = Opened(New frmQuotation(FromMenu("frmQuotation")))
            Click(frm, "btnAdd")
            StringAssert.EndsWith(number, Box(frm, "txtNumber").Text)
            Box(frm, "txtDat").Text = FirstDay
            Box(frm, "txtObjectName").Text = "S1 customer 4"
            Box(frm, "txtContactMobile").Text = "0900"
            Box(frm, "txtEndDate").Text = FirstDay
            Dim grid = Member(Of DataGridView)(frm, "dgDetail")
            Raise(grid, "OnEnter", EventArgs.Empty)
            Type(grid, 0, "colProductID", "S1-P1") : Type(grid, 0, "colQuantity", "2")
            Type(grid, 1, "colProductID", "S1-P2") : Type(grid, 1, "colQuantity", "3")
            Click(frm, "btnEdit")
            Assert.AreEqual({"S1-P1 2 220", "S1-P2 3 825"}, QuotationLines("S1 customer 4"))
            Dim print = Printed(frm).Last.Rows.Cast(Of DataRow)
            Assert.AreEqual({"S1-P1", "S1-P2"}, print.Select(Function(r) r("Ma_hang")).ToArray())
        End Using
        Using again = Opened(New frmQuotation(FromMenu("frmQuotation")))
            Dim grid = Member(Of DataGridView)(again, "dgDetail")
            Assert.AreEqual({"S1-P1", "S1-P2"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("colProductID").Value).ToArray())
            Assert.AreEqual("S1 customer 4", Box(again, "txtObjectName").Text)
            Assert.AreEqual({False, False}, {Box(again, "btnPre").Enabled, Box(again, "btnNext").Enabled}, "the month's only quotation is its first and its last")
            Click(again, "btnEdit")
            Box(again, "txtObjectName").Text = "S1 customer 4b"
            Type(grid, 1, "colQuantity", "4")
            Click(again, "btnEdit")
            Dim month = QuotationBus.ListByMonthYear(mDateWorking.Month, mDateWorking.Year).Cast(Of QuotationEntity)
            Assert.AreEqual({"S1 customer 4b " & number}, month.Where(Function(q) q.CustomerName.StartsWith("S1 customer 4")).Select(Function(q) q.CustomerName & " " & q.Number).ToArray())
            Assert.AreEqual({"S1-P1 2 220", "S1-P2 4 1100"}, QuotationLines("S1 customer 4b"))
        End Using
        Using third = Opened(New frmQuotation(FromMenu("frmQuotation")))
            Click(third, "btnAdd")
            Assert.AreEqual({"", mStrDefaultDateByMonthYear(mDateWorking.Month, mDateWorking.Year)}, {Box(third, "txtObjectName").Text, Box(third, "txtDat").Text})
            Assert.IsTrue(IsDate(Box(third, "txtEndDate").Text))
            Dim grid = Member(Of DataGridView)(third, "dgDetail")
            Raise(grid, "OnEnter", EventArgs.Empty)
            Assert.AreEqual(1, grid.Rows.Count)
            Click(third, "btnExit")
            Click(third, "btnDelete", DialogResult.Yes)
            Assert.IsFalse(QuotationBus.ListByMonthYear(mDateWorking.Month, mDateWorking.Year).Cast(Of QuotationEntity).Any(Function(q) q.CustomerName.StartsWith("S1 customer 4")))
        End Using
    End Sub

    ''' <summary>
    ''' A quantity typed on a new quotation's line before its product shows no error; the product
    ''' then typed gives the line its amount and the form its total.
    ''' </summary>
    <Test>
    Public Sub Quotation_AQuantityTypedBeforeTheProduct_ShowsNoError()
        Using frm = Opened(New frmQuotation(FromMenu("frmQuotation")))
            Click(frm, "btnAdd")
            Dim grid = Member(Of DataGridView)(frm, "dgDetail")
            Raise(grid, "OnEnter", EventArgs.Empty)
            Assert.AreEqual(0, Answering(Sub()
                                                grid.CurrentCell = grid.Rows(0).Cells("colQuantity")
                                                grid.BeginEdit(False)
                                                grid.EditingControl.Text = "2"
                                                grid.EndEdit()
                                            End Sub))
            Type(grid, 0, "colProductID", "S1-P1")
            Assert.AreEqual(mFormatNumber(220, mIntDigit_Amount), Box(frm, "lblSumAmount_value").Text)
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

    ''' <summary>
    ''' An edited sale return's new version keeps the deliverer shown. The save's edit path is run as
    ''' Save runs it in edit mode (the form's mode names and its shown date's format are hidden
    ''' strings, so the mode is set and the date typed).
    ''' </summary>
    <Test>
    Public Sub SaleReturn_Edited_KeepsTheDeliverer()
        Dim day = #4/10/2038#
        SaleReturnBus.AddNew(New SaleReturnEntity With {.ID = "S1-SR1", .Sign = "S1", .Number = "0001", .Date = day, .ObjectID = "S1-C",
            .ObjectName = "S1 customer", .Deliverer = "S1 deliverer", .Status = 1, .RootID = "S1-SR1", .StoreID = mStoreID, .UserID = mUserID, .UpdateTime = day})
        Using frm = Opened(New frmSaleReturn(FromMenu("frmSaleReturn")))
            Answering(Sub() Member(Of DateTimePicker)(frm, "dtpMonth").Value = day)
            Assert.AreEqual("S1 deliverer", Box(frm, "txtDeliverer").Text)
            Box(frm, "txtDat").Text = day.ToShortDateString()
            GetType(frmSaleReturn).GetField("mModeForm", Flags).SetValue(frm, "EDIT")
            Answering(Sub() GetType(frmSaleReturn).GetMethod("InsertUpdateData", Flags).Invoke(frm, Nothing))
            Dim edited = SaleReturnBus.ListBy_Month_Year(day.Month, day.Year, mUserID).Cast(Of SaleReturnEntity).Single()
            Assert.AreEqual({"S1-SR1", "S1 deliverer"}, {edited.RootID, edited.Deliverer})
        End Using
    End Sub

    ''' <summary>
    ''' Orders (of a month of their own) shown by LoadInfo whose quotation is no longer there, or is
    ''' not in the quotation list (the working month's): each is shown with its fields and no error box.
    ''' </summary>
    <Test>
    Public Sub Order_AnOrderWhoseQuotationIsGoneOrOfAnotherMonth_IsShown()
        Dim otherMonth = #6/15/2041#
        QuotationBus.AddNew(New QuotationEntity With {.ID = "S1-Q1", .RootID = "S1-Q1", .Status = 1, .Number = "9992", .Date = otherMonth, .EndDate = otherMonth,
            .CustomerName = "S1 customer 7", .UserID = mUserID, .UpdateTime = Now})
        For Each quotation In {"S1-NO-QUOTATION", "S1-Q1"}
            OrderBus.AddNew(New OrderEntity With {.ID = "S1-O-" & quotation, .RootID = "S1-O-" & quotation, .Status = 1, .Number = "9991", .Date = otherMonth,
                .QuotationID = quotation, .CustomerName = "S1 customer 6 " & quotation, .UserID = mUserID, .UpdateTime = Now})
        Next
        WithoutStore(Sub()
                         For Each quotation In {"S1-NO-QUOTATION", "S1-Q1"}
                             Using frm = Opened(New frmOrder(FromMenu("frmOrder")))
                                 Assert.AreEqual(0, Answering(Sub() frm.LoadInfo("S1-O-" & quotation)), quotation)
                                 Assert.AreEqual("S1 customer 6 " & quotation, Box(frm, "txtObjectName").Text)
                             End Using
                         Next
                     End Sub)
    End Sub

    ''' <summary>
    ''' Edit from the locked view state (here the one a cancelled Add leaves, whose Edit button is
    ''' off, so its click is raised) unlocks the telephone box as the others.
    ''' </summary>
    <Test>
    Public Sub Quotation_EditFromTheLockedView_UnlocksTheTelephone()
        Using frm = Opened(New frmQuotation(FromMenu("frmQuotation")))
            Click(frm, "btnAdd")
            Click(frm, "btnExit")
            RaiseClick(frm, "btnEdit")
            Assert.AreEqual({False, False}, {CType(Box(frm, "txtAddress"), TextBox).ReadOnly, CType(Box(frm, "txtTel"), TextBox).ReadOnly})
        End Using
    End Sub
End Class
