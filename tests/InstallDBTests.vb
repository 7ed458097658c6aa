Imports System.IO

''' <summary>
''' InstallDB's setup through frmInstallDB.Install, against the database of setup.sh through the
''' SQL Server stand-in: the connection file it writes is the one the program's BaseData reads, and
''' the user it adds passes frmLogin's check.
''' </summary>
<TestFixture>
Public Class InstallDBTests

    Private ReadOnly connFile As String = Application.StartupPath & "\conn.txt"

    <TearDown>
    Public Sub RemoveConnFile()
        File.Delete(connFile)
    End Sub

    <Test>
    Public Sub Install_WritesTheFileTheProgramReads_AndAUserWhoCanLogIn()
        Dim saved = DataAccessTier.BaseData.strConnect
        Dim db = If(Environment.GetEnvironmentVariable("SOLRIFEN_DB"), "solrifen")
        Try
            Assert.IsTrue(New InstallDB.frmInstallDB().Install("127.0.0.1", db, "solrifen", "solrifen", "inst1", "pw"))
            DataAccessTier.BaseData.strConnect = String.Empty
            DataAccessTier.BaseData.con = Nothing
            Assert.AreEqual("server=127.0.0.1;database=" & db & ";uid=solrifen;pwd=solrifen", DataAccessTier.BaseData.getConnectString())
            Dim pass = New SMcommon.Utility().EncryptMD5("pw", SMmodule.SMmodule.mKey)
            Assert.AreNotEqual(0, New DataAccessTier.BaseData().CallStoreProcedure("spCheckUser", {"@cUser", "@cPass"}, {"inst1", pass}))
        Finally
            DataAccessTier.BaseData.strConnect = saved
            DataAccessTier.BaseData.con = Nothing
        End Try
    End Sub

    <Test>
    Public Sub Install_ServerRefusing_WritesNothing()
        Assert.IsFalse(New InstallDB.frmInstallDB().Install("127.0.0.1,1", "solrifen", "solrifen", "solrifen", "inst2", "pw"))
        ' A password holding ";" breaks the connection string.
        Assert.IsFalse(New InstallDB.frmInstallDB().Install("127.0.0.1", "solrifen", "solrifen", "sol;rifen", "inst2", "pw"))
        Assert.IsFalse(File.Exists(connFile))
    End Sub

End Class
