' Stands in for SQL Server LocalDB: keeps master's catalog of databases and runs the program's
' T-SQL on SQLite, one file per database at its .mdf path. Only the constructs the program sends
' are translated. Datetimes are stored as text 'yyyy-MM-dd HH:mm:ss.fff', so they compare and sort.

Public Class SqlError
    Inherits Exception
    Public Number As Integer, Cls As Byte
    Public Sub New(number As Integer, message As String, Optional cls As Byte = 16)
        MyBase.New(message)
        Me.Number = number : Me.Cls = cls
    End Sub
End Class

Public Class DbEntry
    Public Id As Integer, Name, Mdf, Ldf As String, Online As Boolean = True
End Class

Public Class Result
    Public Names, Types As String(), Rows As List(Of Object()), Count As Long = -1, Cmd As Integer
End Class

Public Class Session
    Public Db As String = "master", Prm As Dictionary(Of String, Object), Out As List(Of Result)
    Private _conn As SqliteConnection
    Public ReadOnly Property Conn As SqliteConnection
        Get
            If _conn Is Nothing Then _conn = OpenDb(Me)
            Return _conn
        End Get
    End Property
    Public Sub Close()
        If _conn IsNot Nothing Then _conn.Dispose()
        _conn = Nothing
    End Sub
End Class

Public Class Col
    Public Name, Type, Def, Refs As String, NotNull, PK, Ident, Uniq As Boolean, Seed As Long = 1
End Class

Public Module Engine
    Public Folder As String, Gate As New Object, Sessions As New List(Of Session), Dbs As New List(Of DbEntry)
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Public Const DtFmt = "yyyy-MM-dd HH:mm:ss.fff"
    ReadOnly TokRx As New Regex("N?'(?:[^']|'')*'|\[(?:[^\]]|\]\])*\]|""(?:[^""]|"""")*""|--[^\n]*|/\*[\s\S]*?\*/|(?:\d+(?:\.\d+)?|\.\d+)(?:[eE][-+]?\d+)?|[@#]*[A-Za-z_][\w@#$]*|<=|>=|<>|!=|\|\||\S")
    ReadOnly DateRx As New Regex("^'(\d{4})(\d\d)(\d\d) (\d\d?):(\d\d)(?::(\d\d))?'$")
    ReadOnly Starters As New HashSet(Of String) From {"SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "IF", "BACKUP", "RESTORE"}
    ReadOnly Parts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"yyyy", "y"}, {"yy", "y"}, {"year", "y"}, {"m", "M"}, {"mm", "M"}, {"month", "M"}, {"d", "d"}, {"dd", "d"}, {"day", "d"},
        {"hh", "h"}, {"hour", "h"}, {"mi", "n"}, {"n", "n"}, {"minute", "n"}, {"ss", "s"}, {"s", "s"}, {"second", "s"}}

    Public Function Win1252() As Encoding
        Return Encoding.GetEncoding(1252)
    End Function

#Region "master: catalog, login, database statements"
    Function CatFile() As String
        Return Path.Combine(Folder, "catalog.txt")
    End Function

    Public Sub LoadCatalog()
        If Not File.Exists(CatFile()) Then Return
        For Each l In File.ReadAllLines(CatFile())
            Dim f = l.Split(ControlChars.Tab)
            If f.Length = 5 Then Dbs.Add(New DbEntry With {.Id = CInt(f(0)), .Name = f(1), .Mdf = f(2), .Ldf = f(3), .Online = f(4) = "ONLINE"})
        Next
    End Sub

    Sub SaveCatalog()
        File.WriteAllLines(CatFile(), Dbs.Select(Function(e) String.Join(vbTab, e.Id, e.Name, e.Mdf, e.Ldf, If(e.Online, "ONLINE", "OFFLINE"))))
    End Sub

    Function FindDb(name As String) As DbEntry
        Return Dbs.FirstOrDefault(Function(e) String.Equals(e.Name, name, StringComparison.OrdinalIgnoreCase))
    End Function

    Function IsMaster(name As String) As Boolean
        Return String.Equals(name, "master", StringComparison.OrdinalIgnoreCase)
    End Function

    Function NewDb(name As String, mdf As String, ldf As String) As DbEntry
        Dim e As New DbEntry With {.Id = Dbs.Select(Function(x) x.Id).DefaultIfEmpty(4).Max() + 1, .Name = name, .Mdf = mdf, .Ldf = If(ldf, LogOf(mdf))}
        Dbs.Add(e)
        Return e
    End Function

    ' The program writes Windows separators; SQL Server takes both.
    Function FixPath(p As String) As String
        If String.IsNullOrEmpty(p) Then Return p
        Return Path.GetFullPath(p.Replace("\"c, Path.DirectorySeparatorChar))
    End Function

    Function LogOf(mdf As String) As String
        Return Path.Combine(Path.GetDirectoryName(mdf), Path.GetFileNameWithoutExtension(mdf) & "_log.LDF")
    End Function

    Sub Touch(f As String)
        If Not File.Exists(f) Then File.WriteAllBytes(f, New Byte() {})
    End Sub

    ' Closes every session's file of a database that goes offline, is dropped or restored.
    Sub Release(name As String)
        For Each s In Sessions
            If String.Equals(s.Db, name, StringComparison.OrdinalIgnoreCase) Then s.Close()
        Next
    End Sub

    Public Sub Login(s As Session, db As String, attach As String)
        If db = "" Then db = "master"
        If Not IsMaster(db) Then
            Dim e = FindDb(db)
            attach = FixPath(attach)
            If e Is Nothing Then
                If String.IsNullOrEmpty(attach) OrElse Not File.Exists(attach) Then Throw New SqlError(4060, $"Cannot open database ""{db}"" requested by the login. The login failed.", 11)
                e = NewDb(db, attach, Nothing)
                Touch(e.Ldf)
                SaveCatalog()
            ElseIf Not String.IsNullOrEmpty(attach) AndAlso attach <> e.Mdf Then
                Throw New SqlError(1801, $"Database '{db}' already exists. Choose a different database name. Cannot attach the file '{attach}' as database '{db}'.")
            End If
            If Not e.Online Then Throw New SqlError(942, $"Database '{e.Name}' cannot be opened because it is offline.", 14)
            db = e.Name
        End If
        s.Db = db
        Sessions.Add(s)
    End Sub

    Function OpenDb(s As Session) As SqliteConnection
        Dim c As SqliteConnection
        If IsMaster(s.Db) Then
            ' master opens a fresh, empty in-memory database for each session, so a table made in
            ' master is seen by no other session and is gone after Close, whereas SQL Server's
            ' master is one shared, lasting database.
            c = New SqliteConnection("Data Source=:memory:")
        Else
            Dim e = FindDb(s.Db)
            If e Is Nothing Then Throw New SqlError(911, $"Database '{s.Db}' does not exist. Make sure that the name is entered correctly.")
            If Not e.Online Then Throw New SqlError(942, $"Database '{e.Name}' cannot be opened because it is offline.", 14)
            c = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = e.Mdf, .Mode = SqliteOpenMode.ReadWrite, .Pooling = False}.ToString())
        End If
        c.Open()
        c.CreateFunction("GETDATE", Function() Now.ToString(DtFmt, Inv))
        c.CreateFunction("DATEADD", Function(p As String, n As Object, d As Object) AddDate(p, n, d))
        c.CreateFunction("DATEDIFF", Function(p As String, a As Object, b As Object) DiffDate(p, a, b))
        For Each sample In {True, False}
            Dim smp = sample
            c.CreateAggregate(If(smp, "STDEV", "STDEVP"), (0, 0.0, 0.0),
                Function(a As (Integer, Double, Double), v As Double?) If(v.HasValue, (a.Item1 + 1, a.Item2 + v.Value, a.Item3 + v.Value * v.Value), a),
                Function(a As (Integer, Double, Double)) Dev(a, smp))
        Next
        c.CreateFunction(Of Object)("DB_ID", Function(a As Object()) DbId(If(a.Length = 0, s.Db, a(0))))
        c.CreateFunction(Of Object)("SCHEMA_NAME", Function(a As Object()) "dbo")
        c.CreateFunction("TOBIN", Function(v As Object) ToBin(v))
        c.CreateFunction("BULKREAD", Function(p As String) File.ReadAllBytes(FixPath(p)))
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA foreign_keys=ON"
            cmd.ExecuteNonQuery()
        End Using
        Return c
    End Function

    Function DbId(name As Object) As Object
        If IsMaster(CStr(name)) Then Return 1L
        Dim e = FindDb(CStr(name))
        Return If(e Is Nothing, Nothing, CObj(CLng(e.Id)))
    End Function

    ' The derived table that stands for sys.master_files, from the catalog.
    Function MasterFiles() As String
        Dim l As New List(Of String)
        For Each e In Dbs
            Dim st = Lit(If(e.Online, "ONLINE", "OFFLINE"))
            l.Add($"SELECT {e.Id} AS database_id, 1 AS file_id, 0 AS type, 'ROWS' AS type_desc, {Lit(e.Name)} AS name, {Lit(e.Mdf)} AS physical_name, {st} AS state_desc")
            l.Add($"SELECT {e.Id}, 2, 1, 'LOG', {Lit(e.Name & "_log")}, {Lit(e.Ldf)}, {st}")
        Next
        If l.Count = 0 Then l.Add("SELECT NULL AS database_id, NULL AS file_id, NULL AS type, NULL AS type_desc, NULL AS name, NULL AS physical_name, NULL AS state_desc WHERE 0")
        Return String.Join(" UNION ALL ", l)
    End Function

    ' CREATE / ALTER / DROP / BACKUP / RESTORE DATABASE: file copies and catalog entries.
    Sub DbCmd(s As Session, tk As List(Of String))
        Dim verb = Kw(tk, 0), name = Unq(tk(2)), e = FindDb(name)
        Dim v = Function(k As Integer) Value(s, tk(k))
        Dim at = Function(w As String) Enumerable.Range(0, tk.Count).Where(Function(k) Kw(tk, k) = w).ToList()
        If verb = "CREATE" Then
            If e IsNot Nothing OrElse IsMaster(name) Then Throw New SqlError(1801, $"Database '{name}' already exists. Choose a different database name.")
            Dim f = at("FILENAME").Select(Function(k) FixPath(v(k + 2))).ToList()
            Dim mdf = If(f.Count > 0, f(0), Path.Combine(Folder, name & ".mdf"))
            If File.Exists(mdf) Then Throw New SqlError(5170, $"Cannot create file '{mdf}' because it already exists. Change the file path or the file name, and retry the operation.")
            e = NewDb(name, mdf, If(f.Count > 1, f(1), Nothing))
            File.WriteAllBytes(e.Mdf, New Byte() {})
            File.WriteAllBytes(e.Ldf, New Byte() {})
        ElseIf verb = "RESTORE" Then
            If e Is Nothing Then e = NewDb(name, Path.Combine(Folder, name & ".mdf"), Nothing)
            For Each k In at("MOVE")
                ' A MOVE whose logical name ends in _log relocates the log and any other name
                ' relocates the data file, whereas SQL Server matches the names against the
                ' logical files in the backup and rejects names it does not find.
                If v(k + 1).EndsWith("_log", StringComparison.OrdinalIgnoreCase) Then e.Ldf = FixPath(v(k + 3)) Else e.Mdf = FixPath(v(k + 3))
            Next
            Release(e.Name)
            File.Copy(FixPath(v(at("DISK")(0) + 2)), e.Mdf, True)
            Touch(e.Ldf)
            e.Online = True
        ElseIf e Is Nothing Then
            Throw New SqlError(5011, $"User does not have permission to alter database '{name}', the database does not exist, or the database is not in a state that allows access checks.", 14)
        ElseIf verb = "DROP" Then
            Release(e.Name)
            If e.Online Then File.Delete(e.Mdf) : File.Delete(e.Ldf)
            Dbs.Remove(e)
        ElseIf verb = "BACKUP" Then
            ' The backup is a byte copy of the SQLite file, not a SQL Server backup set, so only
            ' RESTORE here can read it, and WITH options such as INIT or COMPRESSION change
            ' nothing.
            File.Copy(e.Mdf, FixPath(v(at("DISK")(0) + 2)), True)
        ElseIf Kw(tk, 3) = "MODIFY" Then
            Dim fn = FixPath(v(at("FILENAME")(0) + 2))
            If String.Equals(v(at("NAME")(0) + 2), e.Name & "_log", StringComparison.OrdinalIgnoreCase) Then e.Ldf = fn Else e.Mdf = fn
        ElseIf Kw(tk, 4) = "OFFLINE" Then
            Release(e.Name)
            e.Online = False
        ElseIf Kw(tk, 4) = "ONLINE" Then
            If Not File.Exists(e.Mdf) Then Throw New SqlError(5120, $"Unable to open the physical file ""{e.Mdf}"". Operating system error 2: ""2(The system cannot find the file specified.)"".")
            e.Online = True
        End If
        SaveCatalog()
    End Sub

    Function Value(s As Session, t As String) As String
        If t.StartsWith("'") Then Return t.Substring(1, t.Length - 2).Replace("''", "'")
        If t.StartsWith("@") Then Return CStr(s.Prm(t.ToLowerInvariant()))
        Return Unq(t)
    End Function
#End Region

#Region "functions SQLite lacks"
    Function ToDate(o As Object) As Date?
        If o Is Nothing OrElse TypeOf o Is DBNull Then Return Nothing
        If TypeOf o Is String Then Return Date.ParseExact(CStr(o), {DtFmt, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"}, Inv, DateTimeStyles.None)
        Return New Date(1900, 1, 1).AddDays(Convert.ToDouble(o, Inv))
    End Function

    Function AddDate(p As String, n As Object, d As Object) As Object
        Dim t = ToDate(d)
        If t Is Nothing OrElse n Is Nothing OrElse TypeOf n Is DBNull Then Return Nothing
        ' CInt rounds to the nearest integer, so DATEADD(day, 1.7, d) adds 2 days here, while SQL
        ' Server truncates the fraction and adds 1.
        Dim k = CInt(Convert.ToDouble(n, Inv)), x = t.Value
        ' Parts knows only year, month, day, hour, minute and second names, so week, quarter,
        ' dayofyear, millisecond and the other parts SQL Server accepts throw
        ' KeyNotFoundException, which Fail reports as error 50000.
        Select Case Parts(p)
            Case "y" : x = x.AddYears(k)
            Case "M" : x = x.AddMonths(k)
            Case "d" : x = x.AddDays(k)
            Case "h" : x = x.AddHours(k)
            Case "n" : x = x.AddMinutes(k)
            Case Else : x = x.AddSeconds(k)
        End Select
        Return x.ToString(DtFmt, Inv)
    End Function

    ' Counts the boundaries of the given part between a and b, as SQL Server does.
    Function DiffDate(p As String, a As Object, b As Object) As Object
        Dim x = ToDate(a), y = ToDate(b)
        If x Is Nothing OrElse y Is Nothing Then Return Nothing
        Dim f = x.Value, g = y.Value
        Select Case Parts(p)
            Case "y" : Return CLng(g.Year - f.Year)
            Case "M" : Return CLng((g.Year - f.Year) * 12 + g.Month - f.Month)
            Case "d" : Return CLng((g.Date - f.Date).TotalDays)
        End Select
        Dim u = If(Parts(p) = "h", TimeSpan.TicksPerHour, If(Parts(p) = "n", TimeSpan.TicksPerMinute, TimeSpan.TicksPerSecond))
        ' The count is a Long, so a span of seconds beyond the Integer range comes back whole,
        ' where SQL Server's DATEDIFF overflows its int result and raises an error.
        Return g.Ticks \ u - f.Ticks \ u
    End Function

    Function Dev(a As (n As Integer, s As Double, q As Double), sample As Boolean) As Double?
        Dim d = a.n - If(sample, 1, 0)
        If d < 1 Then Return Nothing
        Return Math.Sqrt(Math.Max(0, (a.q - a.s * a.s / a.n) / d))
    End Function

    ' CAST(varchar AS VARBINARY): the text's code-page bytes.
    Function ToBin(v As Object) As Object
        If TypeOf v Is String Then Return Win1252().GetBytes(CStr(v))
        Return If(TypeOf v Is Byte(), v, Nothing)
    End Function
#End Region

#Region "tokens and statements"
    Function Kw(tk As List(Of String), i As Integer) As String
        Return If(i < tk.Count, tk(i).ToUpperInvariant(), "")
    End Function

    Function Q(n As String) As String
        Return """" & n.Replace("""", """""") & """"
    End Function

    Function Unq(t As String) As String
        Return If(t.StartsWith(""""), t.Substring(1, t.Length - 2).Replace("""""", """"), t)
    End Function

    Function Lit(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    ' Brackets become double quotes, N'..' plain literals, 'yyyyMMdd HH:mm:ss' the stored form;
    ' comments and the dbo schema go.
    Function Tokenize(sql As String) As List(Of String)
        Dim r As New List(Of String)
        For Each m As Match In TokRx.Matches(sql)
            Dim t = m.Value
            If t.StartsWith("--") OrElse t.StartsWith("/*") Then Continue For
            If t.StartsWith("N'") Then t = t.Substring(1)
            If t.StartsWith("[") Then t = Q(t.Substring(1, t.Length - 2).Replace("]]", "]"))
            ' Only quoted 'yyyyMMdd H:mm' and 'yyyyMMdd H:mm:ss' literals are rewritten, with the
            ' hour padded to two digits and missing seconds and milliseconds filled with zeros; a
            ' bare 'yyyyMMdd' or an ISO form with 'T' stays as written, so comparing it with a
            ' stored datetime compares strings, where SQL Server converts it to a datetime first.
            Dim d = DateRx.Match(t)
            If d.Success Then t = $"'{d.Groups(1)}-{d.Groups(2)}-{d.Groups(3)} {CInt(d.Groups(4).Value):00}:{d.Groups(5)}:{If(d.Groups(6).Success, d.Groups(6).Value, "00")}.000'"
            If t = "." AndAlso r.Count > 0 AndAlso String.Equals(Unq(r(r.Count - 1)), "dbo", StringComparison.OrdinalIgnoreCase) Then
                r.RemoveAt(r.Count - 1)
            Else
                r.Add(t)
            End If
        Next
        Return r
    End Function

    Function Close(tk As List(Of String), i As Integer) As Integer
        Dim d = 0
        For j = i To tk.Count - 1
            If tk(j) = "(" Then d += 1
            If tk(j) = ")" Then d -= 1
            If d = 0 Then Return j
        Next
        Return tk.Count - 1
    End Function

    ' Splits at commas outside parentheses.
    Function SplitTop(tk As List(Of String)) As List(Of List(Of String))
        Dim r As New List(Of List(Of String)) From {New List(Of String)}, d = 0
        For Each t In tk
            If t = "(" Then d += 1
            If t = ")" Then d -= 1
            If t = "," AndAlso d = 0 Then r.Add(New List(Of String)) Else r(r.Count - 1).Add(t)
        Next
        Return r
    End Function

    Function Args(tk As List(Of String), i As Integer) As List(Of List(Of String))
        Return SplitTop(tk.GetRange(i + 1, Close(tk, i) - i - 1))
    End Function

    Function TopIndex(tk As List(Of String), w As String) As Integer
        Dim d = 0
        For i = 0 To tk.Count - 1
            If tk(i) = "(" Then d += 1
            If tk(i) = ")" Then d -= 1
            If d = 0 AndAlso Kw(tk, i) = w Then Return i
        Next
        Return -1
    End Function

    ' A keyword that begins a statement (T-SQL needs no ';' between statements).
    Function IsStart(tk As List(Of String), i As Integer) As Boolean
        Dim u = Kw(tk, i), p = If(i > 0, Kw(tk, i - 1), ""), n = Kw(tk, i + 1)
        Return Starters.Contains(u) AndAlso Not {"ON", "UNION", "ALL", "EXCEPT", "INTERSECT"}.Contains(p) AndAlso
            Not ((u = "ALTER" OrElse u = "DROP") AndAlso (n = "COLUMN" OrElse n = "CONSTRAINT"))
    End Function

    Function SplitStmts(tk As List(Of String)) As List(Of List(Of String))
        Dim res As New List(Of List(Of String)), cur As New List(Of String)
        Dim d = 0, whole = False, ifBody = False, insOpen = False
        For i = 0 To tk.Count - 1
            Dim t = tk(i), u = Kw(tk, i)
            If cur.Count > 0 AndAlso d = 0 AndAlso Not whole Then
                If t = ";" Then
                    res.Add(cur) : cur = New List(Of String) : Continue For
                ElseIf IsStart(tk, i) Then
                    If ifBody Then
                        ifBody = False : insOpen = u = "INSERT"
                    ElseIf u = "SELECT" AndAlso insOpen Then
                        insOpen = False
                    Else
                        res.Add(cur) : cur = New List(Of String)
                    End If
                End If
            End If
            If cur.Count = 0 Then
                If t = ";" Then Continue For
                whole = (u = "CREATE" OrElse u = "ALTER") AndAlso (Kw(tk, i + 1) = "VIEW" OrElse Kw(tk, i + 1) = "TRIGGER")
                ifBody = u = "IF" : insOpen = u = "INSERT"
            End If
            If u = "VALUES" AndAlso d = 0 Then insOpen = False
            If t = "(" Then d += 1
            If t = ")" Then d -= 1
            cur.Add(t)
        Next
        If cur.Count > 0 Then res.Add(cur)
        Return res
    End Function
#End Region

#Region "translation"
    ' Catalog views the program queries, as derived tables over SQLite's schema.
    Function SysView(name As String) As String
        Const Obj = " FROM sqlite_master WHERE name NOT LIKE 'sqlite!_%' ESCAPE '!' AND name NOT LIKE '!_!_%' ESCAPE '!'"
        Const Cols = " FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table', 'view') AND m.name NOT LIKE 'sqlite!_%' ESCAPE '!' AND m.name NOT LIKE '!_!_%' ESCAPE '!'"
        Const Df = "'DF__' || m.name || '__' || p.name"
        Const Kind = "CASE type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' ELSE 'TR' END"
        Select Case name.ToLowerInvariant()
            Case "sysobjects", "sys.objects"
                ' Object ids in these views are the object names as text rather than the integers
                ' SQL Server uses, and joins between the views and with OBJECT_ID, which also
                ' yields a name, still match.
                Return "SELECT name COLLATE NOCASE AS name, name AS id, name AS object_id, " & Kind & " AS xtype, " & Kind & " AS type" & Obj & " AND type <> 'index'"
            Case "syscolumns", "sys.all_columns", "sys.columns"
                Return "SELECT p.name COLLATE NOCASE AS name, m.name AS id, m.name AS object_id, p.cid + 1 AS column_id, CASE WHEN p.dflt_value IS NULL THEN 0 ELSE " & Df & " END AS default_object_id" & Cols
            Case "sysindexes", "sys.indexes"
                Return "SELECT substr(name, instr(name, '.') + 1) COLLATE NOCASE AS name, tbl_name AS id, tbl_name AS object_id" & Obj & " AND type = 'index'"
            Case "sys.tables"
                Return "SELECT name COLLATE NOCASE AS name, name AS object_id, 1 AS schema_id" & Obj & " AND type = 'table'"
            Case "sys.default_constraints"
                Return "SELECT " & Df & " AS name, " & Df & " AS object_id, m.name AS parent_object_id, p.dflt_value AS definition" & Cols & " AND m.type = 'table' AND p.dflt_value IS NOT NULL"
            Case "information_schema.columns"
                Return "SELECT 'dbo' AS TABLE_SCHEMA, m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, " &
                    "replace(lower(substr(p.type, 1, instr(p.type || '(', '(') - 1)), 'integer', 'int') AS DATA_TYPE, CASE WHEN p.""notnull"" THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, p.dflt_value AS COLUMN_DEFAULT" & Cols
            Case "sys.master_files"
                Return MasterFiles()
        End Select
        Return Nothing
    End Function

    Function Tr(tk As List(Of String)) As String
        Dim o As New List(Of String), i = 0
        While i < tk.Count
            Dim t = tk(i), u = Kw(tk, i), nx = If(i + 1 < tk.Count, tk(i + 1), ""), c = -1
            Dim sv = If(nx = "." AndAlso i + 2 < tk.Count, SysView(t & "." & Unq(tk(i + 2))), SysView(t))
            If sv IsNot Nothing Then
                o.Add("(" & sv & ")") : i += If(nx = ".", 3, 1) : Continue While
            End If
            If nx = "(" Then
                c = Close(tk, i + 1)
                Dim a = tk.GetRange(i + 2, c - i - 2)
                Select Case u
                    Case "DATEADD", "DATEDIFF"
                        If Not a(0).StartsWith("'") Then a(0) = "'" & a(0) & "'"
                        o.Add(u & "(" & Tr(a) & ")")
                    Case "CONVERT"
                        Dim p = SplitTop(a)
                        ' Only style 112 changes the result, giving yyyymmdd text; any other style
                        ' is dropped and the value is cast, so a style such as 104 returns the
                        ' stored form rather than the dd.mm.yyyy text SQL Server gives.
                        o.Add(If(p.Count > 2 AndAlso p(2)(0) = "112", "strftime('%Y%m%d', " & Tr(p(1)) & ")", "CAST(" & Tr(p(1)) & " AS " & Tr(p(0)) & ")"))
                    Case "CAST"
                        Dim k = a.FindLastIndex(Function(x) x.ToUpperInvariant() = "AS")
                        o.Add(If(Kw(a, k + 1).Contains("BINARY"), "TOBIN(" & Tr(a.GetRange(0, k)) & ")", "CAST(" & Tr(a.GetRange(0, k)) & " AS " & a(k + 1) & ")"))
                    Case "OPENROWSET"
                        ' Every OPENROWSET call becomes a whole-file read of its second argument
                        ' token, the path in OPENROWSET(BULK 'path', SINGLE_BLOB); the option is
                        ' not read, so SINGLE_CLOB also yields bytes instead of the text SQL
                        ' Server returns.
                        o.Add("(SELECT BULKREAD(" & a(1) & ") AS BulkColumn)")
                    Case "OBJECT_ID"
                        o.Add("(SELECT name FROM sqlite_master WHERE name = (" & Tr(a) & ") COLLATE NOCASE AND type IN ('table', 'view', 'trigger'))")
                    Case "SCOPE_IDENTITY"
                        ' SCOPE_IDENTITY and @@IDENTITY both become last_insert_rowid(), which
                        ' SQLite restores once a trigger ends, so @@IDENTITY here never reports an
                        ' identity made by a trigger's insert the way SQL Server's does.
                        o.Add("last_insert_rowid()")
                    Case Else
                        c = -1
                End Select
            ElseIf t = "(" AndAlso nx.ToUpperInvariant() = "VALUES" Then
                ' (VALUES (a), (b)) alias (col): a derived table of one row per value list.
                c = Close(tk, i)
                Dim names = Args(tk, c + 2), rows = SplitTop(tk.GetRange(i + 2, c - i - 2))
                o.Add("(" & String.Join(" UNION ALL ", rows.Select(Function(r) "SELECT " &
                    String.Join(", ", SplitTop(r.GetRange(1, r.Count - 2)).Select(Function(x, k) Tr(x) & " AS " & names(k)(0))))) & ") " & tk(c + 1))
                c = Close(tk, c + 2)
            End If
            If c >= 0 Then
                i = c + 1
            Else
                o.Add(If(t.ToUpperInvariant() = "@@IDENTITY", "last_insert_rowid()", If(t.StartsWith("@"), t.ToLowerInvariant(), t))) : i += 1
            End If
        End While
        Return String.Join(" ", o)
    End Function

    ' INSERT without INTO and SELECT ... INTO, then the general translation.
    Function TrStmt(tk As List(Of String)) As String
        If Kw(tk, 0) = "INSERT" AndAlso Kw(tk, 1) <> "INTO" Then tk = New List(Of String)(tk) : tk.Insert(1, "INTO")
        Dim k = If(Kw(tk, 0) = "SELECT", TopIndex(tk, "INTO"), -1)
        If k < 0 Then Return Tr(tk)
        Dim rest = New List(Of String)(tk)
        rest.RemoveRange(k, 2)
        ' SQLite's CREATE TABLE AS gives the new table only column names and affinity types, with
        ' no identity, NOT NULL, key or default, whereas SQL Server's SELECT INTO carries identity
        ' and nullability over from the source columns.
        Return "CREATE TABLE " & Q(Unq(tk(k + 1))) & " AS " & Tr(rest)
    End Function

    ' A column definition, T-SQL or the SQLite form written below.
    Function ParseCol(it As List(Of String)) As Col
        Dim c As New Col With {.Name = Unq(it(0)), .Type = it(1)}, j = 2
        If Kw(it, 2) = "(" Then
            j = Close(it, 2) + 1
            c.Type &= Regex.Replace(String.Concat(it.GetRange(2, j - 2)), "max", "-1", RegexOptions.IgnoreCase)
        End If
        While j < it.Count
            Select Case Kw(it, j)
                Case "NOT" : c.NotNull = True : j += 2
                Case "PRIMARY" : c.PK = True : j += 2
                Case "UNIQUE" : c.Uniq = True : j += 1
                Case "IDENTITY", "AUTOINCREMENT"
                    c.Ident = True : j += 1
                    If Kw(it, j) = "(" Then
                        ' Only the seed is read and the increment after the comma is skipped, so
                        ' IDENTITY(1, 10) numbers rows 1, 2, 3 as AUTOINCREMENT does, not 1, 11,
                        ' 21 as in SQL Server.
                        c.Seed = CLng(String.Concat(it.GetRange(j + 1, it.IndexOf(",", j) - j - 1)))
                        j = Close(it, j) + 1
                    End If
                Case "DEFAULT"
                    Dim e = j + 1
                    If it(e) = "(" Then
                        e = Close(it, e) + 1
                    ElseIf it(e) = "-" OrElse it(e) = "+" Then
                        e += 2
                    ElseIf Kw(it, e + 1) = "(" Then
                        e = Close(it, e + 1) + 1
                    Else
                        e += 1
                    End If
                    c.Def = Paren(it.GetRange(j + 1, e - j - 1)) : j = e
                Case "REFERENCES"
                    Dim e = j + 2
                    If Kw(it, e) = "(" Then e = Close(it, e) + 1
                    While Kw(it, e) = "ON"
                        e += If(Kw(it, e + 2) = "NO" OrElse Kw(it, e + 2) = "SET", 4, 3)
                    End While
                    c.Refs = "REFERENCES " & Tr(it.GetRange(j + 1, e - j - 1)) : j = e
                Case "CONSTRAINT", "COLLATE" : j += 2
                Case Else : j += 1
            End Select
        End While
        Return c
    End Function

    Function Paren(tk As List(Of String)) As String
        Return If(tk(0) = "(" AndAlso Close(tk, 0) = tk.Count - 1, Tr(tk), "(" & Tr(tk) & ")")
    End Function

    Function IsText(type As String) As Boolean
        Return type.ToUpperInvariant().Contains("CHAR") OrElse type.ToUpperInvariant().Contains("TEXT")
    End Function

    Function ColSql(c As Col) As String
        ' Text columns get SQLite's NOCASE collation, which folds only ASCII letters: 'a' matches
        ' 'A', but 'ä' and 'Ä' differ, where SQL Server's case-insensitive collations treat both
        ' pairs as equal.
        Return Q(c.Name) & " " & If(c.Ident, "INTEGER PRIMARY KEY AUTOINCREMENT", c.Type & If(c.PK, " PRIMARY KEY", "")) & If(c.NotNull, " NOT NULL", "") &
            If(c.Uniq, " UNIQUE", "") & If(c.Def IsNot Nothing, " DEFAULT " & c.Def, "") & If(IsText(c.Type), " COLLATE NOCASE", "") & If(c.Refs IsNot Nothing, " " & c.Refs, "")
    End Function

    Sub ParseTable(tk As List(Of String), cols As List(Of Col), cons As List(Of String))
        For Each it In Args(tk, tk.IndexOf("("))
            If {"CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK"}.Contains(Kw(it, 0)) Then cons.Add(Tr(it)) Else cols.Add(ParseCol(it))
        Next
    End Sub

    Function TableSql(name As String, cols As List(Of Col), cons As List(Of String)) As String
        Return "CREATE TABLE " & Q(name) & " (" & String.Join(", ", cols.Select(AddressOf ColSql).Concat(cons)) & ")"
    End Function
#End Region

#Region "execution"
    Public Function RunBatch(s As Session, sql As String, prm As Dictionary(Of String, Object), ByRef er As SqlError) As List(Of Result)
        s.Prm = If(prm, New Dictionary(Of String, Object))
        s.Out = New List(Of Result)
        Try
            For Each st In SplitStmts(Tokenize(sql))
                Exec(s, st)
            Next
        Catch ex As Exception
            er = Fail(ex)
        End Try
        Return s.Out
    End Function

    ' SQLite's messages mapped to the numbers SQL Server gives.
    Function Fail(ex As Exception) As SqlError
        If TypeOf ex Is SqlError Then Return ex
        Dim m = Regex.Replace(ex.Message, "^SQLite Error \d+: '(.*)'\.$", "$1", RegexOptions.Singleline)
        For Each p In {("UNIQUE constraint", 2601, "Cannot insert duplicate key row with unique index"), ("FOREIGN KEY constraint", 547, "The statement conflicted with a FOREIGN KEY constraint"),
                       ("NOT NULL constraint", 515, "Cannot insert the value NULL into a column that does not allow nulls"), ("no such table", 208, "Invalid object name"),
                       ("no such column", 207, "Invalid column name"), ("already exists", 2714, "There is already an object with this name"),
                       ("syntax error", 102, "Incorrect syntax"), ("Must add values", 137, "Must declare the scalar variable")}
            If m.Contains(p.Item1) Then Return New SqlError(p.Item2, p.Item3 & ": " & m, If(p.Item2 = 2601 OrElse p.Item2 = 2714, 14, 16))
        Next
        ' Any other failure, such as a CHECK constraint violation or an unknown function, comes
        ' out as number 50000 with SQLite's text, not the number SQL Server would raise.
        Return New SqlError(50000, m)
    End Function

    Function Run(s As Session, sql As String) As Result
        Using cmd = s.Conn.CreateCommand()
            cmd.CommandText = sql
            For Each kv In s.Prm
                ' A text parameter 'yyyyMMdd HH:mm:ss' becomes the stored datetime form, as SQL Server converts it.
                Dim v = kv.Value
                If TypeOf v Is String AndAlso DateRx.IsMatch("'" & CStr(v) & "'") Then v = Tokenize("'" & CStr(v) & "'")(0).Trim("'"c)
                cmd.Parameters.AddWithValue(kv.Key, If(v, DBNull.Value))
            Next
            Using r = cmd.ExecuteReader()
                Dim res As New Result, n = r.FieldCount
                If n = 0 Then
                    Dim w = sql.Substring(0, (sql & " ").IndexOf(" "c)).ToUpperInvariant()
                    res.Cmd = Array.IndexOf({"", "INSERT", "DELETE", "UPDATE"}, w)
                    If res.Cmd > 0 Then res.Count = r.RecordsAffected : res.Cmd += &HC2
                    Return res
                End If
                Dim decl(n - 1) As String
                res.Names = New String(n - 1) {}
                For k = 0 To n - 1
                    res.Names(k) = If(Regex.IsMatch(r.GetName(k), "^[A-Za-z_@#$][\w@#$]*$"), r.GetName(k), "")
                    decl(k) = r.GetDataTypeName(k)
                Next
                res.Rows = New List(Of Object())
                While r.Read()
                    Dim row(n - 1) As Object
                    For k = 0 To n - 1
                        row(k) = If(r.IsDBNull(k), Nothing, r.GetValue(k))
                    Next
                    res.Rows.Add(row)
                End While
                res.Types = Enumerable.Range(0, n).Select(Function(k) ColType(decl(k), res.Rows, k)).ToArray()
                res.Cmd = &HC1 : res.Count = res.Rows.Count
                Return res
            End Using
        End Using
    End Function

    Function Scalar(s As Session, sql As String) As Object
        Dim r = Run(s, sql).Rows
        Return If(r.Count = 0, Nothing, r(0)(0))
    End Function

    ' The wire type of a result column: the declared type, else what its values hold.
    Function ColType(decl As String, rows As List(Of Object()), k As Integer) As String
        Dim d = decl.ToUpperInvariant()
        If Not {"INTEGER", "REAL", "TEXT", "BLOB", "NUM", ""}.Contains(d) Then
            If d.Contains("DATE") Then Return "dt"
            If d = "BIGINT" Then Return "i8"
            If d = "SMALLINT" Then Return "i2"
            If d = "TINYINT" Then Return "i1"
            If d = "BIT" Then Return "bit"
            If d.Contains("INT") Then Return "i4"
            If d.Contains("CHAR") OrElse d.Contains("TEXT") Then Return "s"
            If d.Contains("BIN") OrElse d = "IMAGE" Then Return "b"
            Return "f"
        End If
        Dim vs = rows.Select(Function(r) r(k)).Where(Function(v) v IsNot Nothing).ToList()
        If vs.Any(Function(v) TypeOf v Is Byte()) Then Return "b"
        If vs.Any(Function(v) TypeOf v Is String) Then
            Return If(vs.All(Function(v) If(TypeOf v Is String, Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$"), v.Equals(0L))), "dt", "s")
        End If
        If vs.Any(Function(v) TypeOf v Is Double) Then Return "f"
        If vs.Count > 0 Then Return If(vs.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "i4", "i8")
        Return If(d = "INTEGER", "i4", If(d = "REAL", "f", "s"))
    End Function

    Sub Exec(s As Session, tk As List(Of String))
        Dim u0 = Kw(tk, 0), u1 = Kw(tk, 1)
        If u0 = "IF" Then
            Dim b = 1, d = 0
            While b < tk.Count AndAlso Not (d = 0 AndAlso IsStart(tk, b))
                d += If(tk(b) = "(", 1, If(tk(b) = ")", -1, 0))
                b += 1
            End While
            ' Only the one statement after the condition depends on it, and nothing here handles
            ' ELSE or a BEGIN ... END block, both of which SQL Server's IF allows.
            If CLng(Scalar(s, "SELECT CASE WHEN " & Tr(tk.GetRange(1, b - 1)) & " THEN 1 ELSE 0 END")) = 1 Then Exec(s, tk.GetRange(b, tk.Count - b))
        ElseIf u1 = "DATABASE" Then
            DbCmd(s, tk)
        ElseIf u0 = "SET" OrElse (u0 = "ALTER" AndAlso u1 = "INDEX") Then
            ' Session options and index rebuilds change nothing here.
        ElseIf u0 = "CREATE" AndAlso u1 = "TABLE" Then
            CreateTable(s, tk)
        ElseIf u0 = "CREATE" AndAlso tk.Take(4).Any(Function(x) x.ToUpperInvariant() = "INDEX") Then
            ' Index names are per table in SQL Server, per database in SQLite.
            Dim k = TopIndex(tk, "INDEX"), tb = Unq(tk(k + 3))
            Run(s, "CREATE " & If(u1 = "UNIQUE", "UNIQUE ", "") & "INDEX " & Q(tb & "." & Unq(tk(k + 1))) & " ON " & Q(tb) & " " & Tr(tk.GetRange(k + 4, tk.Count - k - 4)))
        ElseIf u0 = "DROP" AndAlso u1 = "INDEX" Then
            Run(s, "DROP INDEX " & Q(If(Kw(tk, 3) = ".", Unq(tk(2)) & "." & Unq(tk(4)), Unq(tk(4)) & "." & Unq(tk(2)))))
        ElseIf u1 = "VIEW" AndAlso u0 <> "DROP" Then
            View(s, tk)
        ElseIf u1 = "TRIGGER" AndAlso u0 <> "DROP" Then
            Trigger(s, tk)
        ElseIf u0 = "DROP" AndAlso u1 = "TRIGGER" Then
            Run(s, "DROP TRIGGER " & Q(Unq(tk(2))))
            For k = 1 To 2
                Run(s, "DROP TRIGGER IF EXISTS " & Q("__" & k & "_" & Unq(tk(2))))
            Next
        ElseIf u0 = "ALTER" AndAlso u1 = "TABLE" Then
            AlterTable(s, tk)
        Else
            Dim r = Run(s, TrStmt(tk))
            If r.Names IsNot Nothing OrElse r.Count >= 0 Then s.Out.Add(r)
        End If
    End Sub

    Sub CreateTable(s As Session, tk As List(Of String))
        Dim name = Unq(tk(2)), cols As New List(Of Col), cons As New List(Of String)
        ParseTable(tk, cols, cons)
        Run(s, TableSql(name, cols, cons))
        Dim idc = cols.FirstOrDefault(Function(c) c.Ident)
        If idc Is Nothing OrElse idc.Seed = 1 Then Return
        ' SQLite numbers from 1 and from the highest row: a seed below 1 needs a row just below
        ' it, which the first insert removes.
        If idc.Seed < 1 Then
            Dim nn = cols.Where(Function(c) c.NotNull AndAlso c.Def Is Nothing AndAlso Not c.Ident).ToList()
            Run(s, "PRAGMA foreign_keys=OFF")
            Run(s, "INSERT INTO " & Q(name) & " (" & String.Join(", ", nn.Select(Function(c) Q(c.Name)).Prepend(Q(idc.Name))) & ") VALUES (" &
                String.Join(", ", nn.Select(Function(c) If(IsText(c.Type), "''", "0")).Prepend(CStr(idc.Seed - 1))) & ")")
            Run(s, "PRAGMA foreign_keys=ON")
            Run(s, "CREATE TRIGGER " & Q("__seed_" & name) & " AFTER INSERT ON " & Q(name) & " BEGIN DELETE FROM " & Q(name) & " WHERE " & Q(idc.Name) & " = " & (idc.Seed - 1) & "; END")
        End If
        Run(s, "DELETE FROM sqlite_sequence WHERE name = " & Lit(name))
        Run(s, "INSERT INTO sqlite_sequence (name, seq) VALUES (" & Lit(name) & ", " & (idc.Seed - 1) & ")")
    End Sub

    ' ALTER TABLE: the table is written anew with the changed columns and its rows copied over.
    Sub AlterTable(s As Session, tk As List(Of String))
        Dim row = Run(s, "SELECT name, sql FROM sqlite_master WHERE type = 'table' AND name = " & Lit(Unq(tk(2))) & " COLLATE NOCASE").Rows
        If row.Count = 0 Then Throw New SqlError(4902, $"Cannot find the object ""{Unq(tk(2))}"" because it does not exist or you do not have permissions.")
        Dim name = CStr(row(0)(0)), cols As New List(Of Col), cons As New List(Of String), rest = tk.GetRange(4, tk.Count - 4)
        ParseTable(Tokenize(CStr(row(0)(1))), cols, cons)
        Dim copy = cols.Select(Function(c) c.Name).ToList()
        Dim find = Function(n As String) cols.FirstOrDefault(Function(c) String.Equals(c.Name, Unq(n), StringComparison.OrdinalIgnoreCase))
        Dim missing = Function(n As String) New SqlError(4924, $"ALTER TABLE failed because column '{Unq(n)}' does not exist in table '{name}'.")
        Select Case Kw(tk, 3)
            Case "ADD"
                If Kw(rest, 0) = "DEFAULT" Then
                    Dim f = TopIndex(rest, "FOR"), c = find(rest(f + 1))
                    If c Is Nothing Then Throw missing(rest(f + 1))
                    If c.Def IsNot Nothing Then Throw New SqlError(1781, $"Column already has a DEFAULT bound to it.")
                    c.Def = Paren(rest.GetRange(1, f - 1))
                Else
                    For Each it In SplitTop(rest)
                        If find(it(0)) IsNot Nothing Then Throw New SqlError(2705, $"Column names in each table must be unique. Column name '{Unq(it(0))}' in table '{name}' is specified more than once.")
                        cols.Add(ParseCol(it))
                    Next
                End If
            Case "ALTER"
                Dim n = ParseCol(rest.GetRange(1, rest.Count - 1)), c = find(n.Name)
                If c Is Nothing Then Throw missing(n.Name)
                c.Type = n.Type : c.NotNull = n.NotNull
            Case "DROP"
                If Kw(rest, 0) = "CONSTRAINT" Then
                    ' Only default constraints can be dropped, and only by the DF__table__column
                    ' name the catalog views give them; dropping a key, CHECK or FOREIGN KEY
                    ' constraint by name raises 3728 here, while SQL Server drops it.
                    Dim c = cols.FirstOrDefault(Function(x) x.Def IsNot Nothing AndAlso String.Equals("DF__" & name & "__" & x.Name, Unq(rest(1)), StringComparison.OrdinalIgnoreCase))
                    If c Is Nothing Then Throw New SqlError(3728, $"'{Unq(rest(1))}' is not a constraint.")
                    c.Def = Nothing
                Else
                    Dim c = find(rest(1))
                    If c Is Nothing Then Throw missing(rest(1))
                    cols.Remove(c) : copy.Remove(c.Name)
                End If
            Case Else
                ' ENABLE TRIGGER, DISABLE TRIGGER and any other ALTER TABLE form change nothing,
                ' so a disabled trigger keeps firing here, unlike in SQL Server.
                Return ' ENABLE / DISABLE TRIGGER
        End Select
        Dim extra = Run(s, "SELECT sql FROM sqlite_master WHERE tbl_name = " & Lit(name) & " AND type IN ('index', 'trigger') AND sql IS NOT NULL").Rows
        Dim seq As Object = Nothing
        If Scalar(s, "SELECT name FROM sqlite_master WHERE name = 'sqlite_sequence'") IsNot Nothing Then seq = Scalar(s, "SELECT seq FROM sqlite_sequence WHERE name = " & Lit(name))
        Dim cl = String.Join(", ", copy.Select(AddressOf Q))
        Run(s, "PRAGMA foreign_keys=OFF")
        Run(s, "PRAGMA legacy_alter_table=ON")
        Run(s, "BEGIN")
        Try
            Run(s, TableSql("__new", cols, cons))
            Run(s, $"INSERT INTO ""__new"" ({cl}) SELECT {cl} FROM {Q(name)}")
            Run(s, "DROP TABLE " & Q(name))
            Run(s, "ALTER TABLE ""__new"" RENAME TO " & Q(name))
            For Each x In extra
                Run(s, CStr(x(0)))
            Next
            If seq IsNot Nothing Then Run(s, $"UPDATE sqlite_sequence SET seq = {seq} WHERE name = {Lit(name)}")
            Run(s, "COMMIT")
        Catch
            Run(s, "ROLLBACK")
            Throw
        Finally
            Run(s, "PRAGMA legacy_alter_table=OFF")
            Run(s, "PRAGMA foreign_keys=ON")
        End Try
    End Sub

    ' CREATE / ALTER VIEW; like SQL Server, a view that does not bind is refused.
    Sub View(s As Session, tk As List(Of String))
        Dim name = Unq(tk(2)), k = TopIndex(tk, "AS")
        Dim old = Scalar(s, "SELECT sql FROM sqlite_master WHERE type = 'view' AND name = " & Lit(name) & " COLLATE NOCASE")
        If Kw(tk, 0) = "ALTER" Then
            If old Is Nothing Then Throw New SqlError(208, $"Invalid object name '{name}'.")
            Run(s, "DROP VIEW " & Q(name))
        End If
        Run(s, "CREATE VIEW " & Q(name) & " AS " & TrStmt(tk.GetRange(k + 1, tk.Count - k - 1)))
        Try
            Run(s, "SELECT * FROM " & Q(name) & " LIMIT 0")
        Catch
            Run(s, "DROP VIEW " & Q(name))
            If Kw(tk, 0) = "ALTER" Then Run(s, CStr(old))
            Throw
        End Try
    End Sub

    ' CREATE / ALTER TRIGGER name ON table AFTER events AS body: one SQLite row trigger per event,
    ' with inserted / deleted read from NEW / OLD.
    Sub Trigger(s As Session, tk As List(Of String))
        Dim name = Unq(tk(2)), tb = Unq(tk(4)), a = TopIndex(tk, "AS")
        Dim evs = tk.GetRange(5, a - 5).Select(Function(x) x.ToUpperInvariant()).Where(Function(x) x = "INSERT" OrElse x = "UPDATE" OrElse x = "DELETE").ToList()
        Dim exists = Scalar(s, "SELECT name FROM sqlite_master WHERE type = 'trigger' AND name = " & Lit(name) & " COLLATE NOCASE") IsNot Nothing
        If Kw(tk, 0) = "ALTER" AndAlso Not exists Then Throw New SqlError(8197, $"The object '{name}' does not exist or is invalid for this operation.")
        If Kw(tk, 0) = "CREATE" AndAlso exists Then Throw New SqlError(2714, $"There is already an object named '{name}' in the database.")
        For k = 0 To 2
            Run(s, "DROP TRIGGER IF EXISTS " & Q(If(k = 0, name, "__" & k & "_" & name)))
        Next
        Dim cols = Run(s, "SELECT name FROM pragma_table_info(" & Lit(tb) & ")").Rows.Select(Function(r) Q(CStr(r(0)))).ToList()
        Dim body = SplitStmts(tk.GetRange(a + 1, tk.Count - a - 1))
        For k = 0 To evs.Count - 1
            Dim ev = evs(k)
            Dim pseudo = Function(x As String)
                             Dim u = x.ToUpperInvariant()
                             If u <> "INSERTED" AndAlso u <> "DELETED" Then Return x
                             Dim rw = If(u = "INSERTED", If(ev = "DELETE", Nothing, "NEW."), If(ev = "INSERT", Nothing, "OLD."))
                             Return "(SELECT " & String.Join(", ", cols.Select(Function(c) If(rw Is Nothing, "NULL", rw & c) & " AS " & c)) & If(rw Is Nothing, " WHERE 0", "") & ") AS " & x
                         End Function
            ' Each event gets a FOR EACH ROW trigger, so the body runs once per changed row with
            ' inserted and deleted holding that row alone, whereas a SQL Server AFTER trigger runs
            ' once per statement over all its rows; an INSTEAD OF trigger is created as AFTER as
            ' well.
            Run(s, "CREATE TRIGGER " & Q(If(k = 0, name, "__" & k & "_" & name)) & " AFTER " & ev & " ON " & Q(tb) & " FOR EACH ROW BEGIN " &
                String.Join("; ", body.Select(Function(b) TrStmt(b.Select(pseudo).ToList()))) & "; END")
        Next
    End Sub
#End Region
End Module
