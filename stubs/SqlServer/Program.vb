' Stand-in for SQL Server: listens on 127.0.0.1 (port 1433 unless the first argument says
' another; data folder ./data unless the second does) and serves each client connection on its
' own thread with its own SQLite connection to the catalog named at login.
Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 1433)
        If args.Length > 1 Then Store.DataFolder = args(1)
        Directory.CreateDirectory(Store.DataFolder)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & port & ", data in " & Path.GetFullPath(Store.DataFolder))
        Do
            Dim s As New Session(listener.AcceptTcpClient())
            Dim t As New Thread(AddressOf s.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Sub
End Module

Public Class Session
    Private ReadOnly Client As TcpClient
    Private Net As Stream
    Private PacketSize As Integer = 4096
    Private Catalog As String = "master"
    Private Conn As SqliteConnection
    Private InTx As Boolean
    Private TxId As Long
    Private ReadOnly Attached As New List(Of String)
    Private ReadOnly W As New TdsWriter

    Public Sub New(c As TcpClient)
        Client = c
    End Sub

    Public Sub Run()
        Try
            Net = Client.GetStream()
            Dim type, status As Integer
            Do
                Dim msg = TdsWriter.ReadMessage(Net, type, status)
                If msg Is Nothing Then Exit Do
                ' A pooled connection taken again asks for a reset: what it left open is rolled back.
                If (status And &H8) <> 0 Then
                    ' Only an open transaction is rolled back here. The chosen catalog, the
                    ' attached catalogs and the rest of the session stay as they were, whereas SQL
                    ' Server's reset also returns the session to its login state.
                    If InTx Then Rollback()
                    W.EnvChange(18, {0}, {0})
                End If
                Dim r As New TdsReader(msg)
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(r)
                    Case 1
                        r.SkipHeaders()
                        Batch(r.Str((msg.Length - r.P) \ 2), New Dictionary(Of String, Object), &HFD, "")
                        W.Done(&HFD, 0, 0, 0)
                    Case 3 : Rpc(r)
                    Case 14 : Transaction(r)
                    ' An attention is answered at once with a done that carries the attention
                    ' flag. Each request is read only after the previous one has finished, so
                    ' nothing is cancelled, unlike SQL Server, which stops the running request.
                    Case 6 : W.Done(&HFD, &H20, 0, 0)
                End Select
                W.Send(Net, PacketSize)
            Loop
        Catch ex As Exception
            Console.WriteLine("Connection ended: " & ex.Message)
        Finally
            If Conn IsNot Nothing Then Conn.Dispose()
            Client.Close()
        End Try
    End Sub

    Private Sub PreLogin()
        ' VERSION, ENCRYPTION = NOT_SUP, INSTOPT, MARS; offsets and lengths big-endian.
        W.Raw({0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
               12, 0, 7, &HD0, 0, 0, 2, 0, 0})
    End Sub

    ''' <summary>
    ''' The user name and password in the login record are never read or checked, so any login
    ''' succeeds once the catalog opens, unlike SQL Server, which rejects unknown logins.
    ''' </summary>
    Private Sub Login(r As TdsReader)
        PacketSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(r.D, 8)))
        r.P = BitConverter.ToUInt16(r.D, 68)
        Dim db = r.Str(BitConverter.ToUInt16(r.D, 70))
        If db <> "" Then Catalog = db
        Try
            Conn = OpenCatalog(Catalog)
        Catch ex As Exception
            W.Error("Cannot open database """ & Catalog & """ requested by the login. " & ex.Message, "")
            W.Done(&HFD, 2, 0, 0)
            Return
        End Try
        W.EnvChange(1, TdsWriter.BVarBytes(Catalog), TdsWriter.BVarBytes("master"))
        W.EnvChange(7, {5, TdsWriter.Collation(0), TdsWriter.Collation(1), TdsWriter.Collation(2), 0, 0}, {0})
        Dim prog = Encoding.Unicode.GetBytes("Microsoft SQL Server")
        W.B(&HAD) : W.U16(1 + 4 + 1 + prog.Length + 4)
        W.B(1) : W.Raw({&H74, 0, 0, 4}) : W.B(prog.Length \ 2) : W.Raw(prog) : W.Raw({12, 0, 7, &HD0})
        W.EnvChange(4, TdsWriter.BVarBytes(CStr(PacketSize)), TdsWriter.BVarBytes(CStr(PacketSize)))
        W.Done(&HFD, 0, 0, 0)
    End Sub

    Private Sub Transaction(r As TdsReader)
        r.SkipHeaders()
        Dim id = BitConverter.GetBytes(TxId + 1)
        Try
            Select Case r.U16()
                Case 5 ' begin
                    If InTx Then Throw New Exception("A transaction is already open on this connection.")
                    Exec(Conn, "BEGIN")
                    InTx = True : TxId += 1
                    W.EnvChange(8, {8, id(0), id(1), id(2), id(3), id(4), id(5), id(6), id(7)}, {0})
                Case 7 ' commit
                    If InTx Then Exec(Conn, "COMMIT")
                    InTx = False
                    id = BitConverter.GetBytes(TxId)
                    W.EnvChange(9, {0}, {8, id(0), id(1), id(2), id(3), id(4), id(5), id(6), id(7)})
                Case 8 ' rollback
                    Rollback()
                    id = BitConverter.GetBytes(TxId)
                    W.EnvChange(10, {0}, {8, id(0), id(1), id(2), id(3), id(4), id(5), id(6), id(7)})
            End Select
            W.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            W.Error(ex.Message, "")
            W.Done(&HFD, 2, 0, 0)
        End Try
    End Sub

    Private Sub Rollback()
        If InTx Then Exec(Conn, "ROLLBACK")
        InTx = False
    End Sub

    ''' <summary>RPC: sp_executesql or a stored procedure by name, with output parameters
    ''' returned as RETURNVALUE tokens.</summary>
    Private Sub Rpc(r As TdsReader)
        r.SkipHeaders()
        Do While r.P < r.D.Length
            Dim n = r.U16(), name As String
            If n = &HFFFF Then
                name = If(r.U16() = 10, "sp_executesql", "?")
            Else
                name = r.Str(n).Trim("["c, "]"c)
            End If
            name = Regex.Replace(name, "^\[?dbo\]?\.\[?", "", RegexOptions.IgnoreCase).TrimEnd("]"c)
            r.U16()
            Dim names As New List(Of String), outs As New List(Of Boolean), vals As New List(Of Object)
            While r.P < r.D.Length AndAlso r.D(r.P) < &H80
                names.Add(r.Str(r.B()))
                outs.Add((r.B() And 1) <> 0)
                vals.Add(r.Value())
            End While
            Dim vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            Try
                If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                    ' Values are bound as they arrive, and the parameter declarations in the
                    ' second argument are skipped, whereas SQL Server converts each value to its
                    ' declared type.
                    For i = 2 To names.Count - 1
                        vars(names(i)) = vals(i)
                    Next
                    Batch(CStr(vals(0)), vars, &HFF, name)
                Else
                    RunProcedure(name, names, vals, vars)
                End If
                W.B(&H79) : W.I32(0)
                For i = 0 To names.Count - 1
                    If Not outs(i) Then Continue For
                    Dim v = If(vars.ContainsKey(names(i)), vars(names(i)), DBNull.Value)
                    Dim kind = If(IsDBNull(v), 0, TdsWriter.KindOf(v))
                    Dim scale = If(kind = 4, Decimal.GetBits(CDec(v))(3) >> 16 And &HFF, 0)
                    W.B(&HAC) : W.U16(i) : W.BVar(names(i)) : W.B(1) : W.I32(0) : W.U16(1)
                    W.TypeInfo(kind, scale, False) : W.Value(kind, scale, False, v)
                Next
                W.Done(&HFE, 0, 0, 0)
            Catch ex As Exception
                W.Error(ex.Message, name)
                W.Done(&HFE, 2, 0, 0)
            End Try
            If r.P < r.D.Length Then r.P += 1
        Loop
    End Sub

    Private Sub RunProcedure(name As String, names As List(Of String), vals As List(Of Object), vars As Dictionary(Of String, Object))
        Dim p = LoadProcedure(Conn, name)
        Dim types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each d In p.Params
            types(d(0)) = d(1)
            vars(d(0)) = If(d(3) = "" OrElse d(3).ToUpperInvariant() = "NULL", DBNull.Value, Coerce(d(3).Trim("'"c), d(1)))
        Next
        For i = 0 To names.Count - 1
            Dim key = If(names(i) = "" AndAlso i < p.Params.Count, p.Params(i)(0), names(i))
            If Not types.ContainsKey(key) Then Throw New Exception(key & " is not a parameter for procedure " & p.Name & ".")
            vars(key) = Coerce(vals(i), types(key))
        Next
        ' The procedure's work is undone as a whole when one of its statements fails.
        Exec(Conn, "SAVEPOINT proc")
        Try
            For Each st In p.Body
                Dim m = Regex.Match(st, "^(?:SET|DECLARE)\s+(@\w+)(?:\s+(\w+(?:\s*\([^)]*\))?))?\s*(?:=\s*(.*))?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If m.Success Then
                    If m.Groups(2).Success Then types(m.Groups(1).Value) = m.Groups(2).Value
                    Dim v As Object = DBNull.Value
                    If m.Groups(3).Success Then v = ScalarOf("SELECT " & m.Groups(3).Value, vars)
                    vars(m.Groups(1).Value) = If(types.ContainsKey(m.Groups(1).Value), Coerce(v, types(m.Groups(1).Value)), v)
                ElseIf Not Regex.IsMatch(st, "^SET\s+NOCOUNT\b", RegexOptions.IgnoreCase) Then
                    Batch(st, vars, &HFF, name)
                End If
            Next
            Exec(Conn, "RELEASE proc")
        Catch
            Exec(Conn, "ROLLBACK TO proc")
            Exec(Conn, "RELEASE proc")
            Throw
        End Try
    End Sub

    Private Function Command(sql As String, vars As Dictionary(Of String, Object)) As SqliteCommand
        Dim cats As New List(Of String), names As New List(Of String)
        Dim cmd = Conn.CreateCommand()
        cmd.CommandText = Translate(sql, Catalog, cats, names)
        For Each c In cats
            If Attached.Contains(c.ToUpperInvariant()) Then Continue For
            OpenCatalog(c).Dispose()
            Exec(Conn, "ATTACH DATABASE '" & CatalogFile(c).Replace("'", "''") & "' AS """ & c & """")
            Attached.Add(c.ToUpperInvariant())
        Next
        For Each n In names
            If Not vars.ContainsKey(n) Then Throw New Exception("Must declare the scalar variable """ & n & """.")
            cmd.Parameters.Add(New SqliteParameter(n, ToSqlite(vars(n))))
        Next
        Return cmd
    End Function

    Private Function ScalarOf(sql As String, vars As Dictionary(Of String, Object)) As Object
        Using cmd = Command(sql, vars)
            Dim v = cmd.ExecuteScalar()
            Return If(v Is Nothing, DBNull.Value, v)
        End Using
    End Function

    ''' <summary>Runs T-SQL text: a CREATE PROCEDURE is stored, anything else is translated and
    ''' its result sets and row counts are written, each closed by a done token.</summary>
    Private Sub Batch(sql As String, vars As Dictionary(Of String, Object), doneToken As Integer, proc As String)
        Try
            If SaveProcedure(Conn, sql.Trim()) Then
                W.Done(doneToken, 1, 0, 0)
                Return
            End If
            Using cmd = Command(sql, vars), rd = cmd.ExecuteReader()
                Dim results = False
                Do
                    If rd.FieldCount > 0 Then
                        results = True
                        W.Done(doneToken, &H11, &HC1, Rows(rd))
                    End If
                Loop While rd.NextResult()
                If Not results Then
                    Dim k = Regex.Match(sql, "^\s*(INSERT|UPDATE|DELETE)\b", RegexOptions.IgnoreCase)
                    Dim code = If(Not k.Success, 0, Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, k.Groups(1).Value.ToUpperInvariant()) + &HC3)
                    W.Done(doneToken, If(k.Success, &H11, 1), code, If(k.Success, rd.RecordsAffected, 0))
                End If
            End Using
        Catch ex As Exception When doneToken = &HFD
            W.Error(ex.Message, proc)
            W.Done(doneToken, 3, 0, 0)
        End Try
    End Sub

    ''' <summary>Writes one result set; each column's type is the one that holds all its values.</summary>
    Private Function Rows(rd As SqliteDataReader) As Long
        Dim n = rd.FieldCount, data As New List(Of Object())
        While rd.Read()
            Dim a(n - 1) As Object
            For i = 0 To n - 1
                a(i) = rd.GetValue(i)
            Next
            data.Add(a)
        End While
        Dim kinds(n - 1), scales(n - 1) As Integer, big(n - 1) As Boolean
        W.B(&H81) : W.U16(n)
        For i = 0 To n - 1
            kinds(i) = -1
            For Each a In data
                If IsDBNull(a(i)) Then Continue For
                kinds(i) = TdsWriter.Widen(kinds(i), TdsWriter.KindOf(a(i)))
                If TypeOf a(i) Is Decimal Then scales(i) = Math.Max(scales(i), Decimal.GetBits(CDec(a(i)))(3) >> 16 And &HFF)
                If TypeOf a(i) Is String AndAlso CStr(a(i)).Length > 4000 Then big(i) = True
            Next
            If kinds(i) < 0 Then
                Dim t = rd.GetFieldType(i)
                kinds(i) = If(t Is GetType(DateTime), 5, If(t Is GetType(Decimal), 4, If(t Is GetType(Double), 3, If(t Is GetType(Long) OrElse t Is GetType(Integer), 1, 0))))
            End If
            W.I32(0) : W.U16(1)
            W.TypeInfo(kinds(i), scales(i), big(i))
            W.BVar(rd.GetName(i))
        Next
        For Each a In data
            W.B(&HD1)
            For i = 0 To n - 1
                W.Value(kinds(i), scales(i), big(i), a(i))
            Next
        Next
        Return data.Count
    End Function
End Class
