' Stand-in for SQL Server: reading and writing TDS messages (packets, tokens and typed values)
' as System.Data.SqlClient sends and reads them.

''' <summary>Reads the fields of one client message.</summary>
Public Class TdsReader
    Public D As Byte(), P As Integer

    Public Sub New(data As Byte())
        D = data
    End Sub

    Public Function B() As Integer
        P += 1
        Return D(P - 1)
    End Function

    Public Function U16() As Integer
        P += 2
        Return D(P - 2) Or (CInt(D(P - 1)) << 8)
    End Function

    Public Function I32() As Integer
        P += 4
        Return BitConverter.ToInt32(D, P - 4)
    End Function

    Public Function Bytes(n As Integer) As Byte()
        Dim a(n - 1) As Byte
        Array.Copy(D, P, a, 0, n)
        P += n
        Return a
    End Function

    Public Function Str(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function

    ''' <summary>Skips ALL_HEADERS, which open batches, RPC and transaction requests.</summary>
    Public Sub SkipHeaders()
        P += BitConverter.ToInt32(D, P)
    End Sub

    ''' <summary>Reads a TYPE_INFO and the value that follows it, as a .NET value.</summary>
    Public Function Value() As Object
        Dim t = B()
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F ' INTN BITN FLTN MONEYN DATETIMN
                B()
                Dim n = B()
                If n = 0 Then Return DBNull.Value
                Dim a = Bytes(n)
                Select Case t
                    Case &H26
                        Return If(n = 1, CLng(a(0)), If(n = 2, CLng(BitConverter.ToInt16(a, 0)), If(n = 4, CLng(BitConverter.ToInt32(a, 0)), BitConverter.ToInt64(a, 0))))
                    Case &H68
                        Return a(0) <> 0
                    Case &H6D
                        Return If(n = 4, CDbl(BitConverter.ToSingle(a, 0)), BitConverter.ToDouble(a, 0))
                    Case &H6E
                        Return If(n = 4, BitConverter.ToInt32(a, 0), (CLng(BitConverter.ToInt32(a, 0)) << 32) Or BitConverter.ToUInt32(a, 4)) / 10000D
                    Case Else
                        If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(a, 0)).AddMinutes(BitConverter.ToUInt16(a, 2))
                        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(a, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(a, 4) * 10 / 3.0))
                End Select
            Case &H6A, &H6C ' DECIMALN NUMERICN
                B() : B()
                Dim scale = B(), n = B()
                If n = 0 Then Return DBNull.Value
                Dim sign = B(), m(15) As Byte
                Array.Copy(Bytes(n - 1), m, n - 1)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), sign = 0, CByte(scale))
            Case &H28, &H29, &H2A, &H2B ' DATEN TIMEN DATETIME2N DATETIMEOFFSETN
                Dim scale = If(t = &H28, 0, B()), n = B()
                If n = 0 Then Return DBNull.Value
                Dim a = Bytes(n), tb = If(t = &H28, 0, If(t = &H2B, n - 5, If(t = &H29, n, n - 3)))
                Dim ticks As Long = 0, days As Integer = 0
                For i = tb - 1 To 0 Step -1
                    ticks = ticks * 256 + a(i)
                Next
                If t <> &H29 Then days = a(tb) Or (CInt(a(tb + 1)) << 8) Or (CInt(a(tb + 2)) << 16)
                Return New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks * CLng(10 ^ (7 - scale)))
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD ' (N)VARCHAR (N)CHAR VARBINARY BINARY
                Dim max = U16()
                Dim coll = If(t = &HA5 OrElse t = &HAD, Nothing, Bytes(5))
                Dim a As Byte()
                If max = &HFFFF Then
                    a = Plp()
                Else
                    Dim n = U16()
                    a = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                If a Is Nothing Then Return DBNull.Value
                If coll Is Nothing Then Return a
                Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(a), CodePage(coll).GetString(a))
            Case &H63, &H23, &H22 ' NTEXT TEXT IMAGE
                I32()
                Dim coll = If(t = &H22, Nothing, Bytes(5))
                Dim n = I32()
                If n = -1 Then Return DBNull.Value
                Dim a = Bytes(n)
                If coll Is Nothing Then Return a
                Return If(t = &H63, Encoding.Unicode.GetString(a), CodePage(coll).GetString(a))
            Case Else
                ' Types outside these cases, such as uniqueidentifier or table-valued parameters,
                ' throw in this stub, while SQL Server accepts them.
                Throw New NotSupportedException("Parameter type 0x" & Hex(t) & " is not supported.")
        End Select
    End Function

    Private Function Plp() As Byte()
        If BitConverter.ToInt64(D, P) = -1 Then
            P += 8
            Return Nothing
        End If
        P += 8
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(D, P, n)
            P += n
        Loop
        Return ms.ToArray()
    End Function

    ''' <summary>The code page of a collation's locale, for varchar values.</summary>
    Public Shared Function CodePage(coll As Byte()) As Encoding
        Try
            Return Encoding.GetEncoding(New CultureInfo(coll(0) Or (CInt(coll(1)) << 8) Or ((coll(2) And &HF) << 16)).TextInfo.ANSICodePage)
        Catch ex As Exception
            Return Encoding.GetEncoding(1252)
        End Try
    End Function
End Class

''' <summary>Builds one reply message and sends it in packets of the agreed size.</summary>
Public Class TdsWriter
    ' Thai_CI_AS: Thai text in varchar parameters arrives in code page 874.
    Public Shared ReadOnly Collation As Byte() = {&H1E, &H4, &HD0, 0, 0}
    Public Buf As New MemoryStream

    Public Sub B(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub

    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub

    Public Sub I32(v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub

    Public Sub I64(v As Long)
        Raw(BitConverter.GetBytes(v))
    End Sub

    Public Sub Raw(a As Byte())
        Buf.Write(a, 0, a.Length)
    End Sub

    Public Sub BVar(s As String)
        B(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        B(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    ''' <summary>ENVCHANGE; new and old values come already length-prefixed.</summary>
    Public Sub EnvChange(type As Integer, newV As Byte(), oldV As Byte())
        B(&HE3) : U16(1 + newV.Length + oldV.Length) : B(type) : Raw(newV) : Raw(oldV)
    End Sub

    Public Shared Function BVarBytes(s As String) As Byte()
        Dim a = Encoding.Unicode.GetBytes(s), r(a.Length) As Byte
        r(0) = CByte(s.Length)
        a.CopyTo(r, 1)
        Return r
    End Function

    Public Sub [Error](msg As String, proc As String)
        msg = Regex.Replace(msg, "^SQLite error\s*", "")
        B(&HAA) : U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + 1 + proc.Length * 2 + 4)
        I32(50000) : B(1) : B(16)
        U16(msg.Length) : Raw(Encoding.Unicode.GetBytes(msg))
        BVar("") : BVar(proc) : I32(1)
    End Sub

    ' Column kinds: 0 nvarchar, 1 int, 2 bigint, 3 float, 4 decimal, 5 datetime.
    Public Shared Function KindOf(v As Object) As Integer
        If TypeOf v Is String Then Return 0
        If TypeOf v Is DateTime Then Return 5
        If TypeOf v Is Decimal Then Return 4
        If TypeOf v Is Double OrElse TypeOf v Is Single Then Return 3
        If TypeOf v Is Boolean OrElse TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer Then Return 1
        If TypeOf v Is Long Then Return If(CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue, 1, 2)
        Return 0
    End Function

    ''' <summary>The kind that holds every value of a column: text beats numbers, float beats
    ''' decimal beats bigint beats int.</summary>
    Public Shared Function Widen(a As Integer, b As Integer) As Integer
        If a < 0 Then Return b
        If a = b Then Return a
        If a = 0 OrElse b = 0 OrElse a = 5 OrElse b = 5 Then Return 0
        Return Math.Max(a, b)
    End Function

    Public Sub TypeInfo(kind As Integer, scale As Integer, big As Boolean)
        Select Case kind
            Case 0 : B(&HE7) : U16(If(big, &HFFFF, 8000)) : Raw(Collation)
            Case 1, 2 : B(&H26) : B(If(kind = 1, 4, 8))
            Case 3 : B(&H6D) : B(8)
            ' Decimal columns are always described as precision 38 with the scale passed in,
            ' rather than the precision the column was declared with, which is what SQL Server
            ' sends.
            Case 4 : B(&H6A) : B(17) : B(38) : B(scale)
            Case Else : B(&H6F) : B(8)
        End Select
    End Sub

    Public Sub Value(kind As Integer, scale As Integer, big As Boolean, v As Object)
        Dim isNull = v Is Nothing OrElse IsDBNull(v)
        Select Case kind
            Case 0
                If isNull Then
                    If big Then I64(-1) Else U16(&HFFFF)
                    Return
                End If
                Dim a = Encoding.Unicode.GetBytes(If(TypeOf v Is DateTime, CDate(v).ToString("yyyy-MM-dd HH:mm:ss"), Convert.ToString(v, CultureInfo.InvariantCulture)))
                If big Then
                    I64(a.Length)
                    If a.Length > 0 Then I32(a.Length) : Raw(a)
                    I32(0)
                Else
                    U16(a.Length) : Raw(a)
                End If
            Case Else
                If isNull Then
                    B(0)
                ElseIf kind = 1 Then
                    B(4) : I32(Convert.ToInt32(v))
                ElseIf kind = 2 Then
                    B(8) : I64(Convert.ToInt64(v))
                ElseIf kind = 3 Then
                    B(8) : Raw(BitConverter.GetBytes(Convert.ToDouble(v)))
                ElseIf kind = 4 Then
                    Dim d = Convert.ToDecimal(v)
                    Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d) * CDec(10 ^ scale)))
                    B(17) : B(If(d < 0, 0, 1)) : I32(bits(0)) : I32(bits(1)) : I32(bits(2)) : I32(0)
                Else
                    Dim t = CDate(v)
                    B(8) : I32((t.Date - New DateTime(1900, 1, 1)).Days) : I32(CInt(Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3)))
                End If
        End Select
    End Sub

    ''' <summary>Sends the message built so far and empties the buffer.</summary>
    Public Sub Send(s As Stream, size As Integer)
        Dim data = Buf.ToArray(), pos = 0, id = 1
        Buf.SetLength(0)
        Do
            Dim n = Math.Min(size - 8, data.Length - pos)
            Dim pk(n + 7) As Byte
            pk(0) = 4 : pk(1) = CByte(If(pos + n >= data.Length, 1, 0))
            ' Bytes 4 and 5, which hold the session id in SQL Server's packet header, stay zero in
            ' this stub.
            pk(2) = CByte((n + 8) >> 8) : pk(3) = CByte((n + 8) And &HFF) : pk(6) = CByte(id And &HFF)
            Array.Copy(data, pos, pk, 8, n)
            s.Write(pk, 0, pk.Length)
            pos += n : id += 1
        Loop While pos < data.Length
        s.Flush()
    End Sub

    ''' <summary>Reads packets up to end of message; Nothing when the client has gone.</summary>
    Public Shared Function ReadMessage(s As Stream, ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte, first = True
        Do
            If Not Fill(s, h) Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim body(((CInt(h(2)) << 8) Or h(3)) - 9) As Byte
            If Not Fill(s, body) Then Return Nothing
            ms.Write(body, 0, body.Length)
        Loop Until (h(1) And 1) <> 0
        Return ms.ToArray()
    End Function

    Private Shared Function Fill(s As Stream, a As Byte()) As Boolean
        Dim got = 0
        While got < a.Length
            Dim n = s.Read(a, got, a.Length - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function
End Class
