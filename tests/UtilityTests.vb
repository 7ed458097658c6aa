Imports SMcommon

<TestFixture>
Public Class UtilityTests

    <Test>
    Public Sub EncryptMD5_RoundTripsWithTheSameKeyOnly()
        Dim u As New Utility()
        Dim secret = u.EncryptMD5("127.0.0.1,1433", "k1")
        Assert.AreNotEqual("127.0.0.1,1433", secret)
        Assert.AreEqual("127.0.0.1,1433", u.DecryptMD5(secret, "k1"))
        Assert.AreNotEqual("127.0.0.1,1433", u.DecryptMD5(secret, "k2"))
    End Sub

End Class
