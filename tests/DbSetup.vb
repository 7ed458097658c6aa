Imports DataAccessTier

''' <summary>
''' Points the program's data-access layer at the database that setup.sh creates, through the
''' SQL Server replacement on 127.0.0.1.
''' </summary>
<SetUpFixture>
Public Class DbSetup
    <OneTimeSetUp>
    Public Sub PointAtTestDatabase()
        BaseData.strConnect = "server=127.0.0.1;database=solrifen;uid=solrifen;pwd=solrifen"
    End Sub
End Class
