' Stand-in for DMA.setupSQLEXPR.frmSetup (not the real library): the real form attaches the local
' solrifen_data.mdf to SQL Server Express. There is no SQL Server here (the database is MariaDB
' behind stubs/SqlServer), so attachDatabase says so by raising an error.
Public Class frmSetup
    Inherits System.Windows.Forms.Form

    Public Sub attachDatabase()
        Throw New NotSupportedException("SQL Server Express is not installed here: the database file cannot be attached.")
    End Sub
End Class
