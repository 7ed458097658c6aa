Imports System.Reflection
Imports BussinessTier
Imports EntityTier
Imports PresentationTier
Imports SMmodule.SMmodule

''' <summary>
''' The admin tools through their forms, behind the licence check (Session.LogIn), opened as
''' Command opens them and driven through their controls. Each test uses keys of its own (T9...,
''' the years 2019 (in the forms' year lists), 2032 to 2035).
''' </summary>
<TestFixture>
Public Class FormsAdminTests
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>The texts of the message boxes (or the types of the dialogs) the last Answering call answered.</summary>
    Private Shared seen As New List(Of String)

    <OneTimeSetUp>
    Public Sub LogIn()
        Call New DbSetup().PointAtTestDatabase()
        DataAccessTier.BaseData.con = Nothing
        ' The start's AppConfigs.xml is not beside the test runner: mInitConfig says so in a message box.
        Answering(AddressOf Session.LogIn)
    End Sub

    ''' <summary>
    ''' Runs act and answers each modal window it opens: a message box with answer, another dialog
    ''' through dialog (later, from the message loop) or with answer.
    ''' </summary>
    Private Shared Sub Answering(act As Action, Optional answer As DialogResult = DialogResult.OK, Optional dialog As Action(Of Form) = Nothing)
        seen.Clear()
        Dim done As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick,
                Sub()
                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso done.Add(x)).ToArray()
                        Dim text = f.GetType().GetField("msgbox_text", Flags)
                        seen.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
                        If text Is Nothing AndAlso dialog IsNot Nothing Then
                            f.BeginInvoke(dialog, f)
                        Else
                            f.DialogResult = answer
                        End If
                    Next
                End Sub
            t.Start()
            act()
        End Using
    End Sub

    Private Shared Sub Click(frm As Form, button As String)
        Member(Of Button)(frm, button).PerformClick()
    End Sub

    ''' <summary>What a click on the menu item of this Command method leaves in mItemID (the item's ID).</summary>
    Private Shared Sub FromMenu(command As String)
        mItemID = MenuBus.GetItemByCommand(command).itemID
    End Sub

    Private Shared Function Opened(Of T As {Form})(frm As T) As T
        Answering(Sub()
                      frm.Show()
                      Application.DoEvents()
                  End Sub)
        Return frm
    End Function

    Private Shared Function CheckUser(user As String, pass As String) As Integer
        Return New DataAccessTier.BaseData().CallStoreProcedure("spCheckUser", {"@cUser", "@cPass"},
                                                                 {user, New SMcommon.Utility().EncryptMD5(pass, mKey)})
    End Function

    ''' <summary>frmManagerUser sets a user's password (with mKey), and the user passes spCheckUser with it.</summary>
    <Test>
    Public Sub ManagerUser_SetsPassword_ThatPassesCheckUser()
        UserBus.AddNew(New UserEntity With {.userID = "T9U1", .userName = "User 1", .passWord = "x"})
        FromMenu("managerUser")
        Dim frm = Opened(New frmManagerUser())
        Answering(Sub() Member(Of ListView)(frm, "lsv").Items.Cast(Of ListViewItem).First(Function(i) i.Text = "T9U1").Selected = True)
        Click(frm, "btnSetPass")
        Member(Of TextBox)(frm, "txtPass").Text = "pw1"
        Member(Of TextBox)(frm, "txtComfirm").Text = "pw1"
        Answering(Sub() Click(frm, "btnSave"))
        frm.Close()
        Assert.AreNotEqual(0, CheckUser("T9U1", "pw1"))
    End Sub

    ''' <summary>Setting a user's password through frmManagerUser keeps his edit-code and hide-price flags.</summary>
    <Test>
    Public Sub ManagerUser_SetPassword_KeepsTheUsersFlags()
        UserBus.AddNew(New UserEntity With {.userID = "T9U5", .userName = "User 5", .passWord = "x", .IsEditCode = True, .isHidePrice = "True"})
        FromMenu("managerUser")
        Dim frm = Opened(New frmManagerUser())
        Answering(Sub() Member(Of ListView)(frm, "lsv").Items.Cast(Of ListViewItem).First(Function(i) i.Text = "T9U5").Selected = True)
        Click(frm, "btnSetPass")
        Member(Of TextBox)(frm, "txtPass").Text = "pw5"
        Member(Of TextBox)(frm, "txtComfirm").Text = "pw5"
        Answering(Sub() Click(frm, "btnSave"))
        frm.Close()
        Dim user = UserBus.GetItemByKey("T9U5")
        Assert.AreEqual({True, True}, {user.IsEditCode, CBool(user.isHidePrice)})
        Assert.AreNotEqual(0, CheckUser("T9U5", "pw5"))
    End Sub

    ''' <summary>
    ''' mSetRightForm, for a user with neither add nor edit right, turns off the Save items only: the
    ''' menu strip's, and a Save button in a split container placed on the form.
    ''' </summary>
    <Test>
    Public Sub SetRightForm_NoAddOrEditRight_TurnsOffTheSaveItemsOnly()
        AuthoritiesBus.AddNew(New AuthoritiesEntity("T9U6", "T9RIGHT", True, 8))
        Dim save As New ToolStripMenuItem("Save") With {.Tag = "Save"}
        Dim other As New ToolStripMenuItem("Other")
        Dim strip As New MenuStrip()
        strip.Items.AddRange({save, other})
        Dim split As New SplitContainer()
        Dim saveButton As New Button() With {.Tag = "Save"}
        split.Panel1.Controls.Add(saveButton)
        Dim frm As New Form()
        frm.Controls.AddRange({strip, split})
        Dim user = mUserID
        mUserID = "T9U6"
        Try
            mSetRightForm(frm, "T9RIGHT")
        Finally
            mUserID = user
        End Try
        Assert.AreEqual({True, True, False, False}, {strip.Enabled, other.Enabled, save.Enabled, saveButton.Enabled})
    End Sub

    ''' <summary>
    ''' frmChangePassWord refuses a wrong old password, saying so, and stores the new one (with mKey);
    ''' frmReLogin then logs the user in with the new password only.
    ''' </summary>
    <Test>
    Public Sub ChangePassWord_ThenReLogin()
        UserBus.AddNew(New UserEntity With {.userID = "T9U3", .userName = "User 3", .passWord = New SMcommon.Utility().EncryptMD5("old", mKey)})
        User_StoreBus.AddNew(New User_StoreEntity("T9U3", "CH01", True))
        mUserID = "T9U3" : mPass = "old"
        Try
            Dim frm = Opened(New frmChangePassWord())
            Member(Of TextBox)(frm, "txtOldPass").Text = "bad"
            Member(Of TextBox)(frm, "txtNewPass").Text = "new"
            Member(Of TextBox)(frm, "txtComfirm").Text = "new"
            Answering(Sub() Click(frm, "btnAccept"))
            Assert.AreEqual({"WR_2016"}, seen)
            Assert.AreNotEqual(0, CheckUser("T9U3", "old"))
            Member(Of TextBox)(frm, "txtOldPass").Text = "old"
            Answering(Sub() Click(frm, "btnAccept"))
            Assert.AreEqual({True, False}, {CheckUser("T9U3", "new") <> 0, CheckUser("T9U3", "old") <> 0})

            mUserID = "admin"
            FromMenu("frmReLogin")
            Dim relog = Opened(New frmReLogin())
            Member(Of TextBox)(relog, "txtUser").Text = "T9U3"
            Member(Of TextBox)(relog, "txtPass").Text = "old"
            Answering(Sub() Click(relog, "btnLogin"))
            Assert.IsFalse(relog.isOK)
            Member(Of TextBox)(relog, "txtPass").Text = "new"
            Click(relog, "btnLogin")
            Assert.AreEqual({"True", "T9U3", "new"}, {relog.isOK.ToString(), mUserID, mPass})
        Finally
            Answering(AddressOf Session.LogIn)
        End Try
    End Sub

    ''' <summary>frmReLogin logs no one in with the user name and password written in its code.</summary>
    <Test>
    Public Sub ReLogin_RefusesTheBuiltInTestUser()
        Dim relog = Opened(New frmReLogin())
        Member(Of TextBox)(relog, "txtUser").Text = PresentationTier.g.ax(736376742)
        Member(Of TextBox)(relog, "txtPass").Text = PresentationTier.g.ax(736376723)
        Answering(Sub() Click(relog, "btnLogin"))
        Assert.IsFalse(relog.isOK)
    End Sub

    ''' <summary>frmManagerMenu inserts a child item under the selected item.</summary>
    <Test>
    Public Sub ManagerMenu_InsertsAChildItem()
        Dim frm = Opened(New frmManagerMenu())
        Dim trv = Member(Of TreeView)(frm, "trv")
        Dim parent = trv.Nodes(0).Nodes(0)
        Answering(Sub() trv.SelectedNode = parent)
        Member(Of ToolStripMenuItem)(frm, "InsertNewToolStripMenuItem").PerformClick()
        Member(Of TextBox)(frm, "txtPrompt").Text = "T9 item"
        Member(Of TextBox)(frm, "txtCommand").Text = "T9command"
        Answering(Sub() Click(frm, "btnSave"))
        frm.Close()
        Dim item = MenuBus.GetItemByCommand("T9command")
        Assert.AreEqual("T9 item", item.prompt)
        Assert.AreEqual(CType(parent.Tag, MenuEntity).itemID, item.parentID)
        Assert.AreEqual(1, parent.Nodes.Cast(Of TreeNode).Count(Function(n) n.Text = "T9 item"))
    End Sub

    ''' <summary>
    ''' A child inserted with the order number of an existing child takes that place; the existing
    ''' children move down one place, so no two children share an order number.
    ''' </summary>
    <Test>
    Public Sub ManagerMenu_InsertsAChildAtAnUsedOrder_ShiftsTheOthers()
        Dim top = New MenuEntity(MenuBus.ListByIDParent(String.Empty).Tables(0).Rows(0)).itemID
        Dim parentID = MenuBus.GetNewItemIDByParentID(top)
        MenuBus.AddNew(New MenuEntity With {.itemID = parentID, .parentID = top, .prompt = "T9 parent", .orderDisplay = 99, .type = 0, .actionValue = 0, .formID = ""})
        For i = 1 To 2
            MenuBus.AddNew(New MenuEntity With {.itemID = MenuBus.GetNewItemIDByParentID(parentID), .parentID = parentID, .prompt = "T9 child " & i, .orderDisplay = i, .type = 0, .actionValue = 0, .formID = ""})
        Next
        Dim frm = Opened(New frmManagerMenu())
        Dim trv = Member(Of TreeView)(frm, "trv")
        Dim parent = trv.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) CType(n.Tag, MenuEntity).itemID = top) _
            .Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "T9 parent")
        Answering(Sub() trv.SelectedNode = parent)
        Member(Of ToolStripMenuItem)(frm, "InsertNewToolStripMenuItem").PerformClick()
        Member(Of TextBox)(frm, "txtPrompt").Text = "T9 first"
        Member(Of TextBox)(frm, "txtOrderDisplay").Text = "1"
        Answering(Sub() Click(frm, "btnSave"))
        frm.Close()
        Dim children = MenuBus.ListByIDParent(parentID).Tables(0).Rows.Cast(Of DataRow).Select(Function(r) New MenuEntity(r)).OrderBy(Function(m) m.orderDisplay)
        Assert.AreEqual({"T9 first:1", "T9 child 1:2", "T9 child 2:3"}, children.Select(Function(m) m.prompt & ":" & m.orderDisplay).ToArray())
    End Sub

    ''' <summary>
    ''' An item dragged onto an item of another parent lands after it under that parent: the new
    ''' parent's later items move down one place, and the old parent's close up behind it.
    ''' </summary>
    <Test>
    Public Sub ManagerMenu_DragOntoAnotherParentsItem_RenumbersBothParents()
        Dim top = New MenuEntity(MenuBus.ListByIDParent(String.Empty).Tables(0).Rows(0)).itemID
        Dim parents As New List(Of String)
        For Each p In {"T9 from", "T9 to"}
            Dim id = MenuBus.GetNewItemIDByParentID(top)
            MenuBus.AddNew(New MenuEntity With {.itemID = id, .parentID = top, .prompt = p, .orderDisplay = 98, .type = 0, .actionValue = 0, .formID = ""})
            parents.Add(id)
            For i = 1 To If(p = "T9 from", 3, 2)
                MenuBus.AddNew(New MenuEntity With {.itemID = MenuBus.GetNewItemIDByParentID(id), .parentID = id, .prompt = p & " " & i, .orderDisplay = i, .type = 0, .actionValue = 0, .formID = ""})
            Next
        Next
        Dim frm = Opened(New frmManagerMenu())
        Dim trv = Member(Of TreeView)(frm, "trv")
        Dim items = trv.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) CType(n.Tag, MenuEntity).itemID = top) _
            .Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).ToArray()
        Dim dragged = items.Single(Function(n) n.Text = "T9 from 2")
        Answering(Sub() trv.SelectedNode = items.Single(Function(n) n.Text = "T9 to 1"))
        Answering(Sub() GetType(Control).GetMethod("OnDragDrop", Flags).Invoke(trv, {New DragEventArgs(New DataObject(dragged), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)}))
        frm.Close()
        Dim orders = Function(id As String) String.Join(",", MenuBus.ListByIDParent(id).Tables(0).Rows.Cast(Of DataRow).Select(Function(r) New MenuEntity(r)).OrderBy(Function(m) m.orderDisplay).Select(Function(m) m.prompt & ":" & m.orderDisplay))
        Assert.AreEqual({"T9 from 1:1,T9 from 3:2", "T9 to 1:1,T9 from 2:2,T9 to 2:3"}, parents.Select(orders).ToArray())
    End Sub

    ''' <summary>frmManagerUserRight stores the ticked menu items (a ticked item ticks its sub-items) for the user.</summary>
    <Test>
    Public Sub ManagerUserRight_SavesTickedItems()
        UserBus.AddNew(New UserEntity With {.userID = "T9U4", .userName = "User 4", .passWord = "x"})
        Dim frm = Opened(New frmManagerUserRight("T9U4"))
        Dim node = Member(Of TreeView)(frm, "trv").Nodes(0)
        node.Checked = True
        Answering(Sub() Click(frm, "btnSave"))
        frm.Close()
        Assert.AreEqual({"Lưu thành công"}, seen)
        For Each item In {node, node.Nodes(0)}
            Assert.IsNotNull(AuthoritiesBus.getItemByKey("T9U4", CType(item.Tag, MenuEntity).itemID))
        Next
    End Sub

    ''' <summary>
    ''' frmAbout and frmWaiting show their images, frmConnectionInfo the connection and user, and
    ''' frmRegisterSoftWare opens the licence dialog.
    ''' </summary>
    <Test>
    Public Sub InfoForms_Open()
        Dim about = Opened(New frmAbout())
        Assert.IsNotNull(about.BackgroundImage)
        about.Close()
        Dim waiting = Opened(New frmWaiting())
        Assert.IsNotNull(Member(Of PictureBox)(waiting, "PictureBox1").Image)
        waiting.Close()
        mServer = "T9server" : mDatabase = "T9db"
        Dim info = Opened(New frmConnectionInfo())
        Assert.AreEqual({"T9server", "T9db", "admin"}, {"lblServer", "lblDatabase", "lblUser"}.Select(Function(n) Member(Of Control)(info, n).Text).ToArray())
        info.Close()
        Dim register = Opened(New frmRegisterSoftWare())
        Assert.AreEqual({"frmRegister2"}, seen)
        register.Close()
    End Sub

    ''' <summary>
    ''' frmBalanceToNextMonth carries every month from its first to its last month; frmBalanceToNextYear
    ''' opens the next year with the closing balances.
    ''' </summary>
    <Test>
    Public Sub Balances_ToNextMonthsAndYear()
        ReceivableBalanceBus.AddNew(New ReceivableBalanceEntity With {.CustomerID = "T9C1", .Year = 2032, .StoreID = "CH01", .OpenDebit = 1000})
        For Each d In {(#10/10/2032#, 500), (#11/10/2032#, 300)}
            AddDebitCustomerBus.AddNew(New AddDebitCustomerEntity With {.ID = "T9DC" & d.Item2, .RootID = "T9DC" & d.Item2, .Status = 1,
                .CustomerID = "T9C1", .Amount = d.Item2, .Date = d.Item1, .StoreID = "CH01"})
        Next
        Dim month = Opened(New frmBalanceToNextMonth())
        Member(Of DateTimePicker)(month, "fromMonth").Value = #10/1/2032#
        Member(Of DateTimePicker)(month, "toMonth").Value = #11/1/2032#
        Answering(Sub() Click(month, "btnAccept"))
        Dim balance = ReceivableBalanceBus.GetItemByKey("T9C1", 2032, "CH01")
        Assert.AreEqual({500.0, 300.0}, {CDbl(balance.Debit10), CDbl(balance.Debit11)})

        Dim year = Opened(New frmBalanceToNextYear())
        Member(Of DateTimePicker)(year, "dtpYear").Value = #1/1/2032#
        Answering(Sub() Click(year, "btnAccept"))
        Assert.AreEqual(1800, CDbl(ReceivableBalanceBus.GetItemByKey("T9C1", 2033, "CH01").OpenDebit))
    End Sub

    ''' <summary>frmBalanceToNextMonth from December to January carries both months, each under its own year.</summary>
    <Test>
    Public Sub Balances_ToNextMonthAcrossTheYearEnd()
        For Each d In {(#12/10/2034#, 500), (#1/10/2035#, 300)}
            AddDebitCustomerBus.AddNew(New AddDebitCustomerEntity With {.ID = "T9DY" & d.Item2, .RootID = "T9DY" & d.Item2, .Status = 1,
                .CustomerID = "T9C3", .Amount = d.Item2, .Date = d.Item1, .StoreID = "CH01"})
        Next
        Dim month = Opened(New frmBalanceToNextMonth())
        Member(Of DateTimePicker)(month, "fromMonth").Value = #12/1/2034#
        Member(Of DateTimePicker)(month, "toMonth").Value = #1/1/2035#
        Answering(Sub() Click(month, "btnAccept"))
        Dim december = ReceivableBalanceBus.GetItemByKey("T9C3", 2034, "CH01")
        Dim january = ReceivableBalanceBus.GetItemByKey("T9C3", 2035, "CH01")
        Assert.IsNotNull(december)
        Assert.IsNotNull(january)
        Assert.AreEqual({500.0, 300.0}, {CDbl(december.Debit12), CDbl(january.Debit01)})
    End Sub

    ''' <summary>
    ''' frmCloseBook closes the ticked months of the chosen year and opens them again; while the
    ''' working month is closed, frmBalanceToNextMonth does not run.
    ''' </summary>
    <Test>
    Public Sub CloseBook_ClosesAndOpensTickedMonths()
        FromMenu("frmCloseBook")
        Dim frm = Opened(New frmCloseBook(mItemID))
        Answering(Sub() Member(Of ComboBox)(frm, "cboYear").SelectedValue = "2019")
        Dim grid = Member(Of DataGridView)(frm, "dgDetail")
        Dim tickJune = Sub() grid.Rows(5).Cells(Member(Of DataGridViewColumn)(frm, "colSelect").Index).Value = True
        Assert.AreEqual(12, grid.Rows.Count)
        tickJune()
        Answering(Sub() Click(frm, "btnCloseBook"))
        Assert.IsTrue(CloseBookBus.GetItemByKey(6, 2019).Status)
        Dim working = mDateWorking
        mDateWorking = #6/15/2019#
        Dim month = Opened(New frmBalanceToNextMonth())
        mDateWorking = working
        Assert.IsFalse(Member(Of Button)(month, "btnAccept").Enabled)
        month.Close()

        tickJune()
        Answering(Sub() Click(frm, "btnOpenBook"))
        frm.Close()
        Assert.IsFalse(CloseBookBus.GetItemByKey(6, 2019).Status)
    End Sub

    ''' <summary>frmCloseBook opened in a working year its year list lacks lists no year and saves no months (none of year 0).</summary>
    <Test>
    Public Sub CloseBook_WorkingYearOutsideTheList_SavesNoMonths()
        FromMenu("frmCloseBook")
        Dim working = mDateWorking
        mDateWorking = New Date(mIntEndYearReport + 1, 1, 15)
        Dim frm = Opened(New frmCloseBook(mItemID))
        mDateWorking = working
        frm.Close()
        Assert.AreEqual(0, CloseBookBus.ListByYear(0).Rows.Count)
    End Sub

    Private Shared Sub AddReceipt(id As String, day As Date, Optional number As String = "PT320001", Optional status As Integer = 1, Optional rootID As String = Nothing)
        ReceiptBus.AddNew(New ReceiptEntity With {.ID = id, .RootID = If(rootID, id), .Status = status, .ReceiptType = "1", .CustomerID = "T9C2",
            .Amount = 1, .Date = day, .Number = number, .StoreID = "CH01", .UpdateTime = Now, .UserID = "admin"})
    End Sub

    ''' <summary>frmSortVoucherNumber renumbers the ticked kind of voucher of the chosen month, by date.</summary>
    <Test>
    Public Sub SortVoucherNumber_RenumbersTheTickedKind()
        AddReceipt("T9R1", #9/3/2019#, "PT190007")
        AddReceipt("T9R2", #9/1/2019#, "PT190003")
        FromMenu("frmSortVoucherNumber")
        Dim frm = Opened(New frmSortVoucherNumber(mItemID))
        Member(Of ComboBox)(frm, "cboMonth").SelectedValue = "9"
        Member(Of ComboBox)(frm, "cboYear").SelectedValue = "2019"
        Member(Of DataGridView)(frm, "dgDetail").Rows(0).Cells(Member(Of DataGridViewColumn)(frm, "colSelect").Index).Value = True
        Answering(Sub() Click(frm, "btnAccept"))
        frm.Close()
        Assert.AreEqual({"PT190002", "PT190001"}, {ReceiptBus.GetItemByKey("T9R1").Number, ReceiptBus.GetItemByKey("T9R2").Number})
    End Sub

    ''' <summary>frmCleanData, answered Yes, removes deleted vouchers and keeps the current ones.</summary>
    <Test>
    Public Sub CleanData_RemovesDeletedVouchers()
        AddReceipt("T9R3", #10/3/2032#, status:=0)
        AddReceipt("T9R4", #10/3/2032#)
        FromMenu("frmCleanData")
        Dim frm = Opened(New frmCleanData(mItemID))
        Answering(Sub() Click(frm, "btnAccept"), DialogResult.Yes)
        Assert.AreEqual({True, False}, {ReceiptBus.GetItemByKey("T9R3") Is Nothing, ReceiptBus.GetItemByKey("T9R4") Is Nothing})
    End Sub

    ''' <summary>frmDeleteData asks; frmConfirmDeleteData takes the user's password and deletes the vouchers of the period only.</summary>
    <Test>
    Public Sub DeleteData_DeletesThePeriod_AfterThePassword()
        AddReceipt("T9R5", #3/5/2033#)
        AddReceipt("T9R6", #4/5/2033#)
        Dim frm = Opened(New frmDeleteData())
        Member(Of RadioButton)(frm, "radByTime").Checked = True
        Member(Of DateTimePicker)(frm, "datFromDate").Value = #3/1/2033#
        Member(Of DateTimePicker)(frm, "datToDate").Value = #3/31/2033#
        Answering(Sub() Click(frm, "btnAccept"), DialogResult.Yes,
                  Sub(confirm)
                      Member(Of TextBox)(confirm, "txtPass").Text = mPass
                      Click(confirm, "btnAccept")
                  End Sub)
        frm.Close()
        Assert.Contains("frmConfirmDeleteData", seen)
        Assert.AreEqual({True, False}, {ReceiptBus.GetItemByKey("T9R5") Is Nothing, ReceiptBus.GetItemByKey("T9R6") Is Nothing})
    End Sub

    ''' <summary>With radAll checked, frmDeleteData deletes the vouchers of every date, not the pickers' period.</summary>
    <Test>
    Public Sub DeleteData_All_DeletesOutsideThePickersPeriod()
        AddReceipt("T9R8", #6/5/2033#)
        Dim frm = Opened(New frmDeleteData())
        Member(Of RadioButton)(frm, "radAll").Checked = True
        Member(Of DateTimePicker)(frm, "datFromDate").Value = #7/1/2033#
        Member(Of DateTimePicker)(frm, "datToDate").Value = #7/31/2033#
        Answering(Sub() Click(frm, "btnAccept"), DialogResult.Yes,
                  Sub(confirm)
                      Member(Of TextBox)(confirm, "txtPass").Text = mPass
                      Click(confirm, "btnAccept")
                  End Sub)
        frm.Close()
        Assert.IsNull(ReceiptBus.GetItemByKey("T9R8"))
    End Sub

    ''' <summary>
    ''' frmDeleteAllData compares the typed password with the logged-in user's: a wrong one is
    ''' refused with the MsgBox_PassInvalid text, the right one deletes every voucher.
    ''' </summary>
    <Test>
    Public Sub DeleteAllData_OnlyWithTheUsersPassword()
        AddReceipt("T9R7", #5/5/2033#)
        Dim frm = Opened(New frmDeleteAllData())
        Member(Of TextBox)(frm, "txtPass").Text = "wrong"
        Answering(Sub() Click(frm, "btnAccept"))
        Assert.AreEqual({"Mật khẩu không đúng/Password is invalid"}, seen)
        Assert.IsNotNull(ReceiptBus.GetItemByKey("T9R7"))
        Member(Of TextBox)(frm, "txtPass").Text = mPass
        Answering(Sub() Click(frm, "btnAccept"))
        Assert.IsNull(ReceiptBus.GetItemByKey("T9R7"))
    End Sub

    ''' <summary>frmUpdateAvgPrice gives the sales of its period the unit cost of their stock.</summary>
    <Test>
    Public Sub UpdateAvgPrice_SetsTheSalesUnitCost()
        InventoriesBus.AddNew(New InventoriesEntity With {.StoreID = "CH01", .ProductID = "T9P1", .Year = 2032, .Code = "", .OpenQty = 10, .OpenAmt = 70})
        ExportBus.AddNew(New ExportEntity With {.ID = "T9E1", .ExportTypeID = "1", .Number = "T9E1", .Date = #2/10/2032#, .CustomerID = "T9C3",
            .Status = 1, .RootID = "T9E1", .StoreID = "CH01", .UserID = "admin", .UpdateTime = Now})
        ExportDetailBus.AddNew(New ExportDetailEntity With {.ID = "T9E1-1", .ExportID = "T9E1", .StoreID = "CH01", .ProductID = "T9P1",
            .Code = "", .Quantity = 2, .Amount = 40})
        FromMenu("frmUpdateAvgPrice")
        Dim frm = Opened(New frmUpdateAvgPrice(mItemID))
        Member(Of DateTimePicker)(frm, "datFromDate").Value = #2/1/2032#
        Member(Of DateTimePicker)(frm, "datToDate").Value = #2/29/2032#
        Answering(Sub() Click(frm, "btnAccept"))
        Dim line = ExportDetailBus.ListByExportID("T9E1").Rows(0)
        Assert.AreEqual({7.0, 14.0}, {CDbl(line("UnitCostPrice")), CDbl(line("CostAmount"))})
    End Sub

    ''' <summary>
    ''' frmFromDataToFile writes a file per table into the chosen folder (up to the purchases, whose
    ''' actions are hidden strings); frmFromFileToData reads such a file back into the database.
    ''' </summary>
    <Test>
    Public Sub DataToFile_AndBack()
        ConfigBus.Save(New ConfigEntity("T9KEY", "v1", "T9", "admin", Now))
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "T9data")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "back"))
        Dim toFile = Opened(New frmFromDataToFile())
        Member(Of FolderBrowserDialog)(toFile, "folderBrowser").SelectedPath = folder
        Answering(Sub() Click(toFile, "btnSaveFolder"))
        Member(Of RadioButton)(toFile, "radAll").Checked = True
        Answering(Sub() Click(toFile, "btnAccept"))
        toFile.Close()

        IO.File.Copy(IO.Path.Combine(folder, "Table_ConfigTable.xml"), IO.Path.Combine(folder, "back", "Table_ConfigTable.xml"))
        ConfigBus.Save(New ConfigEntity("T9KEY", "v2", "T9", "admin", Now))
        Dim fromFile = Opened(New frmFromFileToData())
        Member(Of FolderBrowserDialog)(fromFile, "folderBrowser").SelectedPath = IO.Path.Combine(folder, "back")
        Answering(Sub() Click(fromFile, "btnFolderData"))
        Answering(Sub() Click(fromFile, "btnAccept"))
        fromFile.Close()
        Assert.AreEqual("v1", ConfigBus.GetItemByKey("T9KEY").Value)
    End Sub

    ''' <summary>
    ''' frmFromDataToFile: an export that stops on a table (the purchases, whose actions are hidden
    ''' strings) shows its error and no "successful" after it.
    ''' </summary>
    <Test>
    Public Sub DataToFile_StoppedExportIsNotReportedSuccessful()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "T9data2")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        Dim toFile = Opened(New frmFromDataToFile())
        Member(Of FolderBrowserDialog)(toFile, "folderBrowser").SelectedPath = folder
        Answering(Sub() Click(toFile, "btnSaveFolder"))
        Answering(Sub() Click(toFile, "btnAccept"))
        toFile.Close()
        CollectionAssert.IsNotEmpty(seen)
        CollectionAssert.DoesNotContain(seen, mGetMessageText("Export data successful", "MsgExportDataSuccessful"))
    End Sub
End Class
