' Reads a four-line encrypted connection file from the startup folder, builds a SQL Server
' connection string from it, and keeps one shared SqlConnection in the shared con field.
' getConnectString fills the shared server, database, user and password fields and strConnect.
' OpenConnection opens con on first use and reopens it when closed; checkConnection replaces it
' outright. CallStoreProcedure runs a stored procedure on that shared connection and returns its
' integer return value. A failed open clears strConnect and con.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data
Imports System.IO.StreamReader
Imports System.IO.File
Imports System.IO
Public Class BaseData
    Public Shared strConnect As String
    Public Shared strServer As String
    Public Shared strDatabase As String
    Public Shared strUserID As String
    Public Shared strPassword As String
    Public Shared con As SqlConnection
    ''' <summary>
    ''' The file's lines are read in order as server, database, user id and password, each decrypted
    ''' with cKey.
    ''' </summary>
    Friend Shared conFileName As String = Application.StartupPath & "\conn.txt"
    Friend Shared cKey As String = "YOUR_ENCRYPTION_KEY"
    ''' <summary>
    ''' Every instance rebuilds the shared strConnect, and a read failure rethrown by
    ''' getConnectString surfaces here.
    ''' </summary>
    Public Sub New()
        strConnect = getConnectString()
    End Sub
    Public Function checkConnection() As Boolean
        Try
            ' The old shared connection is closed before being replaced, so no earlier open
            ' instance is left behind.
            If con IsNot Nothing Then con.Close()
            con = New SqlConnection(strConnect)
            con.Open()
            Return True
        Catch ex As Exception
            ' On failure con ends as Nothing, so the next OpenConnection call re-reads the file.
            strConnect = ""
            If con IsNot Nothing Then con.Close()
            con = Nothing
            Return False
        End Try
    End Function
    Public Shared Function getConnectString() As String
        ' When the file is missing, "" is returned and the shared fields keep their old values;
        ' OpenConnection reads "" as no configuration and returns Nothing.
        If Not File.Exists(conFileName) Then Return ""
        Try
            Dim u As New Utility
            Using reader As StreamReader = File.OpenText(conFileName)
            strServer = u.DecryptMD5(reader.ReadLine, cKey)
            strDatabase = u.DecryptMD5(reader.ReadLine, cKey)
            strUserID = u.DecryptMD5(reader.ReadLine, cKey)
            strPassword = u.DecryptMD5(reader.ReadLine, cKey)
            reader.Close()
            End Using
            ' For example, srv, db1, sa and p give "data source=srv;initial catalog=db1;user
            ' id=sa;Password=p".
            strConnect = "data source=" & strServer & ";initial catalog=" & strDatabase & ";user id=" & strUserID & ";Password=" & strPassword
            Return strConnect
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Shared Function OpenConnection() As SqlConnection
        Try
            If Not (con Is Nothing) Then
                ' Only a Closed connection is reopened; a connection in any other state is
                ' returned as it is.
                If con.State = ConnectionState.Closed Then
                    con.Open()
                    Return con
                Else
                    Return con
                End If
            Else
                ' This branch re-reads and decrypts the file each time con is Nothing.
                If getConnectString() <> "" Then
                    con = New SqlClient.SqlConnection(strConnect)
                    con.Open()
                    Return con
                Else
                    Return Nothing
                End If

            End If

        Catch ex As Exception
            ' Both values are cleared before rethrowing, so the next call starts again from the
            ' file.
            strConnect = ""
            con = Nothing
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The connection object is kept, so a later OpenConnection reopens this same instance.
    ''' </summary>
    Public Sub CloseConnection()
        Try
            If Not (con Is Nothing) AndAlso (con.State = ConnectionState.Open) Then
                con.Close()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' params and values are parallel arrays matched by index, so values needs at least as many
    ''' items as params. With no return type declared, the Integer result comes back as Object.
    ''' </summary>
    Public Function CallStoreProcedure(ByVal spName As String, Optional ByVal params() As String = Nothing, Optional ByVal values() As Object = Nothing)
        Dim IID As Integer = 0
        Try
            ' This local shadows the shared field but holds the same shared connection, which
            ' stays open after the call.
            Dim con As SqlConnection = OpenConnection()
            Dim cmd As New SqlCommand(spName, con)
            cmd.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds.
            cmd.CommandTimeout = 10000
            Try
                If Not (params Is Nothing) Then
                    For i As Integer = 0 To params.Length - 1
                        cmd.Parameters.Add(New SqlParameter(params(i), values(i)))
                    Next
                End If

                cmd.Parameters.Add(New SqlParameter("@reValue", SqlDbType.Int, 0))
                ' The ReturnValue direction receives the procedure's RETURN value whatever the
                ' parameter is named.
                cmd.Parameters("@reValue").Direction = ParameterDirection.ReturnValue
                cmd.ExecuteNonQuery()
                IID = cmd.Parameters("@reValue").Value

            Catch ex As Exception
                Throw ex
            Finally
                cmd.Dispose()
                cmd = Nothing
            End Try

        Catch ex As Exception
            Throw ex
        End Try
        Return IID
    End Function
End Class
