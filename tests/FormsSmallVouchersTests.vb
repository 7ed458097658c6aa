Imports BussinessTier
Imports EntityTier
Imports PresentationTier
Imports SMmodule.SMmodule

''' <summary>
''' The small voucher forms of PresentationTier, opened behind the licence check as Command opens
''' them and driven through their own buttons and fields: a new voucher gets its number from the
''' database, is saved, shown again, edited, deleted, and printed through frmPrintGeneral into
''' frmReportViewer.
''' </summary>
<TestFixture>
Public Class FormsSmallVouchersTests
    ''' <summary>
    ''' Answers the message boxes a job shows (Yes to its question) and keeps their texts, so that a
    ''' box left open does not hold the test.
    ''' </summary>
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

    Private Shared Sub Click(f As Form, button As String)
        Ctl(Of Button)(f, button).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The tables frmReportViewer shows, after the print form's Accept.
    ''' </summary>
    Private Function Printed(print As Form) As List(Of DataTable)
        print.Show()
        Dim before = Application.OpenForms.OfType(Of frmReportViewer).ToList()
        Click(print, "btnAccept")
        Dim viewer = Application.OpenForms.OfType(Of frmReportViewer).Except(before).SingleOrDefault()
        Assert.IsNotNull(viewer, String.Join(" | ", boxes.Texts))
        Dim result = DirectCast(viewer.CrystalReportViewer1.Controls(0), TabControl).TabPages.Cast(Of TabPage) _
            .Select(Function(p) DirectCast(DirectCast(p.Controls(0), DataGridView).DataSource, DataTable)).ToList()
        viewer.Close()
        print.Close()
        Return result
    End Function

    Private boxes As MessageBoxes

    <SetUp>
    Public Sub LogIn()
        boxes = New MessageBoxes
        Session.LogIn()
        boxes.Texts.Clear()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot mFrmWaiting Then f.Close()
        Next
        boxes.Dispose()
    End Sub

    ''' <summary>The ID of the voucher in the list's first row (new and edited vouchers go there).</summary>
    Private Shared Function ListedID(f As Form) As String
        Return Ctl(Of ListView)(f, "lsv").Items(0).SubItems(0).Text
    End Function

    ''' <summary>
    ''' A list voucher form's jobs: Add gives the month's first number from the database; the
    ''' filled voucher is saved and read back; the form opened again lists it; Edit saves a new
    ''' version (the old one kept as status 2); then print (when given), and Delete sets status 0.
    ''' </summary>
    Private Sub VoucherJobs(open As Func(Of Form), fill As Action(Of Form), item As Func(Of String, Object),
                            Optional print As Func(Of Form, String, Form) = Nothing)
        Dim f = open()
        f.Show()
        Application.DoEvents()
        Click(f, "btnAdd")
        Dim number = Ctl(Of TextBox)(f, "txtNumber").Text
        StringAssert.EndsWith("0001", number)
        fill(f)
        Ctl(Of TextBox)(f, "txtAmount").Text = "100"
        Click(f, "btnEdit")
        Dim first = ListedID(f)
        Assert.AreEqual(number, item(first).Number)
        Assert.AreEqual(100, CDbl(item(first).Amount))

        Dim again = open()
        again.Show()
        Application.DoEvents()
        Assert.IsTrue(Ctl(Of ListView)(again, "lsv").Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(1).Text = number))
        again.Close()

        Click(f, "btnEdit")
        Ctl(Of TextBox)(f, "txtAmount").Text = "250"
        Click(f, "btnEdit")
        Dim id = ListedID(f)
        Assert.AreEqual(2, CInt(item(first).Status))
        Assert.AreEqual(250, CDbl(item(id).Amount))
        Assert.AreEqual(number, item(id).Number)

        If print IsNot Nothing Then
            Dim tables = Printed(print(f, id))
            Assert.AreEqual(2, tables.Count)
            Assert.AreEqual(number, tables(1).Rows.Cast(Of DataRow).Single()("So_chung_tu"))
            Assert.AreEqual(250, CDbl(tables(1).Rows(0)("So_tien")))
        End If

        Assert.IsEmpty(boxes.Texts)
        Click(f, "btnDelete")
        Assert.AreEqual(0, CInt(item(id).Status))
        Assert.AreEqual(1, boxes.Texts.Count)
    End Sub

    ''' <summary>The form's own print button, which opens frmPrintGeneral.</summary>
    Private Shared Function PrintButton(f As Form, id As String) As Form
        Click(f, "btnPrint")
        Return Application.OpenForms.OfType(Of frmPrintGeneral).Single()
    End Function

    <Test>
    Public Sub AddCash_Jobs()
        VoucherJobs(Function() New frmAddCash("0605"), Sub(f) Ctl(Of TextBox)(f, "txtDescription").Text = "cash added",
                    Function(id) AddCashBus.GetItemByKey(id))
    End Sub

    ''' <summary>
    ''' A new entry whose number was taken meanwhile is saved under a fresh number built as Add
    ''' builds it (prefix and date part, then the next number).
    ''' </summary>
    <Test>
    Public Sub AddCash_TakenNumberRenewedWithItsDatePart()
        Dim f As New frmAddCash("0605")
        f.Show()
        Application.DoEvents()
        Ctl(Of DateTimePicker)(f, "dtpThang").Value = #5/1/2032#
        Click(f, "btnAdd")
        Dim number = Ctl(Of TextBox)(f, "txtNumber").Text
        AddCashBus.AddNew(New AddCashEntity With {.ID = "SV-AC1", .RootID = "SV-AC1", .Status = 1, .Number = number,
                          .Date = Ctl(Of DateTimePicker)(f, "dtpDate").Value.Date, .Amount = 1, .StoreID = mStoreID})
        Ctl(Of TextBox)(f, "txtAmount").Text = "100"
        Click(f, "btnEdit")
        Dim saved As String = AddCashBus.GetItemByKey(ListedID(f)).Number
        Assert.AreNotEqual(number, saved)
        Assert.AreEqual(number.Substring(0, number.Length - 4), saved.Substring(0, saved.Length - 4))
    End Sub

    <Test>
    Public Sub AddCashInBank_Jobs()
        BankBus.AddNew(New BankEntity With {.ID = "SV-B", .Name = "Bank"})
        VoucherJobs(Function() New frmAddCashInBank("0606"), Sub(f) Ctl(Of TextBox)(f, "txtBankID").Text = "SV-B",
                    Function(id) AddCashInBankBus.GetItemByKey(id))
    End Sub

    <Test>
    Public Sub AddDebitCustomer_JobsAndPrint()
        CustomerBus.AddNew(New CustomerEntity With {.ID = "SV-C1", .Name = "Customer"})
        VoucherJobs(Function() New frmAddDebitCustomer("0608"), Sub(f) Ctl(Of TextBox)(f, "txtObjectID").Text = "SV-C1",
                    Function(id) AddDebitCustomerBus.GetItemByKey(id), AddressOf PrintButton)
    End Sub

    ''' <summary>Once the month's only voucher is deleted, Print has nothing to print.</summary>
    <Test>
    Public Sub AddDebitCustomer_DeletedVoucherNotPrinted()
        CustomerBus.AddNew(New CustomerEntity With {.ID = "SV-C5", .Name = "Customer"})
        Dim f As New frmAddDebitCustomer("0608")
        f.Show()
        Application.DoEvents()
        Ctl(Of DateTimePicker)(f, "dtpThang").Value = #4/1/2032#
        Click(f, "btnAdd")
        Ctl(Of TextBox)(f, "txtObjectID").Text = "SV-C5"
        Ctl(Of TextBox)(f, "txtAmount").Text = "100"
        Click(f, "btnEdit")
        Assert.AreEqual(1, Ctl(Of ListView)(f, "lsv").Items.Count)
        Click(f, "btnDelete")
        Assert.AreEqual(0, Ctl(Of ListView)(f, "lsv").Items.Count)
        Click(f, "btnPrint")
        Assert.IsEmpty(Application.OpenForms.OfType(Of frmPrintGeneral)())
    End Sub

    ''' <summary>
    ''' A voucher dated on a closed day (CloseDate) is refused by the form before it saves: a
    ''' message, and no voucher in that month.
    ''' </summary>
    <Test>
    Public Sub AddDebitCustomer_ClosedDayRefused()
        CustomerBus.AddNew(New CustomerEntity With {.ID = "SV-C4", .Name = "Customer"})
        Dim f As New frmAddDebitCustomer("0608")
        f.Show()
        Application.DoEvents()
        Ctl(Of DateTimePicker)(f, "dtpThang").Value = #3/1/2032#
        Click(f, "btnAdd")
        CloseDateBus.AddNew(New CloseDateEntity With {.Date = Ctl(Of DateTimePicker)(f, "dtpDate").Value.Date, .IsClosed = True})
        Ctl(Of TextBox)(f, "txtObjectID").Text = "SV-C4"
        Ctl(Of TextBox)(f, "txtAmount").Text = "100"
        Click(f, "btnEdit")
        Assert.AreEqual(1, boxes.Texts.Count)
        Assert.IsEmpty(AddDebitCustomerBus.ListByMonthYear(3, 2032, "admin"))
    End Sub

    <Test>
    Public Sub AddDebitEmployee_Jobs()
        VoucherJobs(Function() New frmAddDebitEmployee("0610"), Sub(f) Ctl(Of TextBox)(f, "txtObjectID").Text = "ADMIN",
                    Function(id) AddDebitEmployeeBus.GetItemByKey(id))
    End Sub

    <Test>
    Public Sub IncomeVoucher_JobsAndPrint()
        CustomerBus.AddNew(New CustomerEntity With {.ID = "SV-C2", .Name = "Customer"})
        IncomeBus.AddNew(New IncomeEntity With {.ID = "SV-I", .Name = "Interest"})
        VoucherJobs(Function() New frmIncomeVoucher("0607"),
                    Sub(f)
                        Ctl(Of TextBox)(f, "txtObjectID").Text = "SV-C2"
                        Ctl(Of TextBox)(f, "txtIncomeID").Text = "SV-I"
                    End Sub,
                    Function(id) IncomeVoucherBus.GetItemByKey(id), AddressOf PrintButton)
    End Sub

    ''' <summary>
    ''' An opening-balance form's jobs: Edit opens the listed amounts, Save stores the typed amount
    ''' (the grid, loaded again, shows it); the print lists it; Delete (Yes) removes it. Without
    ''' stored (the payable balance entity reads its row under hidden column names) the saved row is
    ''' read through the grid and print only, and not deleted.
    ''' </summary>
    Private Sub BalanceJobs(f As Form, id As String, amountColumn As String, stored As Func(Of Object))
        f.Show()
        Application.DoEvents()
        Dim dg = Ctl(Of DataGridView)(f, "dg")
        Dim row = Function() dg.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = id)
        Click(f, "btnEdit")
        row().Cells(amountColumn).Value = 500
        Click(f, "btnEdit")
        Assert.AreEqual(500, CDbl(row().Cells(amountColumn).Value))

        Click(f, "btnPrint")
        Dim listed = Printed(Application.OpenForms.OfType(Of frmPrintGeneral).Single())(1).Rows.Cast(Of DataRow)
        Assert.AreEqual(500, CDbl(listed.Single(Function(r) CStr(r("Ma_doi_tuong")) = id)("No_dau_ky")))
        If stored Is Nothing Then Return

        Assert.AreEqual(500, CDbl(stored().OpenDebit))
        dg.CurrentCell = row().Cells(0)
        Click(f, "btnDelete")
        Assert.IsNull(stored())
        Assert.AreEqual(1, boxes.Texts.Count)
    End Sub

    <Test>
    Public Sub ReceivableBalance_Jobs()
        CustomerBus.AddNew(New CustomerEntity With {.ID = "SV-C3", .Name = "Customer"})
        BalanceJobs(New frmReceivableBalance("0611"), "SV-C3", "colReceivableBalance",
                    Function() ReceivableBalanceBus.GetItemByKey("SV-C3", Now.Year, "CH01"))
    End Sub

    ''' <summary>
    ''' A customer searched by ID, with balances in the selected store (CH01) and in another, is listed
    ''' with the store's balance, and an edit saved with nothing changed leaves both as they were.
    ''' </summary>
    <Test>
    Public Sub ReceivableBalance_SearchedAndSaved_KeepsEachStoresBalance()
        CustomerBus.AddNew(New CustomerEntity With {.ID = "SV-C4", .Name = "Customer"})
        ReceivableBalanceBus.AddNew(New ReceivableBalanceEntity With {.CustomerID = "SV-C4", .Year = Now.Year, .StoreID = "CH01", .OpenDebit = 100})
        ReceivableBalanceBus.AddNew(New ReceivableBalanceEntity With {.CustomerID = "SV-C4", .Year = Now.Year, .StoreID = "SV-S2", .OpenDebit = 200})
        Dim f As New frmReceivableBalance("0611")
        f.Show()
        Application.DoEvents()
        Ctl(Of ComboBox)(f, "cboSearch").SelectedIndex = 0
        Ctl(Of TextBox)(f, "txtSearch").Text = "SV-C4"
        Click(f, "btnSearch")
        Click(f, "btnEdit")
        Click(f, "btnEdit")
        f.Close()
        Assert.AreEqual({100, 200}, {"CH01", "SV-S2"}.Select(Function(s) CDbl(ReceivableBalanceBus.GetItemByKey("SV-C4", Now.Year, s).OpenDebit)).ToArray())
    End Sub

    <Test>
    Public Sub PayableBalance_Jobs()
        VendorBus.AddNew(New VendorEntity With {.ID = "SV-V3", .Name = "Vendor"})
        Dim f As New frmPayableBalance("0612")
        BalanceJobs(f, "SV-V3", "colPayableBalance", Nothing)
        Dim search = Ctl(Of ComboBox)(f, "cboSearch")
        Assert.AreEqual({"Mã KH", "Tên KH"}, search.Items.Cast(Of Object).Select(Function(i) search.GetItemText(i)).ToArray())
    End Sub

    ''' <summary>After an edit cancelled, Add lets a vendor be typed into the grid's new row.</summary>
    <Test>
    Public Sub PayableBalance_AddAfterAnEdit_TakesAVendor()
        Dim f As New frmPayableBalance("0612")
        f.Show()
        Application.DoEvents()
        Dim dg = Ctl(Of DataGridView)(f, "dg")
        Click(f, "btnEdit")
        Click(f, "btnExit")
        Click(f, "btnAdd")
        dg.CurrentCell = dg.Rows(dg.NewRowIndex).Cells("colVendorID")
        Assert.IsTrue(dg.BeginEdit(False))
        dg.CancelEdit()
        Click(f, "btnExit")
    End Sub

    ''' <summary>
    ''' The cost apportion opens from a payment (menu item of frmPayment) as frmPayment's Apportion
    ''' button opens it, with the payment's amount to spread.
    ''' </summary>
    <Test>
    Public Sub ApportionFromPayment_OpensWithTheAmount()
        mItemID = "0602"
        Dim f As New frmApportionFromPayment(1500, "SV-P1", 1, String.Empty)
        f.Show()
        Application.DoEvents()
        Assert.AreEqual(mFormatNumber(1500, mIntDigit_Amount), Ctl(Of Label)(f, "lblAmount_Value").Text)
        Assert.AreEqual(0, Ctl(Of DataGridView)(f, "dgDetail").Rows.Count)
        Assert.IsEmpty(boxes.Texts)
    End Sub
End Class
