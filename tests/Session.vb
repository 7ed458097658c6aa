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
            IO.File.Copy(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "003_SOLRIFEN", "src", "AppConfigs.xml"), config)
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
End Module
