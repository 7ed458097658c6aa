Imports System.IO

''' <summary>
''' InstallDB's setup: the connection file frmInstallDB writes, read back as BaseData reads it, and
''' a server that refuses the connection.
''' </summary>
<TestFixture>
Public Class InstallDBTests

    Private ReadOnly connFile As String = Application.StartupPath & "\conn.txt"

    <TearDown>
    Public Sub RemoveConnFile()
        File.Delete(connFile)
    End Sub

    <Test>
    Public Sub WriteConnectionFile_IsReadBackByBaseData()
        InstallDB.frmInstallDB.WriteConnectionFile("127.0.0.1", "solrifen", "solrifen", "pw")
        Assert.AreEqual("data source=127.0.0.1;initial catalog=solrifen;user id=solrifen;Password=pw", InstallDB.BaseData.getConnectString())
    End Sub

    <Test>
    Public Sub Install_ServerRefusing_WritesNothing()
        Assert.IsFalse(New InstallDB.frmInstallDB().Install("127.0.0.1,1", "solrifen", "solrifen", "solrifen", "inst1", "pw"))
        Assert.IsFalse(File.Exists(connFile))
    End Sub

End Class
