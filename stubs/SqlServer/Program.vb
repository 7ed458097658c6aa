' Stand-in for Microsoft SQL Server (stubs/SqlServer). The program talks to SQL Server through
' System.Data.SqlClient; this console program listens for that client's TDS on 127.0.0.1 (port from
' the first argument, 1433 by default) and hands every call to MariaDB on 127.0.0.1:3306 through
' MySqlConnector, logging in with the user, password and database of the TDS login:
' - SQL batches and sp_executesql run as given, with their @parameters bound;
' - an RPC call of procedure P runs CALL P(...), each sent @X bound to P's parameter p_X and NULL
'   for those not sent; a MariaDB FUNCTION runs as SELECT P(...) and its value is the return status;
' - result sets go back typed from MariaDB's columns; MariaDB errors go back as SQL errors.
' All data comes from MariaDB. Run: mono SqlServer.exe [port]

Module Program
    Sub Main(args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 1433)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:" & port)
        Do
            Dim s As New Session(listener.AcceptTcpClient())
            Dim t As New Thread(AddressOf s.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Sub
End Module

''' <summary>One client connection: one thread and one MariaDB connection.</summary>
Class Session
    ReadOnly client As TcpClient
    ReadOnly net As NetworkStream
    ReadOnly outBuf As New TdsBuffer
    ReadOnly routines As New Dictionary(Of String, Routine)(StringComparer.OrdinalIgnoreCase)
    Dim db As MySqlConnection
    Dim packetSize As Integer = 4096

    ''' <summary>A stored routine of the database: FUNCTION or PROCEDURE and its parameter names.</summary>
    Class Routine
        Public IsFunction As Boolean
        Public Params As New List(Of String)
    End Class

    Sub New(c As TcpClient)
        client = c
        net = c.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim type, status As Integer
                Dim data As Byte() = ReadMessage(type, status)
                If data Is Nothing Then Exit Do
                If (status And 2) <> 0 Then Continue Do ' the client dropped this message
                If (status And &H18) <> 0 AndAlso db IsNot Nothing Then
                    ' RESETCONNECTION: a pooled connection is taken again.
                    db.ResetConnectionAsync().AsTask().Wait()
                    outBuf.B(&HE3) : outBuf.U16(3) : outBuf.B(18) : outBuf.B(0) : outBuf.B(0)
                End If
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : If Not Login(data) Then Flush() : Exit Do
                    Case 1 : Batch(data)
                    Case 3 : Rpc(data)
                    Case 6 : Done(&HFD, &H20, 0) ' attention: the answer was sent already
                    Case Else
                        SendError(0, "The SqlServer stand-in does not take TDS messages of type " & type & " (transactions are not used).")
                        Done(&HFD, 2, 0)
                End Select
                Flush()
            Loop
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ''' <summary>Reads one message (one or more packets up to end-of-message); Nothing at end of stream.</summary>
    Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream
        Dim first As Boolean = True
        Do
            Dim h As Byte() = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim body As Byte() = ReadExact(h(2) * 256 + h(3) - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then status = status Or h(1) : Return ms.ToArray()
        Loop
    End Function

    Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got As Integer = 0
        While got < n
            Dim k As Integer = net.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    ''' <summary>Sends what outBuf holds as tabular-result packets of the agreed size.</summary>
    Sub Flush()
        Dim data As Byte() = outBuf.ToArray()
        outBuf.SetLength(0)
        If data.Length = 0 Then Return
        Dim pos As Integer = 0, id As Integer = 1
        Do
            Dim n As Integer = Math.Min(packetSize - 8, data.Length - pos)
            Dim last As Boolean = pos + n = data.Length
            Dim p As Byte() = New Byte() {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 51, CByte(id And &HFF), 0}.Concat(data.Skip(pos).Take(n)).ToArray()
            net.Write(p, 0, p.Length) ' one write per packet: the client reads a packet at a time
            pos += n : id += 1
            If last Then Exit Do
        Loop
    End Sub

    ' ---- login ----

    Sub PreLogin()
        ' VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID (empty), MARS (off)
        Dim opts As Byte()() = {New Byte() {11, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim offset As Integer = opts.Length * 5 + 1
        For i As Integer = 0 To opts.Length - 1
            outBuf.B(i) : outBuf.B(offset >> 8) : outBuf.B(offset) : outBuf.B(0) : outBuf.B(opts(i).Length)
            offset += opts(i).Length
        Next
        outBuf.B(&HFF)
        For Each o As Byte() In opts : outBuf.Raw(o) : Next
    End Sub

    ''' <summary>LOGIN7: opens the MariaDB connection with the login's user, password and database.</summary>
    Function Login(d As Byte()) As Boolean
        Dim field = Function(at As Integer) Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, at), BitConverter.ToUInt16(d, at + 2) * 2)
        Dim pwd As Byte() = Encoding.Unicode.GetBytes(field(44))
        For i As Integer = 0 To pwd.Length - 1
            Dim b As Integer = pwd(i) Xor &HA5
            pwd(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim database As String = field(68)
        Dim cs As New MySqlConnectionStringBuilder With {.Server = "127.0.0.1", .Port = 3306, .UserID = field(40),
            .Password = Encoding.Unicode.GetString(pwd), .Database = database, .AllowUserVariables = True,
            .ConvertZeroDateTime = True, .DefaultCommandTimeout = 0}
        Try
            db = New MySqlConnection(cs.ConnectionString)
            db.Open()
        Catch ex As MySqlException
            db = Nothing
            SendError(18456, "Login failed for user '" & cs.UserID & "'. " & ex.Message, 14)
            Done(&HFD, 2, 0)
            Return False
        End Try
        Dim env As New TdsBuffer ' database
        env.B(1) : env.BStr(database) : env.B(0)
        outBuf.Token(&HE3, env)
        env = New TdsBuffer ' collation: Latin1_General, case-insensitive, code page 1252
        env.B(7) : env.B(5) : env.Raw(New Byte() {9, 4, &HD0, 0, &H34}) : env.B(0)
        outBuf.Token(&HE3, env)
        Dim size As Integer = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(d, 8)))
        env = New TdsBuffer
        env.B(4) : env.BStr(CStr(size)) : env.BStr("4096")
        outBuf.Token(&HE3, env)
        Dim ack As New TdsBuffer
        ack.B(1) : ack.Raw(New Byte() {&H74, 0, 0, 4}) : ack.BStr("Microsoft SQL Server") : ack.Raw(New Byte() {11, 0, 0, 0})
        outBuf.Token(&HAD, ack)
        Done(&HFD, 0, 0)
        Flush()
        packetSize = size
        Return True
    End Function

    ' ---- requests ----

    ''' <summary>A SQL batch: the text runs as given.</summary>
    Sub Batch(d As Byte())
        Dim start As Integer = BitConverter.ToInt32(d, 0) ' ALL_HEADERS
        Dim ok As Boolean = Execute(Encoding.Unicode.GetString(d, start, d.Length - start), New List(Of MySqlParameter), &HFD)
        Done(&HFD, If(ok, 0, 2), 0)
    End Sub

    ''' <summary>An RPC: sp_executesql, sp_reset_connection, or a stored procedure or function.</summary>
    Sub Rpc(d As Byte())
        Dim r As New TdsReader(d)
        r.P = BitConverter.ToInt32(d, 0) ' ALL_HEADERS
        Dim nameLen As Integer = r.U16()
        Dim name As String
        If nameLen = &HFFFF Then
            Dim id As Integer = r.U16()
            name = If(id = 10, "sp_executesql", "procedure id " & id)
        Else
            name = r.Str(nameLen)
        End If
        r.U16() ' option flags
        Dim ok As Boolean = True, ret As Integer = 0
        Try
            Dim names As New List(Of String), values As New List(Of Object)
            While Not r.AtEnd
                names.Add(r.Str(r.U8()).TrimStart("@"c))
                Dim flags As Integer = r.U8()
                Dim v As Object = r.Value()
                values.Add(If((flags And 2) <> 0, DBNull.Value, v)) ' a default value is sent as NULL
            End While
            Dim proc As String = name.Split("."c).Last().Trim("["c, "]"c)
            If proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim pars As New List(Of MySqlParameter)
                For i As Integer = 2 To names.Count - 1
                    pars.Add(New MySqlParameter("@" & names(i), values(i)))
                Next
                ok = Execute(CStr(values(0)), pars, &HFF)
            ElseIf proc.Equals("sp_reset_connection", StringComparison.OrdinalIgnoreCase) Then
                db.ResetConnectionAsync().AsTask().Wait()
            Else
                ok = CallRoutine(proc, names, values, ret)
            End If
        Catch ex As Exception
            ok = Fail(ex)
        End Try
        outBuf.B(&H79) : outBuf.I32(ret) ' RETURNSTATUS
        Done(&HFE, If(ok, 0, 2), 0)
    End Sub

    ''' <summary>
    ''' CALL proc(...) or SELECT func(...): each sent @X goes to the routine's p_X, NULL where nothing
    ''' is sent; an unknown routine or parameter is refused as SQL Server refuses it.
    ''' </summary>
    Function CallRoutine(proc As String, names As List(Of String), values As List(Of Object), ByRef ret As Integer) As Boolean
        Dim rt As Routine = GetRoutine(proc)
        If rt Is Nothing Then Return SendError(2812, "Could not find stored procedure '" & proc & "'.")
        Dim args As String() = Enumerable.Repeat("NULL", rt.Params.Count).ToArray()
        Dim pars As New List(Of MySqlParameter)
        For i As Integer = 0 To names.Count - 1
            Dim wanted As String = "p_" & names(i)
            Dim k As Integer = rt.Params.FindIndex(Function(p) p.Equals(wanted, StringComparison.OrdinalIgnoreCase))
            If k < 0 Then Return SendError(8145, "@" & names(i) & " is not a parameter for procedure " & proc & ".")
            args(k) = "@b" & k
            pars.Add(New MySqlParameter("@b" & k, values(i)))
        Next
        Dim text As String = "`" & proc.Replace("`", "``") & "`(" & String.Join(", ", args) & ")"
        If Not rt.IsFunction Then Return Execute("CALL " & text, pars, &HFF)
        Using cmd As New MySqlCommand("SELECT " & text, db)
            cmd.Parameters.AddRange(pars.ToArray())
            ret = Convert.ToInt32(cmd.ExecuteScalar())
        End Using
        Return True
    End Function

    ''' <summary>The routine's kind and parameters from information_schema, once per session.</summary>
    Function GetRoutine(name As String) As Routine
        Dim rt As Routine = Nothing
        If routines.TryGetValue(name, rt) Then Return rt
        Using cmd As New MySqlCommand("SELECT ROUTINE_TYPE FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() AND ROUTINE_NAME = @n;" &
                "SELECT PARAMETER_NAME FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = @n AND ORDINAL_POSITION > 0 ORDER BY ORDINAL_POSITION", db)
            cmd.Parameters.AddWithValue("@n", name)
            Using rd As MySqlDataReader = cmd.ExecuteReader()
                If Not rd.Read() Then Return Nothing
                rt = New Routine With {.IsFunction = rd.GetString(0) = "FUNCTION"}
                rd.NextResult()
                While rd.Read() : rt.Params.Add(rd.GetString(0)) : End While
            End Using
        End Using
        routines(name) = rt
        Return rt
    End Function

    ''' <summary>
    ''' Runs sql on MariaDB and writes each result set, then a DONE token with the rows it changed.
    ''' Returns False after writing the error when MariaDB refuses it.
    ''' </summary>
    Function Execute(sql As String, pars As List(Of MySqlParameter), doneToken As Integer) As Boolean
        Try
            Using cmd As New MySqlCommand(sql, db)
                cmd.Parameters.AddRange(pars.ToArray())
                Using rd As MySqlDataReader = cmd.ExecuteReader()
                    Do
                        If rd.FieldCount > 0 Then Done(doneToken, &H11, SendResult(rd))
                    Loop While rd.NextResult()
                    If rd.RecordsAffected >= 0 Then Done(doneToken, &H11, rd.RecordsAffected)
                End Using
            End Using
            Return True
        Catch ex As Exception
            Return Fail(ex)
        End Try
    End Function

    ' ---- results ----

    ''' <summary>COLMETADATA typed from MariaDB's columns, then one ROW per row; returns the row count.</summary>
    Function SendResult(rd As MySqlDataReader) As Integer
        Dim schema As DataTable = rd.GetSchemaTable()
        Dim n As Integer = rd.FieldCount
        Dim kinds(n - 1) As Integer, scales(n - 1) As Integer
        outBuf.B(&H81) : outBuf.U16(n)
        For i As Integer = 0 To n - 1
            Dim col As DataRow = schema.Rows(i)
            Dim t As Type = rd.GetFieldType(i)
            outBuf.I32(0) : outBuf.U16(1) ' user type; nullable
            If t Is GetType(Boolean) OrElse (t Is GetType(ULong) AndAlso rd.GetDataTypeName(i) = "BIT" AndAlso CInt(col("ColumnSize")) = 1) Then
                kinds(i) = &H68 : outBuf.B(&H68) : outBuf.B(1)
            ElseIf {GetType(SByte), GetType(Byte), GetType(Short), GetType(UShort), GetType(Integer)}.Contains(t) Then
                kinds(i) = 4 : outBuf.B(&H26) : outBuf.B(4)
            ElseIf {GetType(UInteger), GetType(Long), GetType(ULong)}.Contains(t) Then
                kinds(i) = 8 : outBuf.B(&H26) : outBuf.B(8)
            ElseIf t Is GetType(Decimal) Then
                scales(i) = Math.Min(28, CInt(col("NumericScale")))
                kinds(i) = &H6A : outBuf.B(&H6A) : outBuf.B(17) : outBuf.B(38) : outBuf.B(scales(i))
            ElseIf t Is GetType(Double) OrElse t Is GetType(Single) Then
                kinds(i) = &H6D : outBuf.B(&H6D) : outBuf.B(8)
            ElseIf t Is GetType(DateTime) OrElse t Is GetType(TimeSpan) Then
                kinds(i) = If(t Is GetType(DateTime), &H2A, &H29) : outBuf.B(kinds(i)) : outBuf.B(7)
            ElseIf t Is GetType(Guid) Then
                kinds(i) = &H24 : outBuf.B(&H24) : outBuf.B(16)
            ElseIf t Is GetType(Byte()) Then
                kinds(i) = &HA5 : outBuf.B(&HA5) : outBuf.U16(&HFFFF)
            Else
                kinds(i) = &HE7 : outBuf.B(&HE7) : outBuf.U16(&HFFFF) : outBuf.Raw(New Byte() {9, 4, &HD0, 0, &H34})
            End If
            outBuf.BStr(rd.GetName(i))
        Next
        Dim rows As Integer = 0
        While rd.Read()
            rows += 1
            outBuf.B(&HD1)
            For i As Integer = 0 To n - 1
                WriteValue(kinds(i), scales(i), rd.GetValue(i))
            Next
        End While
        Return rows
    End Function

    Sub WriteValue(kind As Integer, scale As Integer, v As Object)
        Dim plp As Boolean = kind = &HE7 OrElse kind = &HA5
        If IsDBNull(v) Then
            If plp Then outBuf.I64(-1) Else outBuf.B(0)
            Return
        End If
        Select Case kind
            Case &H68 : outBuf.B(1) : outBuf.B(If(Convert.ToBoolean(v), 1, 0))
            Case 4 : outBuf.B(4) : outBuf.I32(Convert.ToInt32(v))
            Case 8 : outBuf.B(8) : outBuf.I64(Convert.ToInt64(v))
            Case &H6D : outBuf.B(8) : outBuf.Raw(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case &H24 : outBuf.B(16) : outBuf.Raw(CType(v, Guid).ToByteArray())
            Case &H6A
                ' sign, then the value times 10^scale as a 16-byte little-endian integer
                Dim m As Decimal = Math.Round(CDec(v), scale)
                Dim bits As Integer() = Decimal.GetBits(m)
                Dim raw(12) As Byte
                Buffer.BlockCopy(bits, 0, raw, 0, 12)
                Dim magnitude As New Numerics.BigInteger(raw)
                magnitude *= Numerics.BigInteger.Pow(10, scale - ((bits(3) >> 16) And &HFF))
                Dim b(15) As Byte
                Dim magnitudeBytes As Byte() = magnitude.ToByteArray()
                Array.Copy(magnitudeBytes, b, Math.Min(16, magnitudeBytes.Length))
                outBuf.B(17) : outBuf.B(If(m < 0, 0, 1)) : outBuf.Raw(b)
            Case &H2A, &H29
                Dim ticks As Long, days As Integer
                If kind = &H2A Then
                    Dim dt As DateTime = CDate(v)
                    ticks = dt.TimeOfDay.Ticks : days = CInt((dt.Date - DateTime.MinValue).TotalDays)
                Else
                    ticks = CType(v, TimeSpan).Ticks
                End If
                outBuf.B(If(kind = &H2A, 8, 5))
                outBuf.Raw(BitConverter.GetBytes(ticks).Take(5).ToArray())
                If kind = &H2A Then outBuf.Raw(BitConverter.GetBytes(days).Take(3).ToArray())
            Case Else
                Dim b As Byte() = If(kind = &HA5, CType(v, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                outBuf.I64(b.Length)
                If b.Length > 0 Then outBuf.I32(b.Length) : outBuf.Raw(b)
                outBuf.I32(0)
        End Select
    End Sub

    ''' <summary>DONE, DONEPROC or DONEINPROC with its status and row count.</summary>
    Sub Done(token As Integer, status As Integer, count As Long)
        outBuf.B(token) : outBuf.U16(status) : outBuf.U16(0) : outBuf.I64(count)
    End Sub

    Function Fail(ex As Exception) As Boolean
        Dim my = TryCast(ex, MySqlException)
        Return SendError(If(my Is Nothing, 0, my.Number), ex.Message)
    End Function

    ''' <summary>An ERROR token; returns False so callers can pass it on as their result.</summary>
    Function SendError(number As Integer, message As String, Optional cls As Integer = 16) As Boolean
        Dim e As New TdsBuffer
        e.I32(number) : e.B(1) : e.B(cls) : e.UStr(message) : e.BStr("127.0.0.1") : e.BStr("") : e.I32(1)
        outBuf.Token(&HAA, e)
        Return False
    End Function
End Class
