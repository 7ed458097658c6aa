Imports SMmodule.SMmodule

''' <summary>
''' What the start leaves behind for the forms, for tests that begin behind the licence check:
''' frmFlash's loading of texts, icons, settings and company info, and frmLogin's globals for the
''' seeded user admin and its primary store.
''' </summary>
Public Module Session
    Public Sub LogIn()
        ' The program's settings file stands beside the program; here the program is the runner.
        Dim config = Application.StartupPath & "\AppConfigs.xml"
        If Not IO.File.Exists(config) Then
            IO.File.Copy(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "SOLRIFEN", "src", "AppConfigs.xml"), config)
        End If
        mInitHasControlText()
        mInitHasMessage()
        mInitHasIcon()
        mInitConfig()
        mInitTable_CompanyInfo(Date.MinValue, Date.MinValue)
        mUserID = "admin"
        mPass = "admin"
        mStoreID = BussinessTier.User_StoreBus.GetItemByUser_Primary(mUserID, True).StoreID & ""
    End Sub

    ''' <summary>A control of the form (or of a control within it) by its name.</summary>
    Public Function Ctl(Of T As Control)(frm As Control, name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>A control or component of a form by its designer member (property or field).</summary>
    Public Function Member(Of T)(frm As Object, name As String) As T
        Const flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim p = frm.GetType().GetProperty(name, flags)
        Return CType(If(p IsNot Nothing, p.GetValue(frm), frm.GetType().GetField(name, flags).GetValue(frm)), T)
    End Function

    ''' <summary>Runs action, answering every message box it shows with answer.</summary>
    Public Sub Answering(ByVal answer As DialogResult, ByVal action As Action)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If box.GetType().Name = "MessageBoxForm" Then box.DialogResult = answer
                                   Next
                               End Sub
            t.Start()
            action()
            Application.DoEvents()
        End Using
    End Sub

    ''' <summary>
    ''' Runs an export with the program's Reports and Temp folders where the build puts them beside the
    ''' tests (the program's folder is the runner's here); gives the files it wrote into Temp.
    ''' </summary>
    Public Function WrittenIntoTemp(ByVal export As Action) As String()
        Dim dir = TestContext.CurrentContext.TestDirectory
        Dim before = IO.Directory.GetFiles(IO.Path.Combine(dir, "Temp"))
        Dim folders = {mStrReportFolder, mTempFolder}
        mStrReportFolder = dir & "\Reports" : mTempFolder = dir & "\Temp"
        Try
            export()
        Finally
            mStrReportFolder = folders(0) : mTempFolder = folders(1)
        End Try
        Return IO.Directory.GetFiles(IO.Path.Combine(dir, "Temp")).Except(before).ToArray()
    End Function
End Module
