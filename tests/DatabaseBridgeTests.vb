Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports DataAccessTier

''' <summary>
''' DataAccessTier's own classes against MariaDB through the SQL Server stand-in (stubs/SqlServer):
''' a small database of the tests' own, with a procedure and a function named as the code calls them.
''' </summary>
<TestFixture>
Public Class DatabaseBridgeTests

    Const Connect As String = "server=127.0.0.1;database=solrifen_test_bridge;uid=solrifen_test;pwd=solrifen_test"

    Const Setup As String = "
CREATE DATABASE IF NOT EXISTS solrifen_test_bridge;
CREATE USER IF NOT EXISTS 'solrifen_test'@'localhost' IDENTIFIED BY 'solrifen_test';
CREATE USER IF NOT EXISTS 'solrifen_test'@'%' IDENTIFIED BY 'solrifen_test';
GRANT ALL ON solrifen_test_bridge.* TO 'solrifen_test'@'localhost';
GRANT ALL ON solrifen_test_bridge.* TO 'solrifen_test'@'%';
USE solrifen_test_bridge;
CREATE OR REPLACE TABLE t_user (UserID VARCHAR(20), Password VARCHAR(50), Qty INT, Total BIGINT,
  Price DECIMAL(18,2), Rate DOUBLE, Allowed TINYINT(1), Changed DATETIME, Logo BLOB, Note TEXT);
INSERT INTO t_user VALUES ('admin', 'pw', 3, 12345678901, 1234.56, 0.5, 1, '2024-03-05 10:20:30', x'0102', NULL);
DELIMITER //
CREATE OR REPLACE PROCEDURE spd_Right(p_Action VARCHAR(50))
BEGIN
  IF p_Action = 'Fail' THEN SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'no such right'; END IF;
  SELECT * FROM t_user;
  SELECT COUNT(*) AS N FROM t_user;
END //
CREATE OR REPLACE FUNCTION spCheckUser(p_cUser VARCHAR(20), p_cPass VARCHAR(50)) RETURNS INT
  RETURN (SELECT COUNT(*) FROM t_user WHERE UserID = p_cUser AND Password = p_cPass) //
"

    Private savedConnect As String

    <OneTimeSetUp>
    Public Sub CreateDatabaseAndStartBridge()
        savedConnect = BaseData.strConnect
        Run("mariadb", "", Setup)
        Dim root = Path.GetFullPath(Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", ".."))
        Run("bash", Path.Combine(root, "stubs", "SqlServer", "start.sh"), "")
    End Sub

    <OneTimeTearDown>
    Public Sub RestoreConnection()
        BaseData.strConnect = savedConnect
        BaseData.con = Nothing
    End Sub

    <SetUp>
    Public Sub UseTestDatabase()
        BaseData.strConnect = Connect
        BaseData.con = Nothing
    End Sub

    Private Shared Sub Run(file As String, args As String, input As String)
        Dim p = Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardError = True})
        p.StandardInput.Write(input)
        p.StandardInput.Close()
        Dim err = p.StandardError.ReadToEnd()
        p.WaitForExit()
        Assert.AreEqual(0, p.ExitCode, file & ": " & err)
    End Sub

    ''' <summary>A procedure's result sets fill one DataTable each, typed as the entities read them.</summary>
    <Test>
    Public Sub GetAction_FillsOneTablePerResultSet_WithTypedColumns()
        Dim ds = RightDataAccess.GetAction("GetList")
        Assert.AreEqual(2, ds.Tables.Count)
        Dim row = ds.Tables(0).Rows(0)
        Assert.AreEqual("admin", row("UserID"))
        Assert.AreEqual(3, row("Qty"))
        Assert.AreEqual(12345678901L, row("Total"))
        Assert.AreEqual(1234.56D, row("Price"))
        Assert.AreEqual(0.5, row("Rate"))
        Assert.AreEqual(True, row("Allowed"))
        Assert.AreEqual(#2024-03-05 10:20:30#, row("Changed"))
        Assert.AreEqual(New Byte() {1, 2}, row("Logo"))
        Assert.IsTrue(IsDBNull(row("Note")))
        Assert.AreEqual(1L, ds.Tables(1).Rows(0)("N"))
    End Sub

    ''' <summary>spCheckUser's value (a MariaDB function) comes back as the procedure's return value.</summary>
    <Test>
    Public Sub CallStoreProcedure_ReturnsTheFunctionsValue()
        Dim names = New String() {"@cUser", "@cPass"}
        Assert.AreEqual(1, New BaseData().CallStoreProcedure("spCheckUser", names, New Object() {"admin", "pw"}))
        Assert.AreEqual(0, New BaseData().CallStoreProcedure("spCheckUser", names, New Object() {"admin", "bad"}))
    End Sub

    ''' <summary>
    ''' An unknown procedure, a parameter the procedure lacks and an error raised in MariaDB each reach
    ''' the caller as a SqlException; a wrong password fails the connection check.
    ''' </summary>
    <Test>
    Public Sub Errors_ReachTheCallerAsSqlException()
        Dim ex = Assert.Throws(Of SqlException)(Sub() Call New BaseData().CallStoreProcedure("spNoSuch"))
        Assert.AreEqual(2812, ex.Number)
        ex = Assert.Throws(Of SqlException)(Sub() Call New BaseData().CallStoreProcedure("spCheckUser", {"@cNope"}, New Object() {1}))
        Assert.AreEqual(8145, ex.Number)
        ex = Assert.Throws(Of SqlException)(Sub() RightDataAccess.GetAction("Fail"))
        StringAssert.Contains("no such right", ex.Message)
        Assert.IsTrue(New BaseData().checkConnection())
        BaseData.strConnect = Connect.Replace("pwd=solrifen_test", "pwd=wrong")
        Assert.IsFalse(New BaseData().checkConnection())
        BaseData.strConnect = Connect.Replace("pwd=solrifen_test", "pwd=sol;rifen")
        Assert.IsFalse(New BaseData().checkConnection())
    End Sub

End Class
