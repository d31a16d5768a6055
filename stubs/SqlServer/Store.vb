' Stand-in for SQL Server: catalogs as SQLite files, the T-SQL to SQLite rewriting, and stored
' procedures kept as their source in each catalog's TDS_PROCEDURE table.
Public Module Store
    Public DataFolder As String = "data"
    Private ReadOnly InitLock As New Object
    Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

    Public Function CatalogFile(catalog As String) As String
        Return Path.Combine(DataFolder, Regex.Replace(catalog, "[^\w.-]", "_") & ".db")
    End Function

    ''' <summary>Opens a catalog; a new one gets db/VallaRia.sql and cs_tables.sql.</summary>
    Public Function OpenCatalog(catalog As String) As SqliteConnection
        Dim conn As New SqliteConnection("Data Source=" & CatalogFile(catalog) & ";Version=3")
        conn.Open()
        SyncLock InitLock
            If Scalar(conn, "SELECT COUNT(*) FROM sqlite_master WHERE name = 'TDS_PROCEDURE'") = 0 Then
                Exec(conn, "BEGIN")
                Try
                    Exec(conn, "CREATE TABLE TDS_PROCEDURE (NAME TEXT PRIMARY KEY COLLATE NOCASE, SRC TEXT)")
                    For Each f In {"VallaRia.sql", "cs_tables.sql"}
                        Dim text = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f))
                        For Each batch In Regex.Split(text, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                            batch = Regex.Replace(batch, "--[^\r\n]*", "").Trim()
                            If batch = "" Then Continue For
                            If Not SaveProcedure(conn, batch) Then Exec(conn, Translate(batch, catalog, New List(Of String), New List(Of String)))
                        Next
                    Next
                    Exec(conn, "COMMIT")
                Catch
                    Exec(conn, "ROLLBACK")
                    Throw
                End Try
            End If
        End SyncLock
        Return conn
    End Function

    Public Sub Exec(conn As SqliteConnection, sql As String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Scalar(conn As SqliteConnection, sql As String) As Long
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            Return CLng(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>Stores a CREATE PROCEDURE batch; False for any other batch.</summary>
    Public Function SaveProcedure(conn As SqliteConnection, batch As String) As Boolean
        Dim m = Regex.Match(batch, "^CREATE\s+PROC(?:EDURE)?\s+(?:\[?dbo\]?\.)?\[?(\w+)\]?", Opts)
        If Not m.Success Then Return False
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "INSERT OR REPLACE INTO TDS_PROCEDURE (NAME, SRC) VALUES (@N, @S)"
            cmd.Parameters.Add(New SqliteParameter("@N", m.Groups(1).Value))
            cmd.Parameters.Add(New SqliteParameter("@S", batch))
            cmd.ExecuteNonQuery()
        End Using
        Return True
    End Function

    ''' <summary>A stored procedure: its parameters as {name, type, "OUT" or "", default} and its
    ''' statements.</summary>
    Public Class Procedure
        Public Name As String
        Public Params As New List(Of String())
        Public Body As New List(Of String)
    End Class

    Public Function LoadProcedure(conn As SqliteConnection, name As String) As Procedure
        Dim src As Object
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT SRC FROM TDS_PROCEDURE WHERE NAME = @N"
            cmd.Parameters.Add(New SqliteParameter("@N", name))
            src = cmd.ExecuteScalar()
        End Using
        If src Is Nothing OrElse IsDBNull(src) Then Throw New Exception("Could not find stored procedure '" & name & "'.")
        Dim m = Regex.Match(CStr(src), "^CREATE\s+PROC(?:EDURE)?\s+(?:\[?dbo\]?\.)?\[?(\w+)\]?(.*?)\bAS\b(.*)$", Opts)
        Dim p As New Procedure With {.Name = m.Groups(1).Value}
        Dim decl = m.Groups(2).Value.Trim()
        If decl.StartsWith("(") Then decl = decl.Substring(1, decl.Length - 2)
        For Each d In SplitTop(decl, ","c)
            Dim pm = Regex.Match(d.Trim(), "^(@\w+)\s+(\w+(?:\s*\([^)]*\))?)\s*(?:=\s*(\S+?))?\s*(OUT|OUTPUT)?$", Opts)
            If pm.Success Then p.Params.Add({pm.Groups(1).Value, pm.Groups(2).Value, If(pm.Groups(4).Success, "OUT", ""), pm.Groups(3).Value})
        Next
        Dim body = m.Groups(3).Value.Trim()
        Dim be = Regex.Match(body, "^BEGIN\b(.*)\bEND$", Opts)
        If be.Success Then body = be.Groups(1).Value
        For Each s In SplitTop(body, ";"c)
            If s.Trim() <> "" Then p.Body.Add(s.Trim())
        Next
        Return p
    End Function

    ''' <summary>Splits at a separator outside parentheses and quotes.</summary>
    Public Function SplitTop(s As String, sep As Char) As List(Of String)
        Dim r As New List(Of String), depth = 0, quoted = False, start = 0
        For i = 0 To s.Length - 1
            Dim c = s(i)
            If c = "'"c Then quoted = Not quoted
            If quoted Then Continue For
            If c = "("c Then depth += 1
            If c = ")"c Then depth -= 1
            If c = sep AndAlso depth = 0 Then
                r.Add(s.Substring(start, i - start))
                start = i + 1
            End If
        Next
        r.Add(s.Substring(start))
        Return r
    End Function

    ''' <summary>
    ''' Rewrites T-SQL into SQLite: TOP n, CONVERT, ISNULL, GETDATE(), + on strings,
    ''' server.catalog.dbo.table names (their catalogs are added to cats) and dbo. prefixes.
    ''' Parameter names come out upper-cased and are added to names.
    ''' </summary>
    Public Function Translate(sql As String, current As String, cats As List(Of String), names As List(Of String)) As String
        Dim lits As New List(Of String)
        Dim s = Regex.Replace(sql, "(?<!\w)N'(?:[^']|'')*'|'(?:[^']|'')*'",
                              Function(m)
                                  lits.Add(If(m.Value.StartsWith("N"), m.Value.Substring(1), m.Value))
                                  Return ChrW(1) & (lits.Count - 1) & ChrW(1)
                              End Function)
        s = Regex.Replace(s, "@\w+", Function(m)
                                         Dim n = m.Value.ToUpperInvariant()
                                         If Not names.Contains(n) Then names.Add(n)
                                         Return n
                                     End Function)
        Dim top = Regex.Match(s, "\bTOP\s*\(?\s*(\d+)\s*\)?", Opts)
        ' Only the first TOP is rewritten, and its LIMIT goes at the very end of the text, so a
        ' TOP inside a subquery ends up limiting the outer statement, where SQL Server limits only
        ' that subquery.
        If top.Success Then s = s.Remove(top.Index, top.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(1).Value
        s = Regex.Replace(s, "\bISNULL\s*\(", "IFNULL(", Opts)
        s = Regex.Replace(s, "\bGETDATE\s*\(\s*\)", "datetime('now', 'localtime')", Opts)
        ' Here + becomes || only when a string literal stands on one side of it. SQL Server
        ' concatenates whenever both operands are strings, but in this stub + between two string
        ' columns or variables stays SQLite's numeric addition.
        s = Regex.Replace(s, "(?<=\x01\d+\x01\s*)\+|\+(?=\s*\x01)", "||")
        s = Regex.Replace(s, "(?:\[?\w+\]?\.)?\[?(\w+)\]?\.\[?dbo\]?\.\[?(\w+)\]?",
                          Function(m)
                              Dim cat = m.Groups(1).Value
                              If String.Equals(cat, current, StringComparison.OrdinalIgnoreCase) Then Return m.Groups(2).Value
                              If Not cats.Contains(cat) Then cats.Add(cat)
                              Return """" & cat & """." & m.Groups(2).Value
                          End Function, Opts)
        s = Regex.Replace(s, "\[?\bdbo\]?\.", "", Opts)
        s = ConvertCalls(s)
        Return Regex.Replace(s, "\x01(\d+)\x01", Function(m) lits(CInt(m.Groups(1).Value)))
    End Function

    ''' <summary>CONVERT(type, x, style) to strftime for the date styles, CONVERT(type, x) to CAST.</summary>
    Private Function ConvertCalls(s As String) As String
        Dim m = Regex.Match(s, "\bCONVERT\s*\(", Opts)
        While m.Success
            Dim i = m.Index + m.Length, depth = 0
            While depth > 0 OrElse s(i) <> ")"c
                If s(i) = "("c Then depth += 1
                If s(i) = ")"c Then depth -= 1
                i += 1
            End While
            Dim args = SplitTop(s.Substring(m.Index + m.Length, i - m.Index - m.Length), ","c)
            Dim typ = args(0).Trim(), rep As String
            Dim len = Regex.Match(typ, "^N?(?:VAR)?CHAR\s*\(\s*(\d+)\s*\)$", Opts)
            If args.Count > 2 AndAlso len.Success Then
                Dim fmt As String
                Select Case args(2).Trim()
                    Case "103" : fmt = "%d/%m/%Y"
                    Case "108" : fmt = "%H:%M:%S"
                    Case "112" : fmt = "%Y%m%d"
                    Case "20", "120" : fmt = "%Y-%m-%d %H:%M:%S"
                    ' Only styles 103, 108, 112, 20 and 120 are handled, and any other style
                    ' throws, while SQL Server accepts many more CONVERT styles.
                    Case Else : Throw New Exception("CONVERT style " & args(2).Trim() & " is not supported.")
                End Select
                rep = "substr(strftime('" & fmt & "', " & args(1).Trim() & "), 1, " & len.Groups(1).Value & ")"
            Else
                ' SQLite's CAST ignores the length in a CHAR(n) type, so the value is not cut to n
                ' characters the way SQL Server cuts it.
                rep = "CAST(" & args(1).Trim() & " AS " & typ & ")"
            End If
            s = s.Substring(0, m.Index) & rep & s.Substring(i + 1)
            m = Regex.Match(s, "\bCONVERT\s*\(", Opts)
        End While
        Return s
    End Function

    ''' <summary>A value as a procedure parameter of the declared T-SQL type holds it.</summary>
    Public Function Coerce(v As Object, typ As String) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Dim t = typ.ToUpperInvariant()
        Try
            If t.Contains("CHAR") OrElse t.Contains("TEXT") Then
                If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss")
                Return Convert.ToString(v, CultureInfo.InvariantCulture)
            ElseIf t.Contains("DATE") Then
                Return If(TypeOf v Is DateTime, v, DateTime.Parse(CStr(v), CultureInfo.InvariantCulture))
            End If
            Dim d = If(TypeOf v Is String, Decimal.Parse(CStr(v), NumberStyles.Number Or NumberStyles.AllowExponent, CultureInfo.InvariantCulture), Convert.ToDecimal(v))
            If t.Contains("INT") OrElse t = "BIT" Then Return CLng(Decimal.Truncate(d))
            ' DECIMAL(p, s) and NUMERIC(p, s) round to their scale, which is 0 when not given.
            Dim sc = Regex.Match(t, "^(?:DEC|NUM)\w*\s*(?:\(\s*\d+\s*(?:,\s*(\d+)\s*)?\))?$")
            If sc.Success Then Return Math.Round(d, If(sc.Groups(1).Success, CInt(sc.Groups(1).Value), 0), MidpointRounding.AwayFromZero)
            Return d
        Catch ex As Exception
            Throw New Exception("Error converting data type " & If(TypeOf v Is String, "nvarchar", v.GetType().Name.ToLowerInvariant()) & " to " & typ.ToLowerInvariant() & ".")
        End Try
    End Function

    ''' <summary>A value as SQLite keeps it: datetimes as 'yyyy-MM-dd HH:mm:ss' text.</summary>
    Public Function ToSqlite(v As Object) As Object
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss")
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        Return v
    End Function
End Module
