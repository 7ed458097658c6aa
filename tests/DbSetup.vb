Imports DataAccessTier

''' <summary>
''' Points the program's data-access layer at the database that setup.sh creates (solrifen, or
''' the name in SOLRIFEN_DB), through the SQL Server replacement on 127.0.0.1.
''' </summary>
<SetUpFixture>
Public Class DbSetup
    <OneTimeSetUp>
    Public Sub PointAtTestDatabase()
        Dim db = If(Environment.GetEnvironmentVariable("SOLRIFEN_DB"), "solrifen")
        BaseData.strConnect = "server=127.0.0.1;database=" & db & ";uid=solrifen;pwd=solrifen"
    End Sub
End Class
