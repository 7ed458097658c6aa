Imports System.Reflection
Imports SMmodule.SMmodule

''' <summary>
''' The program's start behind the licence check: frmLogin's OK button as the user presses it
''' (its Load, which opens frmFlash and the licence check, does not run), then frmMain with the
''' menu and toolbar of the user's rights, every command run by a click on its item.
''' </summary>
<TestFixture>
Public Class MainWindowTests
    Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>The texts of the message boxes (or the types of the dialogs) answered since the last Clear.</summary>
    Private Shared ReadOnly seen As New List(Of String)

    <OneTimeSetUp>
    Public Sub Start()
        Call New DbSetup().PointAtTestDatabase()
        DataAccessTier.BaseData.con = Nothing
        LoggingIn(AddressOf Session.LogIn)
    End Sub

    ''' <summary>
    ''' Runs act; answers No to each message box and to each other dialog, except frmMain, which
    ''' inMain gets (later, from the message loop) and must end.
    ''' </summary>
    Private Shared Sub LoggingIn(act As Action, Optional inMain As Action(Of Form) = Nothing)
        seen.Clear()
        Dim done As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick,
                Sub()
                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not done.Contains(x)).ToArray()
                        If TypeOf f Is SOLRIFEN.frmMain Then
                            ' Once its Load has run: the menu built, the waiting form gone.
                            If Member(Of MenuStrip)(f, "MenuStrip").Items.Count = 0 OrElse mFrmWaiting IsNot Nothing Then Continue For
                            f.BeginInvoke(inMain, f)
                        Else
                            Dim text = f.GetType().GetField("msgbox_text", Flags)
                            seen.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
                            f.DialogResult = DialogResult.No
                        End If
                        done.Add(f)
                    Next
                End Sub
            t.Start()
            act()
        End Using
    End Sub

    ''' <summary>frmLogin's OK with this user and password.</summary>
    Private Shared Sub LogIn(user As String, pass As String, Optional inMain As Action(Of Form) = Nothing)
        ' frmLogin ends the program when the licence library is not beside it; here the program is the runner.
        Dim protect = Application.StartupPath & "\VELRIVIA.Protect.DLL"
        If Not IO.File.Exists(protect) Then IO.File.Copy(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "VELRIVIA.Protect.dll"), protect)
        Dim login As New SOLRIFEN.frmLogin
        Member(Of TextBox)(login, "txtUser").Text = user
        Member(Of TextBox)(login, "txtPass").Text = pass
        LoggingIn(Sub() login.GetType().GetMethod("btnOk_Click", Flags).Invoke(login, {login, EventArgs.Empty}), inMain)
        login.Dispose()
    End Sub

    <Test>
    Public Sub LogIn_RefusesAWrongPassword()
        LogIn("admin", "wrong")
        Assert.AreEqual(1, seen.Count)
        StringAssert.Contains("Username or password invalid", seen(0))
    End Sub

    ''' <summary>
    ''' Each item of the menu clicked with no other window open: the commands that open a form
    ''' must leave it inside frmMain, the others do what they say. Errors that rest on hidden
    ''' strings (member names, action names) are shown but let pass; a missing command, procedure,
    ''' column or assembly fails.
    ''' </summary>
    <Test>
    Public Sub MainWindow_RunsEveryCommandOfTheMenu()
        Dim failed As New List(Of String)
        Dim shown As New List(Of String)
        Dim commands As New List(Of String)
        Dim company As String = ""
        Dim tools As Integer
        Dim langBefore As String = Nothing, langAfter As String = Nothing
        ' An error a child's Load does not catch reaches the message loop (under Mono the Load runs from it).
        Dim unhandled As Threading.ThreadExceptionEventHandler = Sub(sender, e) seen.Add(e.Exception.ToString())
        AddHandler Application.ThreadException, unhandled
        LogIn("admin", "admin",
              Sub(main)
                  Dim menu = Member(Of MenuStrip)(main, "MenuStrip")
                  company = Member(Of ToolStripItem)(main, "stalblCompanyInfo").Text
                  tools = Member(Of ToolStrip)(main, "tbr").Items.OfType(Of ToolStripButton).Count
                  commands = Items(menu.Items).Select(Function(i) CStr(i.Tag)).Where(Function(c) c <> "").ToList()
                  For Each name In commands.Where(Function(c) c <> "Quit")
                      CloseChildren(main)
                      seen.Clear()
                      Dim before = mStrLang
                      ' Switching the language builds the menu again: each item is looked up afresh.
                      Items(menu.Items).First(Function(i) CStr(i.Tag) = name).PerformClick()
                      Application.DoEvents()
                      Dim opened = main.MdiChildren.Select(Function(f) f.GetType().Name).ToArray()
                      Select Case name
                          Case "InitializeMainWindow"
                              langBefore = before
                              langAfter = mStrLang
                              ' Back to the first language for the rest (each click switches).
                              Items(menu.Items).First(Function(i) CStr(i.Tag) = name).PerformClick()
                          Case "frmReLogin", "frmRegisterSoftWare", "exitApplication", "deleteAllData", "help"
                              shown.Add(name & ": " & String.Join(" | ", seen.Select(Function(m) m.Split(CChar(vbLf))(0))))
                          Case Else
                              If opened.Length = 0 Then failed.Add(name & " opened no window")
                      End Select
                      For Each m In seen.Where(Function(x) x.Contains("Exception"))
                          Dim fault = m.Contains("MissingMember") OrElse m.Contains("FileNotFound") OrElse m.Contains("TypeLoad") OrElse
                              (m.Contains("SqlException") AndAlso Not Text.RegularExpressions.Regex.IsMatch(m, "unknown action ""\d+"""))
                          If fault Then failed.Add(name & ": " & m)
                          Console.WriteLine(name & ": " & m.Split(CChar(vbLf))(0))
                      Next
                  Next
                  CloseChildren(main)
                  ' Disposed, not closed: under Xvfb Mono waits without end for this window to unmap.
                  main.Dispose()
              End Sub)
        RemoveHandler Application.ThreadException, unhandled
        Console.WriteLine(String.Join(vbLf, shown))
        Assert.IsEmpty(failed)
        ' Every public method of Command stands in the menu once, and the admin sees them all.
        CollectionAssert.AreEquivalent(GetType(SMcomponents.Command).GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Select(Function(m) m.Name), commands)
        StringAssert.Contains(BussinessTier.ConfigBus.GetItemByKey("Ten_Cong_Ty").Value, company)
        Assert.Greater(tools, 0)
        Assert.AreNotEqual(langBefore, langAfter)
        ' The questions were asked (and answered No, so the walk went on).
        StringAssert.Contains("exit", shown.Single(Function(s) s.StartsWith("exitApplication")))
        StringAssert.Contains("delete all data", shown.Single(Function(s) s.StartsWith("deleteAllData")))
        StringAssert.Contains("frmReLogin", shown.Single(Function(s) s.StartsWith("frmReLogin")))
    End Sub

    ''' <summary>
    ''' The goods receipts' search list open, the sales' search list asked for from the menu: both
    ''' are frmSearchVoucher, and the second must open beside the first, not give way to it.
    ''' </summary>
    <Test>
    Public Sub MainWindow_OpensTheSalesSearchListBesideTheReceiptsOne()
        Dim lists As New List(Of String)
        LogIn("admin", "admin",
              Sub(main)
                  Dim menu = Member(Of MenuStrip)(main, "MenuStrip")
                  For Each name In {"frmImport", "frmExport"}
                      Items(menu.Items).First(Function(i) CStr(i.Tag) = name).PerformClick()
                      Application.DoEvents()
                  Next
                  lists = main.MdiChildren.OfType(Of PresentationTier.frmSearchVoucher)().Select(Function(f) f.Name).ToList()
                  CloseChildren(main)
                  main.Dispose()
              End Sub)
        Assert.AreEqual(2, lists.Count)
    End Sub

    ''' <summary>
    ''' Closes frmMain's windows; one whose date box checks the licence when it loses the focus
    ''' (frmOrderVendor) is refused its close on this unregistered copy and is disposed.
    ''' </summary>
    Private Shared Sub CloseChildren(main As Form)
        For Each child In main.MdiChildren
            child.Close()
            If Not child.IsDisposed Then child.Dispose()
        Next
        Application.DoEvents()
    End Sub

    Private Shared Iterator Function Items(list As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        For Each item In list.OfType(Of ToolStripMenuItem)
            Yield item
            For Each child In Items(item.DropDownItems)
                Yield child
            Next
        Next
    End Function
End Class
