' Builds one SQL Server connection string from an encrypted four-line file beside the executable,
' and hands out one shared SqlConnection to every data-access class. getConnectString caches the
' string in strConnect, and OpenConnection creates the shared con or reopens it when it is closed.
' Because strConnect and con are Shared, every instance and subclass sees the same state, and a
' failed open clears both so the next call rereads the file. CallStoreProcedure runs a procedure
' through OpenConnection and returns its integer return value.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports SMcommon

Public Class BaseData

    ''' <summary>
    ''' Cached connection string. Empty or Nothing makes getConnectString read the file again.
    ''' </summary>
    Public Shared strConnect As String

    ' The same connection file and key that InstallDB's BaseData writes.
    Public Shared filePath As String = Application.StartupPath & "\conn.txt"
    Public Shared passstr As String = "YOUR_ENCRYPTION_KEY"

    ''' <summary>
    ''' Decrypted parts of the connection string, taken from the file's first four lines in this
    ''' order.
    ''' </summary>
    Public Shared strServer As String
    Public Shared strDatabase As String
    Public Shared strUserID As String
    Public Shared strPassword As String

    ''' <summary>
    ''' Every construction loads the connection string, or reuses the cached one.
    ''' </summary>
    Public Sub New()
        strConnect = getConnectString()
    End Sub

    ''' <summary>
    ''' Drops any existing shared connection and opens a new one. On failure it clears strConnect
    ''' and con, so OpenConnection rebuilds both from the file next time.
    ''' </summary>
    Public Function checkConnection() As Boolean
        'checkconnection to Server Sucess?
        Try
            If con IsNot Nothing Then con.Close()
            con = New SqlConnection(strConnect)
            con.Open()
            Return True
        Catch ex As Exception
            strConnect = String.Empty
            If con IsNot Nothing Then con.Close()
            con = Nothing
            Return False
        End Try
    End Function

    Public Shared Function getConnectString() As String
        ' VB string equality treats Nothing as empty, so the first call goes into the load branch
        ' before anything has been assigned.
        If strConnect = String.Empty Then
            If System.IO.File.Exists(filePath) Then
                Try
                    Dim ut As New Utility()
                    Using sr As System.IO.StreamReader = System.IO.File.OpenText(filePath)
                    strServer = ut.DecryptMD5(sr.ReadLine, passstr)
                    strDatabase = ut.DecryptMD5(sr.ReadLine, passstr)
                    strUserID = ut.DecryptMD5(sr.ReadLine, passstr)
                    strPassword = ut.DecryptMD5(sr.ReadLine, passstr)
                    sr.Close()
                    End Using

                    ' For example, server S, database D, user U and password P give
                    ' "server=S;database=D;uid=U;pwd=P".
                    strConnect = "server=" & strServer & ";database=" & strDatabase & ";uid=" & strUserID & ";pwd=" & strPassword

                    Return strConnect
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                ' Nothing is cached here, so a later call checks for the file again.
                Return String.Empty
            End If
        Else
            Return strConnect
        End If
    End Function

    ''' <summary>
    ''' A connection in any state other than Closed is returned unchanged. Nothing comes back when
    ''' no connection string can be built or the open fails.
    ''' </summary>
    Public Shared Function OpenConnection() As SqlConnection
        Try
            If con IsNot Nothing Then
                If con.State = ConnectionState.Closed Then
                    con.Open()
                    Return con
                Else
                    Return con
                End If
            Else
                If getConnectString() <> String.Empty Then
                    con = New SqlConnection(strConnect)
                    con.Open()
                    Return con
                Else
                    Return Nothing
                End If
            End If
        Catch ex As Exception
            ' After the message box the caller gets Nothing, and the cleared state forces a
            ' rebuild on the next call.
            strConnect = String.Empty
            con = Nothing
            MsgBox(String.Empty, MsgBoxStyle.Information, "KẾT NỐI THẤT BẠI!")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shared by all callers and left open after use. Only CloseConnection or checkConnection
    ''' closes it.
    ''' </summary>
    Public Shared con As SqlConnection

    ''' <summary>
    ''' Closes the connection but keeps the object, so OpenConnection can reopen it.
    ''' </summary>
    Public Sub CloseConnection()
        Try
            If con IsNot Nothing Then
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#Region "CallStoreProcedure"
    ''' <summary>
    ''' With no declared return type this returns Object holding an Integer. values is read by the
    ''' same index as params, so it needs at least params.Length items.
    ''' </summary>
    Public Function CallStoreProcedure(ByVal spName As String, Optional params As String() = Nothing, Optional values As Object() = Nothing)
        Dim result As Integer = 0
        Dim command As SqlCommand
        Dim connect As SqlConnection

        Try
            connect = OpenConnection()
            command = New SqlCommand(spName, connect)
            command.CommandType = CommandType.StoredProcedure
            command.CommandTimeout = 10000
            Try
                If params IsNot Nothing Then
                    For i As Integer = 0 To params.Length - 1
                        command.Parameters.Add(New SqlParameter(params(i), values(i)))
                    Next
                End If

                ' After ExecuteNonQuery, @Code holds the procedure's RETURN value.
                command.Parameters.Add(New SqlParameter("@Code", SqlDbType.Int, 0))
                command.Parameters("@Code").Direction = ParameterDirection.ReturnValue
                command.ExecuteNonQuery()
                result = command.Parameters("@Code").Value

                Return result
            Catch ex As Exception
                Throw ex
            Finally
                ' Only the command is disposed. The shared connection stays open for reuse.
                command.Dispose()
                command = Nothing
            End Try
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region
End Class
