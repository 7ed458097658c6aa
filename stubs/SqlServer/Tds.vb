' Stand-in for Microsoft SQL Server (part of stubs/SqlServer): byte helpers for reading the TDS
' messages that System.Data.SqlClient sends and for writing the tokens it expects back.

''' <summary>An outgoing TDS token stream (little-endian, as TDS writes its numbers).</summary>
Class TdsBuffer
    Inherits MemoryStream

    Sub B(v As Integer)
        WriteByte(CByte(v And &HFF))
    End Sub

    Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub

    Sub I32(v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub

    Sub I64(v As Long)
        Raw(BitConverter.GetBytes(v))
    End Sub

    Sub Raw(v As Byte())
        Write(v, 0, v.Length)
    End Sub

    ''' <summary>B_VARCHAR: a one-byte character count, then UTF-16.</summary>
    Sub BStr(s As String)
        If s.Length > 255 Then s = s.Substring(0, 255)
        B(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>US_VARCHAR: a two-byte character count, then UTF-16.</summary>
    Sub UStr(s As String)
        U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>A token whose body starts with its two-byte length.</summary>
    Sub Token(type As Integer, body As TdsBuffer)
        B(type) : U16(CInt(body.Length)) : Raw(body.ToArray())
    End Sub
End Class

''' <summary>Reads an incoming TDS message.</summary>
Class TdsReader
    ReadOnly d As Byte()
    Public P As Integer

    Sub New(data As Byte())
        d = data
    End Sub

    ReadOnly Property AtEnd As Boolean
        Get
            Return P >= d.Length
        End Get
    End Property

    Function U8() As Integer
        P += 1
        Return d(P - 1)
    End Function

    Function U16() As Integer
        P += 2
        Return BitConverter.ToUInt16(d, P - 2)
    End Function

    Function I32() As Integer
        P += 4
        Return BitConverter.ToInt32(d, P - 4)
    End Function

    Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(d, P, r, 0, n)
        P += n
        Return r
    End Function

    Function Str(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function

    ''' <summary>A little-endian unsigned number of n bytes.</summary>
    Function Num(n As Integer) As Long
        Dim v As Long = 0
        For i As Integer = n - 1 To 0 Step -1
            v = (v << 8) Or d(P + i)
        Next
        P += n
        Return v
    End Function

    ''' <summary>A PLP value (the MAX types): Nothing for NULL.</summary>
    Function Plp() As Byte()
        If BitConverter.ToInt64(d, P) = -1 Then P += 8 : Return Nothing
        P += 8
        Dim ms As New MemoryStream
        Do
            Dim n As Integer = I32()
            If n = 0 Then Return ms.ToArray()
            ms.Write(d, P, n) : P += n
        Loop
    End Function

    ''' <summary>
    ''' One RPC parameter value: its TYPE_INFO, then the value, as the .NET value MySqlConnector
    ''' binds (DBNull for NULL).
    ''' </summary>
    Function Value() As Object
        Dim t As Integer = U8()
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN, BITN, FLTN, MONEYN, DATETIMN, GUID
                U8()
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                Dim b As Byte() = Bytes(n)
                Select Case t
                    Case &H26
                        If n = 1 Then Return CInt(b(0))
                        If n = 2 Then Return CInt(BitConverter.ToInt16(b, 0))
                        If n = 4 Then Return BitConverter.ToInt32(b, 0)
                        Return BitConverter.ToInt64(b, 0)
                    Case &H68
                        Return b(0) <> 0
                    Case &H6D
                        If n = 4 Then Return CDbl(BitConverter.ToSingle(b, 0))
                        Return BitConverter.ToDouble(b, 0)
                    Case &H6E
                        If n = 4 Then Return BitConverter.ToInt32(b, 0) / 10000D
                        Return ((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
                    Case &H6F
                        If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddTicks(BitConverter.ToUInt32(b, 4) * 100000L \ 3)
                    Case Else
                        Return New Guid(b)
                End Select
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                U8() : U8()
                Dim scale As Integer = U8()
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                Dim positive As Boolean = U8() = 1
                Dim m(15) As Byte
                Array.Copy(Bytes(n - 1), m, n - 1)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), Not positive, CByte(scale))
            Case &H28 ' DATEN
                If U8() = 0 Then Return DBNull.Value
                Return DateTime.MinValue.AddDays(Num(3))
            Case &H29, &H2A, &H2B ' TIMEN, DATETIME2N, DATETIMEOFFSETN
                Dim scale As Integer = U8()
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                Dim timeLen As Integer = n - If(t = &H29, 0, 3) - If(t = &H2B, 2, 0)
                Dim ticks As Long = Num(timeLen) * CLng(10 ^ (7 - scale))
                If t = &H29 Then Return New TimeSpan(ticks)
                Dim dt As DateTime = DateTime.MinValue.AddDays(Num(3)).AddTicks(ticks)
                If t = &H2A Then Return dt
                Return New DateTimeOffset(dt, TimeSpan.Zero).ToOffset(TimeSpan.FromMinutes(CShort(Num(2))))
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' NVARCHAR, NCHAR, VARCHAR, CHAR, VARBINARY, BINARY
                Dim max As Integer = U16()
                If t <> &HA5 AndAlso t <> &HAD Then Bytes(5)
                Dim b As Byte()
                If max = &HFFFF Then
                    b = Plp()
                Else
                    Dim n As Integer = U16()
                    b = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                Return Decode(t, b)
            Case &H63, &H23, &H22 ' NTEXT, TEXT, IMAGE
                I32()
                If t <> &H22 Then Bytes(5)
                Dim n As Integer = I32()
                Return Decode(t, If(n = -1, Nothing, Bytes(n)))
            Case Else
                Throw New NotSupportedException("The SqlServer stand-in does not read parameters of TDS type 0x" & Hex(t) & ".")
        End Select
    End Function

    Private Shared Function Decode(t As Integer, b As Byte()) As Object
        If b Is Nothing Then Return DBNull.Value
        If t = &HE7 OrElse t = &HEF OrElse t = &H63 Then Return Encoding.Unicode.GetString(b)
        If t = &HA7 OrElse t = &HAF OrElse t = &H23 Then Return Encoding.GetEncoding(1252).GetString(b)
        Return b
    End Function
End Class
