Imports SMmodule.SMmodule

<TestFixture>
Public Class SessionTests
    ''' <summary>The start loads the seeded texts and company info, and the user's primary store.</summary>
    <Test>
    Public Sub LogIn_LoadsTextsCompanyAndStore()
        Session.LogIn()
        Assert.Greater(mHasControlText.Count, 0)
        Assert.AreEqual(1, mTable_CompanyInfo.Rows.Count)
        Assert.AreEqual("CH01", mStoreID)
    End Sub
End Class
