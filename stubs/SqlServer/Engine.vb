' Stand-in for Microsoft SQL Server for WeldaVex's tests and runs: speaks TDS over SQLite.
' Database files (one SQLite file per database name) and per-connection sessions that run T-SQL on them.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Public Class DatabaseFile
    Public Name As String
    Public Path As String
    Public Schema As SchemaMap
End Class

Public Module Databases
    Public DataFolder As String
    Public ScriptPath As String
    Private ReadOnly Dbs As New Dictionary(Of String, DatabaseFile)(StringComparer.OrdinalIgnoreCase)

    Public Function Open(path As String, dbName As String) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & path & ";Default Timeout=30")
        c.Open()
        SqlFunctions.Register(c, dbName)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA synchronous=NORMAL; PRAGMA busy_timeout=30000;"
            cmd.ExecuteNonQuery()
        End Using
        Return c
    End Function

    Public Function GetDb(name As String) As DatabaseFile
        If String.IsNullOrWhiteSpace(name) OrElse name.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 OrElse name.Contains("..") Then
            Throw New TsqlException(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        End If
        SyncLock Dbs
            Dim db As DatabaseFile = Nothing
            If Dbs.TryGetValue(name, db) Then Return db
            Dim path = IO.Path.Combine(DataFolder, name & ".db")
            ' database names are case-insensitive: reuse an existing file spelt differently
            Dim existing = Directory.GetFiles(DataFolder, "*.db").FirstOrDefault(Function(f) String.Equals(IO.Path.GetFileName(f), name & ".db", StringComparison.OrdinalIgnoreCase))
            If existing IsNot Nothing Then path = existing
            ' A valid name with no file behind it gets a new database built from the schema script
            ' on first use, whereas SQL Server refuses a database that does not exist; here error
            ' 911 comes only for names rejected above as file names.
            If Not File.Exists(path) Then Create(name, path)
            db = New DatabaseFile With {.Name = name, .Path = path}
            Using c = Open(path, name)
                db.Schema = LoadSchema(c)
            End Using
            Dbs(name) = db
            Return db
        End SyncLock
    End Function

    Public Function LoadSchema(c As SqliteConnection) As SchemaMap
        Dim m As New SchemaMap
        Dim names As New List(Of String)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "SELECT name FROM sqlite_master WHERE type IN ('table','view') AND substr(name,1,7) <> 'sqlite_'"
            Using r = cmd.ExecuteReader()
                While r.Read() : names.Add(r.GetString(0)) : End While
            End Using
            For Each n In names
                Dim cols As New List(Of KeyValuePair(Of String, String))
                cmd.CommandText = "PRAGMA table_info(""" & n.Replace("""", """""") & """)"
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim typ = If(r.IsDBNull(2), "", r.GetString(2))
                        If typ = "INTEGER" AndAlso r.GetInt64(5) = 1 Then m.Identity(n) = r.GetString(1)
                        cols.Add(New KeyValuePair(Of String, String)(r.GetString(1), typ.ToLowerInvariant()))
                    End While
                End Using
                m.Tables(n) = cols
            Next
        End Using
        Return m
    End Function

    ' Makes a new database file by running the schema script (cached by script content).
    Private Sub Create(name As String, path As String)
        Directory.CreateDirectory(DataFolder)
        Dim script = If(ScriptPath IsNot Nothing AndAlso File.Exists(ScriptPath), File.ReadAllText(ScriptPath), "")
        If script = "" Then Console.Error.WriteLine("warning: schema script not found (" & ScriptPath & "); database '" & name & "' starts empty")
        Dim hash = Convert.ToHexString(SHA256.HashData(Encoding.UTF8.GetBytes(script & ChrW(0) & File.GetLastWriteTimeUtc(GetType(Session).Assembly.Location).Ticks.ToString()))).Substring(0, 16)
        Dim cacheDir = IO.Path.Combine(IO.Path.GetTempPath(), "sqlserver-stub-cache")
        Dim cached = IO.Path.Combine(cacheDir, hash & ".db")
        If File.Exists(cached) Then
            File.Copy(cached, path, True)
            Console.Error.WriteLine($"database '{name}' created from the cached schema {cached}")
            Return
        End If
        Dim tmp = path & ".new"
        If File.Exists(tmp) Then File.Delete(tmp)
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Using c = Open(tmp, name)
            Using cmd = c.CreateCommand()
                cmd.CommandText = "PRAGMA journal_mode=DELETE; BEGIN"
                cmd.ExecuteNonQuery()
            End Using
            Dim s As New Session(Nothing) With {.Conn = c, .Db = New DatabaseFile With {.Name = name, .Path = tmp, .Schema = New SchemaMap}}
            Dim errors = 0
            For Each batch In Regex.Split(script, "^\s*GO\s*(?:--.*)?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                If batch.Trim() = "" Then Continue For
                Dim stmts As List(Of List(Of Token))
                Try
                    stmts = Lexer.SplitStatements(batch)
                Catch ex As Exception
                    Console.Error.WriteLine("schema script: " & ex.Message) : errors += 1 : Continue For
                End Try
                For Each st In stmts
                    Try
                        s.RunStatement(st, Nothing, True)
                    Catch ex As Exception
                        errors += 1
                        Console.Error.WriteLine("schema script: " & ex.Message & " in: " & Lexer.Render(st, 0, Math.Min(st.Count - 1, 12)))
                    End Try
                Next
            Next
            Using cmd = c.CreateCommand()
                cmd.CommandText = "COMMIT; PRAGMA journal_mode=WAL;"
                cmd.ExecuteNonQuery()
            End Using
            Console.Error.WriteLine($"database '{name}' created from {If(ScriptPath, "(no script)")} in {sw.ElapsedMilliseconds} ms, {errors} statement errors")
        End Using
        SqliteConnection.ClearAllPools()
        If script <> "" Then
            Try
                Directory.CreateDirectory(cacheDir)
                File.Copy(tmp, cached & ".part", True)
                File.Move(cached & ".part", cached, True)
            Catch
            End Try
        End If
        File.Move(tmp, path, True)
    End Sub
End Module

Public Enum ColKind
    Int
    BigInt
    SmallInt
    TinyInt
    Bit
    Float
    DecimalK
    Money
    DateTimeK
    Text
    Blob
End Enum

Public Class ResultColumn
    Public Name As String
    Public Kind As ColKind
    Public Scale As Integer
    Public PadTo As Integer
    Public IsMax As Boolean
End Class

Public Class StmtResult
    Public Columns As List(Of ResultColumn)
    Public Rows As List(Of Object())
    Public Count As Long = -1
    Public CurCmd As Integer
    Public NewDb As String
    Public OldDb As String
    Public Info As String
    Public TranEnv As Integer   ' 8 begin, 9 commit, 10 rollback
End Class

Public Class RpcParam
    Public Name As String
    Public Value As Object
    Public Type As VType
End Class

' One client connection: current database, SQLite connection, transaction.
Public Class Session
    Public Db As DatabaseFile
    Public Conn As SqliteConnection
    Public LoginDb As String
    Public NoCount As Boolean
    Public Shared ReadOnly Trace As Boolean = Environment.GetEnvironmentVariable("SQLSTUB_TRACE") = "1"

    Public Sub New(loginDb As String)
        Me.LoginDb = loginDb
        If loginDb IsNot Nothing Then UseDb(loginDb)
    End Sub

    Public Sub UseDb(name As String)
        Dim target = Databases.GetDb(name)
        If Conn IsNot Nothing Then Conn.Dispose()
        Me.Db = target
        Conn = Databases.Open(target.Path, target.Name)
    End Sub

    Public ReadOnly Property InTran As Boolean
        Get
            Return Conn IsNot Nothing AndAlso SQLitePCL.raw.sqlite3_get_autocommit(Conn.Handle) = 0
        End Get
    End Property

    ' RESETCONNECTION from a pooled client connection.
    Public Sub Reset()
        If InTran Then Exec("ROLLBACK")
        If Not String.Equals(Db.Name, LoginDb, StringComparison.OrdinalIgnoreCase) Then UseDb(LoginDb)
        NoCount = False
    End Sub

    Public Sub Close()
        Try
            If InTran Then Exec("ROLLBACK")
        Catch
        End Try
        Conn?.Dispose()
    End Sub

    Private Sub Exec(sql As String)
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Runs one T-SQL statement; returns its result (Nothing for statements that produce no DONE of their own).
    Public Function RunStatement(stmt As List(Of Token), params As List(Of RpcParam), Optional building As Boolean = False) As StmtResult
        Dim ptypes As New Dictionary(Of String, VType)(StringComparer.OrdinalIgnoreCase)
        If params IsNot Nothing Then
            For Each p In params : ptypes(p.Name) = p.Type : Next
        End If
        Dim tr As New Translator(Db.Schema, ptypes)
        Dim x = tr.Translate(stmt)
        If Trace Then Console.Error.WriteLine("[" & Db.Name & "] " & Lexer.Render(stmt) & vbLf & "   -> " & String.Join(" ; ", x.Sqls))
        Dim r As New StmtResult With {.CurCmd = x.CurCmd}
        Select Case x.Kind
            Case StmtKind.Noop
                If x.NoCount >= 0 Then NoCount = x.NoCount = 1
            Case StmtKind.Print
                r.Info = x.Arg
            Case StmtKind.Use
                If building Then Return r
                r.OldDb = Db.Name
                UseDb(x.Arg)
                r.NewDb = Db.Name
            Case StmtKind.BeginTran
                ' A nested BEGIN TRANSACTION is ignored rather than counted, so the first COMMIT
                ' or ROLLBACK ends everything, while in SQL Server an inner COMMIT only lowers
                ' @@TRANCOUNT. BEGIN IMMEDIATE also takes SQLite's write lock on the whole file at
                ' once, so a second connection's transaction waits up to the 30-second busy
                ' timeout from Open; SQL Server's BEGIN TRANSACTION takes no locks by itself.
                If Not InTran Then Exec("BEGIN IMMEDIATE")
                r.TranEnv = 8
            Case StmtKind.CommitTran
                If Not InTran Then Throw New TsqlException(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                Exec("COMMIT") : r.TranEnv = 9
            Case StmtKind.RollbackTran
                If Not InTran Then Throw New TsqlException(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                Exec("ROLLBACK") : r.TranEnv = 10
            Case StmtKind.Backup
                r.Info = Backup(x.Arg, x.Arg2)
            Case StmtKind.Ddl
                For Each sql In x.Sqls : Exec(sql) : Next
                Db.Schema = Databases.LoadSchema(Conn)
            Case StmtKind.Query
                Dim total As Long = -1
                For Each sql In x.Sqls
                    Dim one = RunQuery(sql, params, tr.ParamContext, x.Hints, x.HintDecls, x.Aliases)
                    If one.Columns IsNot Nothing Then r.Columns = one.Columns : r.Rows = one.Rows
                    If one.Count >= 0 Then total = Math.Max(total, 0) + one.Count
                Next
                If r.Columns IsNot Nothing Then r.Count = r.Rows.Count Else r.Count = total
        End Select
        Return r
    End Function

    Private Function RunQuery(sql As String, params As List(Of RpcParam), ctx As Dictionary(Of String, VType), hints As List(Of VType), hintDecls As List(Of String), aliases As HashSet(Of String)) As StmtResult
        Dim r As New StmtResult
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = sql
            If params IsNot Nothing Then
                For Each p In params
                    If sql.IndexOf(p.Name, StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
                    Dim c = VType.Unknown
                    ctx.TryGetValue(p.Name, c)
                    cmd.Parameters.AddWithValue(p.Name.ToLowerInvariant(), ParamValue(p, c))
                Next
            End If
            Using rd = cmd.ExecuteReader()
                If rd.FieldCount > 0 Then
                    Dim n = rd.FieldCount
                    Dim decls(n - 1) As String
                    For i = 0 To n - 1
                        Try
                            decls(i) = rd.GetDataTypeName(i)
                        Catch
                            decls(i) = ""
                        End Try
                    Next
                    r.Rows = New List(Of Object())
                    While rd.Read()
                        Dim row(n - 1) As Object
                        For i = 0 To n - 1 : row(i) = rd.GetValue(i) : Next
                        r.Rows.Add(row)
                    End While
                    r.Columns = New List(Of ResultColumn)
                    For i = 0 To n - 1
                        Dim hint = If(hints IsNot Nothing AndAlso hints.Count = n, hints(i), VType.Unknown)
                        Dim decl = decls(i)
                        If (decl = "" OrElse decl = "INTEGER" OrElse decl = "REAL" OrElse decl = "TEXT" OrElse decl = "BLOB") AndAlso hintDecls IsNot Nothing AndAlso hintDecls.Count = n AndAlso hintDecls(i) IsNot Nothing Then decl = hintDecls(i)
                        r.Columns.Add(DecideColumn(If(aliases.Contains(rd.GetName(i)), rd.GetName(i), ColumnName(rd.GetName(i))), decl, r.Rows, i, hint))
                    Next
                End If
                r.Count = rd.RecordsAffected
            End Using
        End Using
        Return r
    End Function

    Private Shared Function ColumnName(n As String) As String
        If n Is Nothing Then Return ""
        If n.IndexOfAny("()'+*/|=<>,".ToCharArray()) >= 0 OrElse Regex.IsMatch(n, "^[-\d.]+$") Then Return ""
        Return n
    End Function

    ' Value for a parameter, normalised by the context it is used in.
    Private Shared Function ParamValue(p As RpcParam, ctx As VType) As Object
        Dim v = p.Value
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is String Then
            Dim s = CStr(v)
            If ctx = VType.DateT OrElse (ctx = VType.Unknown AndAlso DateText.IsDmy(s)) Then
                Dim iso = DateText.ToIso(s)
                If iso IsNot Nothing Then Return iso
                If ctx = VType.DateT AndAlso s.Trim() = "" Then Return "1900-01-01 00:00:00"
            ElseIf ctx = VType.Number Then
                Dim l As Long, d As Double
                If Long.TryParse(s.Trim(), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, l) Then Return l
                If Double.TryParse(s.Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then Return d
            End If
        End If
        Return v
    End Function

    Private Shared ReadOnly IsoDate As New Regex("^\d{4}-\d{2}-\d{2}( \d{2}:\d{2}:\d{2}(\.\d{1,3})?)?$", RegexOptions.Compiled)

    ' TDS type of a result column: from the declared type, else from the values.
    Private Shared Function DecideColumn(name As String, decl As String, rows As List(Of Object()), i As Integer, hint As VType) As ResultColumn
        Dim c As New ResultColumn With {.Name = name, .Kind = ColKind.Text}
        Dim d = If(decl, "")
        Dim infer = False
        Select Case True
            Case d = "" OrElse d = "INTEGER" OrElse d = "REAL" OrElse d = "TEXT" OrElse d = "BLOB" : infer = True
            Case d = "int" : c.Kind = ColKind.Int
            Case d = "bigint" : c.Kind = ColKind.BigInt
            Case d = "smallint" : c.Kind = ColKind.SmallInt
            Case d = "tinyint" : c.Kind = ColKind.TinyInt
            Case d = "bit" : c.Kind = ColKind.Bit
            Case d = "float" : c.Kind = ColKind.Float
            Case d.StartsWith("real_decimal") : c.Kind = ColKind.DecimalK : c.Scale = CInt(d.Split("_"c)(3))
            Case d.StartsWith("real_") : c.Kind = ColKind.Money
            Case SchemaMap.Classify(d) = VType.DateT : c.Kind = ColKind.DateTimeK
            Case d.StartsWith("char_") OrElse d.StartsWith("nchar_") : c.PadTo = CInt(d.Substring(d.IndexOf("_"c) + 1))
            Case SchemaMap.Classify(d) = VType.Text
            Case SchemaMap.Classify(d) = VType.Blob : c.Kind = ColKind.Blob
            Case Else : infer = True
        End Select
        Dim anyText = False, anyReal = False, anyLong = False, anyBlob = False, allIso = True, anyVal = False, big = False, scale = 0
        Dim badNumber = False, badDate = False
        For Each row In rows
            Dim v = row(i)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
            anyVal = True
            If TypeOf v Is String Then
                Dim s = CStr(v)
                anyText = True
                If Not IsoDate.IsMatch(s) Then allIso = False
                If c.Kind = ColKind.DateTimeK Then
                    Dim dt As DateTime
                    If Not DateText.TryParse(s, dt) Then badDate = True
                ElseIf c.Kind <> ColKind.Text AndAlso c.Kind <> ColKind.Blob Then
                    Dim x As Double
                    If Not Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, x) Then badNumber = True
                End If
            ElseIf TypeOf v Is Long Then
                anyLong = True : allIso = False
                Dim l = CLng(v)
                If l > Integer.MaxValue OrElse l < Integer.MinValue Then big = True
            ElseIf TypeOf v Is Double Then
                anyReal = True : allIso = False
                Try
                    Dim dec = CDec(CDbl(v))
                    scale = Math.Max(scale, (Decimal.GetBits(dec)(3) >> 16) And &HFF)
                Catch
                End Try
            ElseIf TypeOf v Is Byte() Then
                anyBlob = True : allIso = False
            End If
        Next
        ' SQL Server result columns keep their declared type, but here a column with no type or
        ' only a SQLite storage class takes its type from the returned values, so the same query
        ' can report different types for different data: values 3 and 5 give int, while 3 and 2.5
        ' give decimal with scale 1.
        If infer Then
            If Not anyVal AndAlso hint = VType.DateT Then
                c.Kind = ColKind.DateTimeK
            ElseIf Not anyVal AndAlso hint = VType.Number Then
                c.Kind = ColKind.Int
            ElseIf anyBlob Then
                c.Kind = ColKind.Blob
            ElseIf anyText Then
                c.Kind = If(allIso AndAlso Not anyLong AndAlso Not anyReal, ColKind.DateTimeK, ColKind.Text)
            ElseIf anyReal Then
                c.Kind = ColKind.DecimalK : c.Scale = Math.Min(scale, 10)
            ElseIf anyLong Then
                c.Kind = If(big, ColKind.BigInt, ColKind.Int)
            Else
                c.Kind = ColKind.Text
            End If
        Else
            ' Even a declared type can change here: a value that does not parse makes the column
            ' text, an int column holding a value outside the 32-bit range becomes bigint, and an
            ' integer column holding a fractional value becomes decimal.
            If badNumber OrElse badDate Then c.Kind = ColKind.Text : c.PadTo = 0
            If c.Kind = ColKind.Int AndAlso big Then c.Kind = ColKind.BigInt
            If (c.Kind = ColKind.Int OrElse c.Kind = ColKind.BigInt OrElse c.Kind = ColKind.SmallInt OrElse c.Kind = ColKind.TinyInt) AndAlso anyReal Then c.Kind = ColKind.DecimalK : c.Scale = Math.Min(scale, 10)
            If c.Kind = ColKind.Text AndAlso anyBlob Then c.Kind = ColKind.Blob
        End If
        ' Max length is reported only when some returned value exceeds 4000 characters, whereas
        ' SQL Server takes it from the column's declared type whatever the values are.
        If c.Kind = ColKind.Text Then
            For Each row In rows
                Dim v = row(i)
                If TypeOf v Is String AndAlso CStr(v).Length > 4000 Then c.IsMax = True : Exit For
            Next
        End If
        Return c
    End Function

    ' BACKUP DATABASE x TO DISK = 'path': copies the database file (Windows paths go under DATAFOLDER/backup).
    Private Function Backup(dbName As String, target As String) As String
        Dim src = Databases.GetDb(dbName)
        Dim local As String
        If Regex.IsMatch(target, "^[A-Za-z]:") OrElse target.Contains("\") Then
            local = Path.Combine(Databases.DataFolder, "backup", target.Substring(target.LastIndexOfAny({"\"c, "/"c, ":"c}) + 1))
        ElseIf Path.IsPathRooted(target) Then
            local = target
        Else
            local = Path.Combine(Databases.DataFolder, "backup", target)
        End If
        Dim dir = Path.GetDirectoryName(local)
        If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
        ' An existing backup file is always replaced, whereas SQL Server's BACKUP without INIT
        ' appends a new backup set to the existing media.
        If File.Exists(local) Then File.Delete(local)
        Using c = Databases.Open(src.Path, src.Name)
            Using cmd = c.CreateCommand()
                cmd.CommandText = "VACUUM INTO $p"
                cmd.Parameters.AddWithValue("$p", local)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' The page count is the copy's size in 8 KB pages, at least 1 (a 100000-byte file gives
        ' 12), and the time below is a fixed 0.010 seconds, where SQL Server reports the actual
        ' time taken.
        Dim pages = Math.Max(1, New FileInfo(local).Length \ 8192)
        Return $"Processed {pages} pages for database '{src.Name}', file '{src.Name}' on file 1." & vbLf &
               $"BACKUP DATABASE successfully processed {pages} pages in 0.010 seconds (stand-in copy: {local})."
    End Function
End Class
