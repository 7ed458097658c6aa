Imports SMmodule.SMmodule

''' <summary>
''' What the start leaves behind for the forms, for tests that begin behind the licence check:
''' frmFlash's loading of texts, icons, settings and company info, and frmLogin's globals for the
''' seeded user admin and its primary store.
''' </summary>
Public Module Session
    Public Sub LogIn()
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
