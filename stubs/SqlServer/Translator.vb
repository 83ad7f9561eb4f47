' Stand-in for Microsoft SQL Server for WeldaVex's tests and runs: speaks TDS over SQLite.
' T-SQL statement -> SQLite statement translation.
Imports System.Text.RegularExpressions

Public Enum VType
    Unknown
    Text
    Number
    DateT
    Blob
End Enum

Public Enum StmtKind
    Query
    Ddl
    Use
    Backup
    Noop
    BeginTran
    CommitTran
    RollbackTran
    Print
End Enum

Public Class Translated
    Public Kind As StmtKind = StmtKind.Query
    Public Sqls As New List(Of String)
    Public Arg As String
    Public Arg2 As String
    Public CurCmd As Integer = 0
    Public NoCount As Integer = -1   ' 1 = SET NOCOUNT ON, 0 = OFF
    Public Hints As List(Of VType)   ' types of the top-level select items (used when values say nothing)
    Public HintDecls As List(Of String)  ' declared-type equivalents of those items (decimal scale), or Nothing
    Public Aliases As New HashSet(Of String)  ' names given with AS to those items ('1' included, which SQL Server keeps)
End Class

' Table -> ordered columns with declared (SQLite) types.
Public Class SchemaMap
    Public ReadOnly Tables As New Dictionary(Of String, List(Of KeyValuePair(Of String, String)))(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Identity As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Function ColumnType(table As String, col As String) As String
        Dim cols As List(Of KeyValuePair(Of String, String)) = Nothing
        If Not Tables.TryGetValue(table, cols) Then Return Nothing
        For Each c In cols
            If String.Equals(c.Key, col, StringComparison.OrdinalIgnoreCase) Then Return If(c.Value, "")
        Next
        Return Nothing
    End Function

    Public Shared Function Classify(decl As String) As VType
        If String.IsNullOrEmpty(decl) Then Return VType.Unknown
        Dim d = decl.ToLowerInvariant()
        If d.Contains("date") OrElse d.Contains("time") Then Return VType.DateT
        If d.Contains("char") OrElse d.Contains("text") OrElse d = "uniqueidentifier" OrElse d = "xml" OrElse d = "sysname" Then Return VType.Text
        If d.Contains("image") OrElse d.Contains("binary") OrElse d = "blob" Then Return VType.Blob
        If d.Contains("int") OrElse d.Contains("dec") OrElse d.Contains("num") OrElse d.Contains("money") OrElse d.Contains("float") OrElse d.Contains("real") OrElse d = "bit" Then Return VType.Number
        Return VType.Unknown
    End Function
End Class

Public Class Translator
    Private t As List(Of Token)
    Private ReadOnly schema As SchemaMap
    Private ReadOnly paramTypes As Dictionary(Of String, VType)
    Private ReadOnly tables As New List(Of String)
    Private ReadOnly aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly handled As New HashSet(Of Token)
    ' Context each @parameter was found in (Date -> its text is normalised to a stored date).
    Public ReadOnly ParamContext As New Dictionary(Of String, VType)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(schema As SchemaMap, paramTypes As Dictionary(Of String, VType))
        Me.schema = schema
        Me.paramTypes = If(paramTypes, New Dictionary(Of String, VType)(StringComparer.OrdinalIgnoreCase))
    End Sub

    Private Shared Function Op(s As String) As Token
        Return New Token(TK.Op, s)
    End Function
    Private Shared Function Id(s As String) As Token
        Return New Token(TK.Ident, s)
    End Function
    Private Function At(i As Integer) As Token
        Return If(i >= 0 AndAlso i < t.Count, t(i), New Token(TK.Op, ""))
    End Function
    Private Shared Function Unsupported(t As List(Of Token)) As TsqlException
        Return New TsqlException(50000, "Statement not supported by the SQL Server stand-in: " & Lexer.Render(t, 0, Math.Min(t.Count - 1, 8)))
    End Function

    ' ---- entry point ----
    Public Function Translate(stmt As List(Of Token)) As Translated
        t = New List(Of Token)(stmt)
        StripQualifiers()
        Dim r As New Translated
        Select Case t(0).U
            Case "USE"
                r.Kind = StmtKind.Use : r.Arg = At(1).Text
            Case "BACKUP"
                ' Only BACKUP DATABASE is acted on; BACKUP LOG and every other BACKUP form succeed
                ' here doing nothing, where SQL Server performs them.
                If Not At(1).Is("DATABASE") Then r.Kind = StmtKind.Noop : Return r
                r.Kind = StmtKind.Backup : r.Arg = At(2).Text
                Dim k = t.FindIndex(Function(x) x.Kind = TK.Str)
                If k < 0 Then Throw New TsqlException(3201, "Cannot open backup device. BACKUP DATABASE is terminating abnormally.")
                r.Arg2 = t(k).Text
            Case "SET"
                ' Assigning a variable with SET @name fails here, where SQL Server assigns it.
                If At(1).Kind = TK.Param Then Throw Unsupported(t)
                ' Only NOCOUNT is recorded; every other SET option (XACT_ABORT, ANSI_NULLS,
                ' DATEFORMAT and so on) is accepted and has no effect, unlike in SQL Server.
                If At(1).Is("NOCOUNT") Then r.NoCount = If(At(2).Is("ON"), 1, 0)
                r.Kind = StmtKind.Noop
            Case "BEGIN"
                ' A lone BEGIN opens a transaction here, whereas in SQL Server it starts a
                ' BEGIN...END statement block and opens no transaction.
                If t.Count = 1 OrElse At(1).Is("TRAN") OrElse At(1).Is("TRANSACTION") Then r.Kind = StmtKind.BeginTran Else Throw Unsupported(t)
            Case "COMMIT" : r.Kind = StmtKind.CommitTran
            Case "ROLLBACK" : r.Kind = StmtKind.RollbackTran
            Case "PRINT"
                r.Kind = StmtKind.Print
                ' A PRINT argument that is not a string literal is printed as its source text, so
                ' PRINT 1 + 1 shows "1 + 1" here, where SQL Server evaluates it and prints 2.
                r.Arg = If(At(1).Kind = TK.Str, At(1).Text, Lexer.Render(t, 1))
            Case "EXEC", "EXECUTE"
                ' Every EXEC fails with 2812, system procedures such as sp_executesql included,
                ' where SQL Server runs any procedure that exists.
                Throw New TsqlException(2812, "Could not find stored procedure '" & At(1).Text & "'.")
            Case "CREATE"
                CreateStatement(r)
            Case "ALTER"
                AlterStatement(r)
            Case "DROP"
                ' DROP DATABASE succeeds here without dropping anything, unlike in SQL Server.
                If At(1).Is("DATABASE") Then r.Kind = StmtKind.Noop : Return r
                r.Kind = StmtKind.Ddl
                r.Sqls.Add(Lexer.Render(t))
            Case "TRUNCATE"
                ' TRUNCATE becomes DELETE, so SQLite keeps the table's sqlite_sequence value and
                ' the next identity continues after the old rows, whereas TRUNCATE TABLE in SQL
                ' Server resets the identity to its seed.
                r.Sqls.Add("DELETE FROM " & At(2).Render())
                r.CurCmd = &HC4
            Case "SELECT", "INSERT", "UPDATE", "DELETE", "WITH", "("
                r.CurCmd = If(t(0).Is("INSERT"), &HC3, If(t(0).Is("UPDATE"), &HC5, If(t(0).Is("DELETE"), &HC4, &HC1)))
                r.Sqls.Add(TranslateDml())
                If t(0).Is("SELECT") Then r.Hints = SelectHints(r.HintDecls, r.Aliases)
            Case "GO", "DECLARE", "IF", "GRANT", "DBCC", "RESTORE"
                ' GO is a client-tool batch separator that SQL Server itself rejects as incorrect
                ' syntax; here it is accepted and does nothing, while DECLARE, IF, GRANT, DBCC and
                ' RESTORE, which SQL Server runs, are refused.
                If t(0).U = "GO" Then r.Kind = StmtKind.Noop Else Throw Unsupported(t)
            Case Else
                Throw New TsqlException(102, "Incorrect syntax near '" & t(0).Text & "'.")
        End Select
        Return r
    End Function

    ' Removes dbo. and database.dbo. / database.. qualifiers.
    Private Sub StripQualifiers()
        Dim i = 0
        While i < t.Count
            If t(i).IsName AndAlso At(i + 1).Is(".") AndAlso At(i + 2).Is(".") Then
                t.RemoveRange(i, 3) : Continue While
            End If
            If t(i).IsName AndAlso At(i + 1).Is(".") AndAlso At(i + 2).IsName AndAlso At(i + 3).Is(".") AndAlso At(i + 4).IsName AndAlso Not At(i - 1).Is(".") Then
                t.RemoveRange(i, 4) : Continue While
            End If
            If (t(i).Is("dbo") OrElse (t(i).Kind = TK.QIdent AndAlso t(i).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase))) AndAlso At(i + 1).Is(".") AndAlso At(i + 2).IsName AndAlso Not At(i - 1).Is(".") Then
                t.RemoveRange(i, 2) : Continue While
            End If
            ' any COLLATE name -> the case-insensitive collation
            If t(i).Is("COLLATE") AndAlso At(i + 1).IsName AndAlso t(0).U <> "CREATE" AndAlso t(0).U <> "ALTER" Then
                ' Every collation named in a query becomes the same TSQL collation, so a query
                ' compares alike whichever collation it names, where in SQL Server a
                ' case-sensitive and a case-insensitive collation compare 'a' and 'A' differently.
                t(i + 1) = Id("TSQL") : i += 2 : Continue While
            End If
            ' table hints: WITH (NOLOCK)
            If t(i).Is("WITH") AndAlso At(i + 1).Is("(") AndAlso (At(i + 2).Is("NOLOCK") OrElse At(i + 2).Is("READUNCOMMITTED") OrElse At(i + 2).Is("ROWLOCK") OrElse At(i + 2).Is("UPDLOCK") OrElse At(i + 2).Is("HOLDLOCK") OrElse At(i + 2).Is("TABLOCK")) Then
                ' Locking hints are dropped, so NOLOCK, UPDLOCK, HOLDLOCK and the rest change no
                ' locking here, unlike in SQL Server.
                t.RemoveRange(i, Match(i + 1) - i + 1) : Continue While
            End If
            i += 1
        End While
    End Sub

    ' ---- DML ----
    Private Function TranslateDml() As String
        CollectTables()
        If t(0).Is("DELETE") AndAlso Not At(1).Is("FROM") Then t.Insert(1, Id("FROM"))
        If t(0).Is("INSERT") AndAlso Not At(1).Is("INTO") Then t.Insert(1, Id("INTO"))
        ScalarSubqueries()
        SelectLists()
        Functions()
        IntegerAverages()
        Operators()
        If t(0).Is("INSERT") Then InsertValues()
        Literals()
        Return Lexer.Render(t)
    End Function

    Private Function SelectHints(ByRef decls As List(Of String), aliases As HashSet(Of String)) As List(Of VType)
        Dim hints As New List(Of VType)
        decls = New List(Of String)
        Dim j = 1
        If At(j).Is("DISTINCT") OrElse At(j).Is("ALL") Then j += 1
        Dim d = 0, s = j
        For x = j To t.Count
            Dim k = At(x)
            If k.Is("(") Then d += 1
            If k.Is(")") Then d -= 1
            If x = t.Count OrElse (d = 0 AndAlso (k.Is(",") OrElse k.Is("FROM") OrElse k.Is("INTO") OrElse k.Is("WHERE") OrElse k.Is("ORDER") OrElse k.Is("GROUP") OrElse k.Is("UNION") OrElse k.Is("LIMIT"))) Then
                Dim e = x - 1
                If e >= s AndAlso t(e).Is("*") Then Return Nothing
                If e - 1 >= s AndAlso t(e - 1).Is("AS") Then aliases.Add(t(e).Text) : e -= 2
                hints.Add(TypeOfSpan(s, e))
                decls.Add(DeclOfSpan(s, e))
                s = x + 1
                If Not k.Is(",") Then Exit For
            End If
        Next
        Return hints
    End Function

    Private Sub CollectTables()
        Dim fromDepth As New HashSet(Of Integer)
        Dim depth = 0
        For i = 0 To t.Count - 1
            Dim k = t(i)
            If k.Is("(") Then depth += 1 : Continue For
            If k.Is(")") Then fromDepth.Remove(depth) : depth -= 1 : Continue For
            If k.Is("FROM") Then
                fromDepth.Add(depth) : TakeTable(i + 1)
            ElseIf k.Is("JOIN") OrElse k.Is("INTO") OrElse (k.Is("UPDATE") AndAlso i = 0) OrElse (k.Is("DELETE") AndAlso i = 0) Then
                TakeTable(i + 1)
            ElseIf k.Is(",") AndAlso fromDepth.Contains(depth) Then
                TakeTable(i + 1)
            ElseIf k.Is("WHERE") OrElse k.Is("GROUP") OrElse k.Is("ORDER") OrElse k.Is("HAVING") OrElse k.Is("UNION") OrElse k.Is("ON") OrElse k.Is("SET") Then
                fromDepth.Remove(depth)
            End If
        Next
    End Sub

    Private Sub TakeTable(j As Integer)
        If j >= t.Count OrElse Not t(j).IsName Then Return
        Dim name = t(j).Text
        If Not schema.Tables.ContainsKey(name) Then Return
        If Not tables.Contains(name) Then tables.Add(name)
        Dim k = j + 1
        If At(k).Is("AS") Then k += 1
        If At(k).IsName AndAlso Not At(k + 1).Is("(") Then aliases(At(k).Text) = name
    End Sub

    ' TOP n -> LIMIT n; SELECT alias = expr -> expr AS alias.
    Private Sub SelectLists()
        Dim i = 0
        While i < t.Count
            If t(i).Is("SELECT") Then
                Dim j = i + 1
                If At(j).Is("ALL") OrElse At(j).Is("DISTINCT") Then j += 1
                Dim limit As List(Of Token) = Nothing
                If At(j).Is("TOP") Then
                    Dim k = j + 1
                    limit = New List(Of Token)
                    If At(k).Is("(") Then
                        Dim ce = Match(k)
                        limit.AddRange(t.GetRange(k, ce - k + 1)) : k = ce + 1
                    Else
                        limit.Add(t(k)) : k += 1
                    End If
                    ' TOP n PERCENT is cut to a LIMIT of n rows and WITH TIES is dropped, so TOP
                    ' 10 PERCENT of 200 rows returns 10 rows here where SQL Server returns 20, and
                    ' tied rows past the limit are not added.
                    If At(k).Is("PERCENT") Then k += 1
                    If At(k).Is("WITH") AndAlso At(k + 1).Is("TIES") Then k += 2
                    t.RemoveRange(j, k - j)
                End If
                ' select list items
                Dim items As New List(Of Integer()) ' start, end
                Dim depth = 0, s = j, p = j
                While p <= t.Count
                    Dim atEnd = p = t.Count
                    If Not atEnd Then
                        Dim k = t(p)
                        If k.Is("(") Then depth += 1
                        If k.Is(")") Then depth -= 1
                        If depth < 0 Then atEnd = True
                        If depth = 0 AndAlso (k.Is("FROM") OrElse k.Is("INTO") OrElse k.Is("WHERE") OrElse k.Is("GROUP") OrElse k.Is("ORDER") OrElse k.Is("HAVING") OrElse k.Is("UNION") OrElse k.Is("EXCEPT") OrElse k.Is("INTERSECT")) Then atEnd = True
                    End If
                    If atEnd OrElse (depth = 0 AndAlso t(p).Is(",")) Then
                        items.Add({s, p - 1}) : s = p + 1
                        If atEnd Then Exit While
                    End If
                    p += 1
                End While
                For n = items.Count - 1 To 0 Step -1
                    Dim a = items(n)(0), b = items(n)(1)
                    If b = a + 2 AndAlso t(a).IsName AndAlso t(a + 1).Is(".") AndAlso t(b).IsName Then
                        ' t.col gets its name as alias, so ORDER BY col finds it as SQL Server does
                        t.Insert(b + 1, New Token(TK.QIdent, t(b).Text)) : t.Insert(b + 1, Id("AS"))
                    ElseIf b = a AndAlso t(a).IsName Then
                        ' a bare column is named as written (SQLite would give the declared name)
                        t.Insert(b + 1, New Token(TK.QIdent, t(a).Text)) : t.Insert(b + 1, Id("AS"))
                    ElseIf b >= a + 2 AndAlso (t(a).IsName OrElse t(a).Kind = TK.Str) AndAlso t(a + 1).Is("=") Then
                        Dim aliasTok = New Token(TK.QIdent, t(a).Text)
                        t.RemoveRange(a, 2)
                        t.Insert(b - 1, aliasTok) : t.Insert(b - 1, Id("AS"))
                    End If
                Next
                If limit IsNot Nothing Then
                    Dim e = ScopeEnd(i)
                    t.InsertRange(e, limit) : t.Insert(e, Id("LIMIT"))
                End If
            End If
            i += 1
        End While
    End Sub

    ' (SELECT x FROM ...) used as a value -> (SELECT tone(x, count(*) OVER ()) FROM ...): SQL Server
    ' refuses such a subquery when it returns more than one row (error 512), where SQLite takes the first.
    Private Sub ScalarSubqueries()
        For i = t.Count - 2 To 1 Step -1
            If Not (t(i).Is("(") AndAlso t(i + 1).Is("SELECT")) Then Continue For
            Dim p = t(i - 1)
            If Not (p.Kind = TK.Op OrElse p.Is("SELECT") OrElse p.Is("THEN") OrElse p.Is("ELSE") OrElse p.Is("WHEN") OrElse p.Is("AND") OrElse p.Is("OR")) Then Continue For
            If (p.Is("(") AndAlso At(i - 2).Is("IN")) OrElse p.Is(")") Then Continue For
            If p.Is(",") Then
                ' a derived table in a FROM list is not a value
                Dim d = 0, j = i - 1
                While j >= 0 AndAlso Not (d = 0 AndAlso (t(j).Is("FROM") OrElse t(j).Is("SELECT") OrElse t(j).Is("VALUES") OrElse t(j).Is("SET") OrElse t(j).Is("WHERE") OrElse t(j).Is("BY")))
                    If t(j).Is(")") Then d += 1
                    If t(j).Is("(") Then d -= 1
                    If d < 0 Then Exit While
                    j -= 1
                End While
                If j >= 0 AndAlso d = 0 AndAlso t(j).Is("FROM") Then Continue For
            End If
            ' Subqueries with DISTINCT or TOP, like those with SELECT * or a set operator below,
            ' keep SQLite's first-row answer when they return several rows, where SQL Server
            ' raises error 512.
            If At(i + 2).Is("DISTINCT") OrElse At(i + 2).Is("TOP") Then Continue For
            Dim e = Match(i), x = i + 2, depth = 0, fromAt = -1, scalar = True
            While x < e
                If t(x).Is("(") Then depth += 1
                If t(x).Is(")") Then depth -= 1
                If depth = 0 AndAlso fromAt < 0 AndAlso t(x).Is(",") Then scalar = False
                If depth = 0 AndAlso fromAt < 0 AndAlso t(x).Is("FROM") Then fromAt = x
                If depth = 0 AndAlso (t(x).Is("UNION") OrElse t(x).Is("EXCEPT") OrElse t(x).Is("INTERSECT")) Then scalar = False
                x += 1
            End While
            If Not scalar OrElse fromAt < 0 OrElse At(fromAt - 1).Is("*") Then Continue For
            Dim last = If(At(fromAt - 2).Is("AS"), fromAt - 3, fromAt - 1)
            t.InsertRange(last + 1, {Op(","), Id("count"), Op("("), Op("*"), Op(")"), Id("OVER"), Op("("), Op(")"), Op(")")})
            t.InsertRange(i + 2, {Id("tone"), Op("(")})
        Next
    End Sub

    ' Index of the ')' closing the group that contains i, or t.Count.
    Private Function ScopeEnd(i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).Is("(") Then d += 1
            If t(j).Is(")") Then
                d -= 1
                If d < 0 Then Return j
            End If
        Next
        Return t.Count
    End Function

    Private Shared ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "ifnull"}, {"LEFT", "tleft"}, {"RIGHT", "tright"}, {"GETDATE", "tgetdate"}, {"SYSDATETIME", "tgetdate"},
        {"GETUTCDATE", "tgetutcdate"}, {"LEN", "tlen"}, {"CHARINDEX", "tcharindex"}, {"REPLACE", "treplace"},
        {"UPPER", "tupper"}, {"LOWER", "tlower"}, {"STR", "tstr"}, {"YEAR", "tyear"}, {"MONTH", "tmonth"}, {"DAY", "tday"},
        {"SPACE", "tspace"}, {"REPLICATE", "treplicate"}, {"DATALENGTH", "tdatalength"}, {"CEILING", "tceiling"},
        {"FLOOR", "tfloor"}, {"POWER", "tpower"}, {"ROUND", "tround"}, {"NEWID", "tnewid"}, {"COUNT_BIG", "count"},
        {"SCOPE_IDENTITY", "last_insert_rowid"}, {"ISNUMERIC", "tisnumeric"}, {"ASCII", "tascii"}, {"SUBSTRING", "tsubstring"},
        {"CONCAT", "tconcat"}, {"ABS", "tabs"}, {"ISDATE", "tisdate"}, {"DB_NAME", "tdbname"}, {"LTRIM", "tltrim"}, {"RTRIM", "trtrim"}}

    Private Sub Functions()
        Dim i = 0
        While i < t.Count
            Dim k = t(i)
            If k.Kind = TK.Param AndAlso Not k.Text.StartsWith("@@") Then
                t(i) = New Token(TK.Param, k.Text.ToLowerInvariant())
            ElseIf k.Kind = TK.Param Then
                Select Case k.Text.ToUpperInvariant()
                    Case "@@IDENTITY" : t(i) = Id("last_insert_rowid()")
                    ' changes() counts only the rows written by the last INSERT, UPDATE or DELETE,
                    ' so after a SELECT this does not give the number of rows selected, as
                    ' @@ROWCOUNT does in SQL Server.
                    Case "@@ROWCOUNT" : t(i) = Id("changes()")
                    Case "@@VERSION" : t(i) = New Token(TK.Str, "Microsoft SQL Server 2019 (stand-in over SQLite)")
                    ' @@TRANCOUNT and @@ERROR are always 0 and @@SPID is always 51 here; in SQL
                    ' Server they give the open transaction count, the last statement's error
                    ' number and the session id.
                    Case "@@TRANCOUNT", "@@ERROR" : t(i) = New Token(TK.Num, "0")
                    Case "@@SPID" : t(i) = New Token(TK.Num, "51")
                End Select
            ElseIf k.Kind = TK.Ident AndAlso (k.Is("CURRENT_TIMESTAMP")) Then
                t(i) = Id("tgetdate()")
            ElseIf k.Kind = TK.Ident AndAlso At(i + 1).Is("(") AndAlso Not At(i - 1).Is(".") Then
                Dim nm As String = Nothing
                If Renames.TryGetValue(k.Text, nm) Then
                    t(i) = Id(nm)
                Else
                    Select Case k.U
                        Case "DATEPART", "DATEDIFF", "DATEADD", "DATENAME"
                            t(i) = Id("t" & k.Text.ToLowerInvariant())
                            If At(i + 2).Kind = TK.Ident Then t(i + 2) = New Token(TK.Str, At(i + 2).Text)
                        Case "CONVERT", "TRY_CONVERT"
                            Dim close = Match(i + 1)
                            Dim c = TopComma(i + 2, close)
                            If c > 0 Then
                                Dim typ = Lexer.Render(t, i + 2, c - 1).Replace(" ", "")
                                t.RemoveRange(i + 2, c - i - 2)
                                t.Insert(i + 2, New Token(TK.Str, typ))
                            End If
                            t(i) = Id("tconvert")
                        Case "IDENT_CURRENT"
                            ' the last identity value of the table, which SQLite keeps in sqlite_sequence
                            t.RemoveRange(i, 2)
                            t.InsertRange(i, {Op("("), Id("SELECT"), Id("seq"), Id("FROM"), Id("sqlite_sequence"), Id("WHERE"), Id("name"), Op("=")})
                            t.InsertRange(i + 9, {Id("COLLATE"), Id("NOCASE")})
                        Case "CAST", "TRY_CAST"
                            Dim close = Match(i + 1)
                            Dim a = -1, d = 0
                            For j = i + 2 To close - 1
                                If t(j).Is("(") Then d += 1
                                If t(j).Is(")") Then d -= 1
                                If d = 0 AndAlso t(j).Is("AS") Then a = j
                            Next
                            If a > 0 Then
                                Dim typ = Lexer.Render(t, a + 1, close - 1).Replace(" ", "")
                                t.RemoveRange(a, close - a)
                                t.Insert(i + 2, Op(",")) : t.Insert(i + 2, New Token(TK.Str, typ))
                            End If
                            t(i) = Id("tconvert")
                    End Select
                End If
            End If
            i += 1
        End While
    End Sub

    ' AVG of an integer column is an integer in SQL Server.
    Private Sub IntegerAverages()
        For i = t.Count - 2 To 0 Step -1
            If t(i).Is("avg") AndAlso t(i + 1).Is("(") AndAlso Not At(i + 2).Is("DISTINCT") Then
                Dim close = Match(i + 1)
                Dim d = DeclOfSpan(i + 2, close - 1)
                If d = "int" OrElse d = "integer" OrElse d = "bigint" OrElse d = "smallint" OrElse d = "tinyint" Then
                    t.Insert(close + 1, Op(")")) : t.Insert(close + 1, Id("INTEGER")) : t.Insert(close + 1, Id("AS"))
                    t.Insert(i, Op("(")) : t.Insert(i, Id("CAST"))
                End If
            End If
        Next
    End Sub

    Private Function TopComma(from As Integer, upto As Integer) As Integer
        Dim d = 0
        For j = from To upto - 1
            If t(j).Is("(") Then d += 1
            If t(j).Is(")") Then d -= 1
            If d = 0 AndAlso t(j).Is(",") Then Return j
        Next
        Return -1
    End Function

    ' '+' between strings -> '||'; date +/- number -> tplus/tminus.
    Private Sub Operators()
        Dim i = 0
        While i < t.Count
            Dim k = t(i)
            If k.Kind = TK.Op AndAlso (k.Text = "+" OrElse k.Text = "-") AndAlso IsBinary(i) Then
                Dim ls = OperandStart(i - 1), re = OperandEnd(i + 1)
                If ls >= 0 AndAlso re >= 0 Then
                    Dim tl = TypeOfSpan(ls, i - 1), tr = TypeOfSpan(i + 1, re)
                    If k.Text = "+" AndAlso ((tl = VType.Text AndAlso (tr = VType.Text OrElse tr = VType.Unknown)) OrElse (tr = VType.Text AndAlso tl = VType.Unknown)) Then
                        t(i) = Op("||")
                    ElseIf tl = VType.DateT OrElse tr = VType.DateT Then
                        t(i) = Op(",")
                        t.Insert(re + 1, Op(")"))
                        t.Insert(ls, Op("(")) : t.Insert(ls, Id(If(k.Text = "+", "tplus", "tminus")))
                        i += 2
                    End If
                End If
            ElseIf k.Kind = TK.Op AndAlso k.Text = "/" AndAlso IsBinary(i) Then
                ' a divisor of zero is an error in SQL Server (8134), where SQLite gives NULL
                Dim re = OperandEnd(i + 1)
                If re >= 0 Then
                    t.Insert(re + 1, Op(")")) : t.Insert(i + 1, Op("(")) : t.Insert(i + 1, Id("tnz"))
                    i += 2
                End If
            End If
            i += 1
        End While
    End Sub

    Private Function IsBinary(i As Integer) As Boolean
        If i = 0 Then Return False
        Dim p = t(i - 1)
        Return p.Is(")") OrElse p.Is("END") OrElse p.Is("NULL") OrElse p.IsName OrElse p.Kind = TK.Str OrElse p.Kind = TK.Num OrElse p.Kind = TK.Param
    End Function

    ' INSERT: explicit column list when the table has an identity column; literal context per column.
    Private Sub InsertValues()
        Dim name = At(2).Text
        Dim cols As New List(Of String)
        Dim p = 3
        If At(3).Is("(") Then
            Dim ce = Match(3)
            For j = 4 To ce - 1
                If t(j).IsName Then cols.Add(t(j).Text)
            Next
            p = ce + 1
        ElseIf schema.Tables.ContainsKey(name) Then
            Dim ident As String = Nothing
            schema.Identity.TryGetValue(name, ident)
            For Each c In schema.Tables(name)
                If Not String.Equals(c.Key, ident, StringComparison.OrdinalIgnoreCase) Then cols.Add(c.Key)
            Next
            If ident IsNot Nothing AndAlso (At(3).Is("VALUES") OrElse At(3).Is("SELECT")) Then
                Dim list As New List(Of Token) From {Op("(")}
                For Each c In cols
                    If list.Count > 1 Then list.Add(Op(","))
                    list.Add(New Token(TK.QIdent, c))
                Next
                list.Add(Op(")"))
                t.InsertRange(3, list)
                p = 3 + list.Count
            End If
        End If
        If Not At(p).Is("VALUES") Then Return
        p += 1
        While At(p).Is("(")
            Dim ce = Match(p)
            Dim n = 0, s = p + 1, d = 0
            For j = p + 1 To ce
                If t(j).Is("(") Then d += 1
                If t(j).Is(")") AndAlso j < ce Then d -= 1
                If j = ce OrElse (d = 0 AndAlso t(j).Is(",")) Then
                    If j - s = 1 AndAlso n < cols.Count AndAlso (t(s).Kind = TK.Str OrElse t(s).Kind = TK.Param) Then
                        ApplyContext(s, SchemaMap.Classify(schema.ColumnType(name, cols(n))))
                        handled.Add(t(s))
                    End If
                    n += 1 : s = j + 1
                End If
            Next
            p = ce + 1
            If At(p).Is(",") Then p += 1
        End While
    End Sub

    ' Quoted values compared with / assigned to typed expressions.
    Private Sub Literals()
        For i = 0 To t.Count - 1
            Dim k = t(i)
            ' text expression = number (SUBSTRING(nfe, 8, 2) = 12): SQL Server converts the text to a
            ' number; here the number's digits, as written, are compared as text
            If k.Kind = TK.Num AndAlso i > 1 AndAlso (t(i - 1).Is("=") OrElse t(i - 1).Is("<>")) AndAlso Not k.Text.StartsWith("X'") Then
                Dim s = OperandStart(i - 2)
                If s >= 0 AndAlso TypeOfSpan(s, i - 2) = VType.Text Then t(i) = New Token(TK.Str, k.Text)
                Continue For
            End If
            If (k.Kind <> TK.Str AndAlso k.Kind <> TK.Param) OrElse handled.Contains(k) Then Continue For
            If k.Kind = TK.Param AndAlso k.Text.StartsWith("@@") Then Continue For
            Dim ctx = VType.Unknown
            If i > 0 AndAlso IsCmp(t(i - 1)) Then
                Dim s = OperandStart(i - 2)
                If s >= 0 Then ctx = TypeOfSpan(s, i - 2)
            ElseIf IsCmp(At(i + 1)) Then
                Dim e = OperandEnd(i + 2)
                If e >= 0 Then ctx = TypeOfSpan(i + 2, e)
            ElseIf At(i - 1).Is("BETWEEN") Then
                Dim s = OperandStart(i - 2)
                If s >= 0 Then ctx = TypeOfSpan(s, i - 2)
            ElseIf At(i - 1).Is("AND") AndAlso At(i - 3).Is("BETWEEN") Then
                Dim s = OperandStart(i - 4)
                If s >= 0 Then ctx = TypeOfSpan(s, i - 4)
            ElseIf At(i - 1).Is("(") OrElse At(i - 1).Is(",") Then
                ' IN ( 'a', 'b' )
                Dim d = 0, j = i - 1
                While j >= 0
                    If t(j).Is(")") Then d += 1
                    If t(j).Is("(") Then
                        If d = 0 Then Exit While
                        d -= 1
                    End If
                    j -= 1
                End While
                If j > 0 AndAlso t(j - 1).Is("IN") Then
                    Dim s = OperandStart(j - 2)
                    If s >= 0 Then ctx = TypeOfSpan(s, j - 2)
                ElseIf j > 0 AndAlso (t(j - 1).Is("ifnull") OrElse t(j - 1).Is("coalesce")) AndAlso At(i - 1).Is(",") Then
                    ' ISNULL(datecol, '') -> the literal takes the first argument's type
                    Dim c = TopComma(j + 1, i)
                    If c > j + 1 Then ctx = TypeOfSpan(j + 1, c - 1)
                    If ctx = VType.DateT AndAlso DateText.ToIso(k.Text) Is Nothing AndAlso k.Text.Trim() <> "" Then ctx = VType.Unknown
                End If
            End If
            ApplyContext(i, ctx)
        Next
    End Sub

    Private Shared Function IsCmp(k As Token) As Boolean
        If k.Kind <> TK.Op Then Return False
        Select Case k.Text
            Case "=", "<>", "!=", "<", ">", "<=", ">=" : Return True
        End Select
        Return False
    End Function

    Private Shared ReadOnly CleanNumber As New Regex("^\s*[-+]?(\d+(\.\d*)?|\.\d+)\s*$", RegexOptions.Compiled)
    Private Shared ReadOnly CommaNumber As New Regex("^\s*[-+]?\d+,\d+\s*$", RegexOptions.Compiled)

    Private Sub ApplyContext(i As Integer, ctx As VType)
        Dim k = t(i)
        If k.Kind = TK.Param Then
            Dim old As VType
            If ParamContext.TryGetValue(k.Text, old) AndAlso old = VType.Text Then Return
            If ctx <> VType.Unknown OrElse Not ParamContext.ContainsKey(k.Text) Then ParamContext(k.Text) = ctx
            Return
        End If
        Dim v = k.Text
        Select Case ctx
            Case VType.DateT
                Dim iso = DateText.ToIso(v)
                If iso IsNot Nothing Then
                    t(i) = New Token(TK.Str, iso)
                ElseIf v.Trim() = "" Then
                    t(i) = New Token(TK.Str, "1900-01-01 00:00:00")
                Else
                    Throw New TsqlException(241, "Conversion failed when converting date and/or time from character string.")
                End If
            Case VType.Number
                If CleanNumber.IsMatch(v) Then
                    Dim s = v.Trim()
                    If s.StartsWith("+") Then s = s.Substring(1)
                    If s.StartsWith(".") Then s = "0" & s
                    If s.StartsWith("-.") Then s = "-0" & s.Substring(1)
                    If s.EndsWith(".") Then s &= "0"
                    t(i) = New Token(TK.Num, s)
                ElseIf v.Trim() = "" Then
                    ' '' becomes 0 in every numeric context here; SQL Server gives 0 for int and
                    ' float but fails when converting '' to decimal or numeric.
                    t(i) = New Token(TK.Num, "0")   ' SQL Server reads '' as 0
                ElseIf v.Trim().Equals("true", StringComparison.OrdinalIgnoreCase) OrElse v.Trim().Equals("false", StringComparison.OrdinalIgnoreCase) Then
                    ' 'true' and 'false' become 1 and 0 in any numeric context here, where SQL
                    ' Server converts them only to bit and fails for int or decimal.
                    t(i) = New Token(TK.Num, If(v.Trim().Length = 4, "1", "0"))
                ElseIf CommaNumber.IsMatch(v) Then
                    Throw New TsqlException(8114, "Error converting data type varchar to numeric.")
                Else
                    ' This error names int for every numeric column, decimal, money and float
                    ' included, where SQL Server names the actual target type.
                    Throw New TsqlException(245, "Conversion failed when converting the varchar value '" & v & "' to data type int.")
                End If
            Case VType.Unknown
                If DateText.IsDmy(v) Then
                    Dim iso = DateText.ToIso(v)
                    If iso IsNot Nothing Then t(i) = New Token(TK.Str, iso)
                End If
        End Select
    End Sub

    ' ---- expression helpers ----
    Private Function Match(i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).Is("(") Then d += 1
            If t(j).Is(")") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return t.Count - 1
    End Function

    Private Function MatchBack(i As Integer) As Integer
        Dim d = 0
        For j = i To 0 Step -1
            If t(j).Is(")") Then d += 1
            If t(j).Is("(") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return 0
    End Function

    Private Function MatchCase(i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).Kind = TK.Ident AndAlso t(j).Is("CASE") Then d += 1
            If t(j).Kind = TK.Ident AndAlso t(j).Is("END") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return t.Count - 1
    End Function

    Private Function MatchCaseBack(i As Integer) As Integer
        Dim d = 0
        For j = i To 0 Step -1
            If t(j).Kind = TK.Ident AndAlso t(j).Is("END") Then d += 1
            If t(j).Kind = TK.Ident AndAlso t(j).Is("CASE") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return 0
    End Function

    ' Start index of the operand that ends at e.
    Private Function OperandStart(e As Integer) As Integer
        If e < 0 OrElse e >= t.Count Then Return -1
        Dim k = t(e)
        If k.Is(")") Then
            Dim s = MatchBack(e)
            If s > 0 AndAlso t(s - 1).IsName Then s -= 1
            Return s
        End If
        If k.Kind = TK.Ident AndAlso k.Is("END") Then Return MatchCaseBack(e)
        If k.IsName Then
            Dim s = e
            While s >= 2 AndAlso t(s - 1).Is(".") AndAlso t(s - 2).IsName : s -= 2 : End While
            Return s
        End If
        If k.Kind = TK.Str OrElse k.Kind = TK.Num OrElse k.Kind = TK.Param OrElse k.Is("NULL") Then Return e
        Return -1
    End Function

    ' End index of the operand that starts at s.
    Private Function OperandEnd(s As Integer) As Integer
        If s < 0 OrElse s >= t.Count Then Return -1
        Dim k = t(s)
        If k.Kind = TK.Op AndAlso (k.Text = "-" OrElse k.Text = "+") Then Return OperandEnd(s + 1)
        If k.Is("(") Then Return Match(s)
        If k.Kind = TK.Ident AndAlso k.Is("CASE") Then Return MatchCase(s)
        If k.IsName Then
            If At(s + 1).Is("(") Then Return Match(s + 1)
            Dim e = s
            While e + 2 < t.Count AndAlso t(e + 1).Is(".") AndAlso t(e + 2).IsName : e += 2 : End While
            Return e
        End If
        If k.Kind = TK.Str OrElse k.Kind = TK.Num OrElse k.Kind = TK.Param OrElse k.Is("NULL") Then Return s
        Return -1
    End Function

    Private Function TypeOfSpan(s As Integer, e As Integer) As VType
        If s < 0 OrElse e < s OrElse e >= t.Count Then Return VType.Unknown
        If OperandEnd(s) = e Then Return TypeOfPrimary(s, e)
        Return TypeOfExpr(s, e)
    End Function

    Private Function TypeOfExpr(s As Integer, e As Integer) As VType
        Dim hasDate = False, hasText = False, hasNum = False, mulDiv = False
        Dim i = s
        While i <= e
            Dim k = t(i)
            If IsCmp(k) OrElse k.Is("AND") OrElse k.Is("OR") OrElse k.Is("NOT") OrElse k.Is("IS") OrElse k.Is("LIKE") OrElse k.Is("IN") OrElse k.Is("BETWEEN") OrElse k.Is("EXISTS") Then Return VType.Number
            If k.Is("||") Then Return VType.Text
            If k.Is("*") OrElse k.Is("/") OrElse k.Is("%") Then mulDiv = True : i += 1 : Continue While
            If k.Is("+") OrElse k.Is("-") Then i += 1 : Continue While
            Dim pe = OperandEnd(i)
            If pe < i OrElse pe > e Then i += 1 : Continue While
            Select Case TypeOfPrimary(i, pe)
                Case VType.DateT : hasDate = True
                Case VType.Text : hasText = True
                Case VType.Number : hasNum = True
            End Select
            i = pe + 1
        End While
        If mulDiv Then Return VType.Number
        If hasDate Then Return VType.DateT
        If hasNum Then Return VType.Number
        If hasText Then Return VType.Text
        Return VType.Unknown
    End Function

    Private Shared ReadOnly NumberFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "tyear", "tmonth", "tday", "tdatepart", "tdatediff", "tlen", "tdatalength", "tcharindex", "count", "row_number", "rank",
        "dense_rank", "tabs", "abs", "tround", "round", "tfloor", "tceiling", "tpower", "sign", "tascii", "last_insert_rowid",
        "sum", "avg", "total", "tisnumeric", "tisdate", "length", "instr", "unicode", "patindex", "changes"}
    Private Shared ReadOnly TextFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "tleft", "tright", "tsubstring", "substr", "substring", "tltrim", "trtrim", "ltrim", "rtrim", "trim", "tupper", "tlower",
        "upper", "lower", "treplace", "tstr", "char", "nchar", "tspace", "treplicate", "reverse", "stuff", "tconcat", "format",
        "tdatename", "tnewid", "tdbname", "quotename"}
    Private Shared ReadOnly DateFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "tgetdate", "tgetutcdate", "tdateadd", "tplus", "eomonth", "datefromparts"}

    Private Function TypeOfPrimary(s As Integer, e As Integer) As VType
        Dim k = t(s)
        If k.Kind = TK.Op AndAlso (k.Text = "-" OrElse k.Text = "+") Then Return TypeOfSpan(s + 1, e)
        Select Case k.Kind
            Case TK.Str : Return VType.Text
            Case TK.Num : Return If(k.Text.StartsWith("X'"), VType.Blob, VType.Number)
            Case TK.Param
                Dim v As VType
                If k.Text.StartsWith("@@") Then Return VType.Number
                Return If(paramTypes.TryGetValue(k.Text, v), v, VType.Unknown)
        End Select
        If k.Is("NULL") Then Return VType.Unknown
        If k.Is("(") Then
            If At(s + 1).Is("SELECT") Then Return TypeOfSelectItem(s + 1, e - 1)
            Return TypeOfSpan(s + 1, e - 1)
        End If
        If k.Kind = TK.Ident AndAlso k.Is("CASE") Then
            Dim d = 0, pd = 0
            For j = s + 1 To e
                If t(j).Is("(") Then pd += 1
                If t(j).Is(")") Then pd -= 1
                If t(j).Kind = TK.Ident AndAlso t(j).Is("CASE") Then d += 1
                If t(j).Kind = TK.Ident AndAlso t(j).Is("END") Then d -= 1
                If d = 0 AndAlso pd = 0 AndAlso t(j).Is("THEN") Then
                    Dim x = j + 1, pd2 = 0, d2 = 0
                    While x < e
                        If t(x).Is("(") Then pd2 += 1
                        If t(x).Is(")") Then pd2 -= 1
                        If t(x).Kind = TK.Ident AndAlso t(x).Is("CASE") Then d2 += 1
                        If t(x).Kind = TK.Ident AndAlso t(x).Is("END") Then d2 -= 1
                        If pd2 = 0 AndAlso d2 = 0 AndAlso (t(x).Is("WHEN") OrElse t(x).Is("ELSE")) Then Exit While
                        x += 1
                    End While
                    Return TypeOfSpan(j + 1, x - 1)
                End If
            Next
            Return VType.Unknown
        End If
        If k.IsName AndAlso At(s + 1).Is("(") Then Return FunctionType(k.Text, s + 1, e)
        If k.IsName Then
            If e = s Then Return ResolveColumn(Nothing, k.Text)
            Return ResolveColumn(t(e - 2).Text, t(e).Text)
        End If
        Return VType.Unknown
    End Function

    Private Function FunctionType(name As String, open As Integer, close As Integer) As VType
        If NumberFuncs.Contains(name) Then Return VType.Number
        If TextFuncs.Contains(name) Then Return VType.Text
        If DateFuncs.Contains(name) Then Return VType.DateT
        Dim args As New List(Of Integer()) ' start, end
        Dim d = 0, s = open + 1
        For j = open + 1 To close
            If t(j).Is("(") Then d += 1
            If t(j).Is(")") AndAlso j < close Then d -= 1
            If j = close OrElse (d = 0 AndAlso t(j).Is(",")) Then
                If j > s Then args.Add({s, j - 1})
                s = j + 1
            End If
        Next
        Select Case name.ToLowerInvariant()
            Case "tconvert"
                If args.Count > 0 AndAlso t(args(0)(0)).Kind = TK.Str Then Return SchemaMap.Classify(MapType(t(args(0)(0)).Text).Decl)
            Case "ifnull", "coalesce", "min", "max", "nullif", "tone", "tnz"
                For Each a In args
                    Dim v = TypeOfSpan(a(0), a(1))
                    If v <> VType.Unknown Then Return v
                Next
            Case "iif"
                If args.Count > 1 Then Return TypeOfSpan(args(1)(0), args(1)(1))
            Case "tminus"
                If args.Count > 1 AndAlso TypeOfSpan(args(1)(0), args(1)(1)) = VType.DateT Then Return VType.Number
                Return VType.DateT
        End Select
        Return VType.Unknown
    End Function

    Private Function TypeOfSelectItem(s As Integer, e As Integer) As VType
        Dim j = s + 1
        If At(j).Is("DISTINCT") OrElse At(j).Is("ALL") Then j += 1
        If At(j).Is("TOP") Then j += 2
        Dim d = 0, x = j
        While x <= e
            If t(x).Is("(") Then d += 1
            If t(x).Is(")") Then d -= 1
            If d = 0 AndAlso (t(x).Is(",") OrElse t(x).Is("FROM") OrElse t(x).Is("LIMIT")) Then Exit While
            x += 1
        End While
        Dim last = x - 1
        If last - 1 >= j AndAlso At(last - 1).Is("AS") Then last -= 2
        Return TypeOfSpan(j, last)
    End Function

    ' Declared type (as stored in SQLite) that SQL Server would give an expression; Nothing if not known.
    Private Function DeclOfSpan(s As Integer, e As Integer) As String
        If s < 0 OrElse e < s OrElse e >= t.Count Then Return Nothing
        If OperandEnd(s) = e Then Return DeclOfPrimary(s, e)
        Dim acc As String = Nothing, op As String = Nothing, first = True
        Dim i = s
        While i <= e
            Dim k = t(i)
            If IsCmp(k) OrElse k.Is("AND") OrElse k.Is("OR") OrElse k.Is("NOT") OrElse k.Is("IS") OrElse k.Is("LIKE") OrElse k.Is("IN") OrElse k.Is("||") Then Return Nothing
            If k.Kind = TK.Op AndAlso (k.Text = "+" OrElse k.Text = "-" OrElse k.Text = "*" OrElse k.Text = "/" OrElse k.Text = "%") AndAlso Not first Then
                op = k.Text : i += 1 : Continue While
            End If
            Dim pe = OperandEnd(i)
            If pe < i OrElse pe > e Then Return Nothing
            Dim d = DeclOfPrimary(i, pe)
            acc = If(first, d, Combine(acc, op, d))
            first = False
            i = pe + 1
        End While
        Return acc
    End Function

    Private Shared Function ScaleOf(d As String) As Integer
        If d.StartsWith("real_decimal") Then Return CInt(d.Split("_"c)(3))
        If d.StartsWith("real_") Then Return 4
        Return 0
    End Function

    Private Shared Function Combine(a As String, op As String, b As String) As String
        If a Is Nothing OrElse b Is Nothing OrElse op Is Nothing Then Return Nothing
        Dim ints = {"int", "integer", "bigint", "smallint", "tinyint", "bit"}
        If a = "float" OrElse b = "float" Then Return "float"
        If Not (ints.Contains(a) OrElse a.StartsWith("real_")) OrElse Not (ints.Contains(b) OrElse b.StartsWith("real_")) Then Return Nothing
        If ints.Contains(a) AndAlso ints.Contains(b) Then Return If(a = "bigint" OrElse b = "bigint", "bigint", "int")
        If op = "/" OrElse op = "%" Then Return Nothing
        If a.StartsWith("real_money") AndAlso (b.StartsWith("real_money") OrElse ints.Contains(b)) Then Return "real_money"
        If b.StartsWith("real_money") AndAlso ints.Contains(a) Then Return "real_money"
        Dim sc = If(op = "*", ScaleOf(a) + ScaleOf(b), Math.Max(ScaleOf(a), ScaleOf(b)))
        Return "real_decimal_38_" & Math.Min(sc, 18)
    End Function

    Private Function DeclOfPrimary(s As Integer, e As Integer) As String
        Dim k = t(s)
        If k.Kind = TK.Op AndAlso (k.Text = "-" OrElse k.Text = "+") Then Return DeclOfSpan(s + 1, e)
        If k.Kind = TK.Num Then
            If k.Text.StartsWith("X'") Then Return Nothing
            Dim dot = k.Text.IndexOf("."c)
            If k.Text.Contains("e") OrElse k.Text.Contains("E") Then Return "float"
            Return If(dot < 0, "int", "real_decimal_38_" & (k.Text.Length - dot - 1))
        End If
        If k.Kind <> TK.Ident AndAlso k.Kind <> TK.QIdent AndAlso Not k.Is("(") Then Return Nothing
        If k.Is("(") Then
            If At(s + 1).Is("SELECT") Then
                Dim j = s + 2
                If At(j).Is("DISTINCT") OrElse At(j).Is("ALL") Then j += 1
                Dim d = 0, x = j
                While x < e
                    If t(x).Is("(") Then d += 1
                    If t(x).Is(")") Then d -= 1
                    If d = 0 AndAlso (t(x).Is(",") OrElse t(x).Is("FROM") OrElse t(x).Is("LIMIT")) Then Exit While
                    x += 1
                End While
                Dim last = x - 1
                If last - 1 >= j AndAlso At(last - 1).Is("AS") Then last -= 2
                Return DeclOfSpan(j, last)
            End If
            Return DeclOfSpan(s + 1, e - 1)
        End If
        If k.IsName AndAlso At(s + 1).Is("(") Then
            Dim args As New List(Of Integer())
            Dim d = 0, a = s + 2
            For j = s + 2 To e
                If t(j).Is("(") Then d += 1
                If t(j).Is(")") AndAlso j < e Then d -= 1
                If j = e OrElse (d = 0 AndAlso t(j).Is(",")) Then
                    If j > a Then args.Add({a, j - 1})
                    a = j + 1
                End If
            Next
            Dim arg0 = If(args.Count > 0, DeclOfSpan(args(0)(0), args(0)(1)), Nothing)
            Select Case k.Text.ToLowerInvariant()
                Case "sum", "min", "max", "tabs", "tceiling", "tfloor", "tround", "tone", "tnz" : Return arg0
                Case "avg"
                    If arg0 IsNot Nothing AndAlso arg0.StartsWith("real_decimal") Then Return "real_decimal_38_6"
                    Return arg0
                Case "ifnull", "coalesce"
                    If arg0 IsNot Nothing Then Return arg0
                    If args.Count > 1 Then Return DeclOfSpan(args(1)(0), args(1)(1))
                Case "iif"
                    If args.Count > 1 Then Return DeclOfSpan(args(1)(0), args(1)(1))
                Case "count", "tyear", "tmonth", "tday", "tdatepart", "tdatediff", "tlen", "tcharindex", "row_number" : Return "int"
                Case "tconvert"
                    If args.Count > 0 AndAlso t(args(0)(0)).Kind = TK.Str Then Return MapType(t(args(0)(0)).Text).Decl
            End Select
            Return Nothing
        End If
        If k.Is("CASE") Then Return Nothing
        If k.IsName Then
            If e = s Then Return ResolveDecl(Nothing, k.Text)
            Return ResolveDecl(t(e - 2).Text, t(e).Text)
        End If
        Return Nothing
    End Function

    Private Function ResolveDecl(qual As String, col As String) As String
        If qual IsNot Nothing Then
            Dim tb As String = Nothing
            If Not aliases.TryGetValue(qual, tb) Then tb = qual
            Return schema.ColumnType(tb, col)
        End If
        For Each tb In tables
            Dim ct = schema.ColumnType(tb, col)
            If ct IsNot Nothing Then Return ct
        Next
        Return Nothing
    End Function

    Private Function ResolveColumn(qual As String, col As String) As VType
        If qual IsNot Nothing Then
            Dim tb As String = Nothing
            If Not aliases.TryGetValue(qual, tb) Then tb = qual
            Return SchemaMap.Classify(schema.ColumnType(tb, col))
        End If
        For Each tb In tables
            Dim ct = schema.ColumnType(tb, col)
            If ct IsNot Nothing Then Return SchemaMap.Classify(ct)
        Next
        Return VType.Unknown
    End Function

    ' ---- DDL ----
    Public Structure SqlType
        Public Decl As String
        Public IsText As Boolean
    End Structure

    ' T-SQL type (e.g. "decimal(9,2)") -> SQLite declared type that keeps the T-SQL meaning.
    Public Shared Function MapType(tsql As String) As SqlType
        Dim m = Regex.Match(tsql.Trim().ToLowerInvariant(), "^([a-z_0-9 ]+?)\s*(?:\(\s*([a-z0-9]+)\s*(?:,\s*(\d+)\s*)?\))?$")
        Dim name = If(m.Success, m.Groups(1).Value.Trim(), tsql.ToLowerInvariant())
        Dim a1 = If(m.Success, m.Groups(2).Value, "")
        Dim a2 = If(m.Success, m.Groups(3).Value, "")
        Dim r As New SqlType
        Select Case name
            Case "int", "integer" : r.Decl = "int"
            Case "bigint", "smallint", "tinyint", "bit", "date", "datetime", "smalldatetime", "datetime2", "time", "datetimeoffset"
                r.Decl = name
            Case "decimal", "numeric", "dec"
                r.Decl = "real_decimal_" & If(a1 = "", "18", a1) & "_" & If(a2 = "", "0", a2)
            Case "money", "smallmoney" : r.Decl = "real_" & name
            Case "float", "real", "double precision", "double" : r.Decl = "float"
            Case "char", "nchar", "character"
                r.Decl = If(name = "nchar", "nchar_", "char_") & If(a1 = "", "1", a1) : r.IsText = True
            Case "varchar", "nvarchar", "sysname", "character varying"
                ' A varchar or nvarchar with no length gets 30 here; SQL Server gives 30 only
                ' inside CAST and CONVERT, and 1 in a column definition.
                r.Decl = If(name = "nvarchar", "nvarchar_", "varchar_") & If(a1 = "", "30", a1) : r.IsText = True
            Case "text", "ntext", "xml", "uniqueidentifier"
                r.Decl = name : r.IsText = True
            Case "image", "varbinary", "binary", "timestamp", "rowversion"
                r.Decl = If(name = "image", "image", "varbinary_max")
            Case Else
                r.Decl = Regex.Replace(name, "[^a-z0-9_]", "_")
        End Select
        Return r
    End Function

    Private Sub CreateStatement(r As Translated)
        r.Kind = StmtKind.Ddl
        Dim k = 1
        If At(1).Is("UNIQUE") Then k += 1
        If At(k).Is("CLUSTERED") OrElse At(k).Is("NONCLUSTERED") Then t.RemoveAt(k)
        Select Case At(k).U
            Case "TABLE" : CreateTable(r)
            Case "VIEW"
                Dim a = t.FindIndex(Function(x) x.Is("AS"))
                Dim sub1 As New Translator(schema, paramTypes)
                Dim inner = sub1.Translate(t.GetRange(a + 1, t.Count - a - 1))
                r.Sqls.Add(Lexer.Render(t, 0, a) & " " & inner.Sqls(0))
            Case "INDEX"
                Dim onIdx = t.FindIndex(Function(x) x.Is("ON"))
                Dim open = t.FindIndex(onIdx, Function(x) x.Is("("))
                Dim close = Match(open)
                Dim idxName = New Token(TK.QIdent, t(onIdx + 1).Text & "_" & t(k + 1).Text)
                Dim parts = t.GetRange(0, close + 1)
                parts(k + 1) = idxName
                parts.RemoveAll(Function(x) x.Is("ASC") OrElse x.Is("DESC"))
                ' IF NOT EXISTS turns a second index with the same name on the same table into a
                ' silent no-op, where SQL Server fails with an error.
                r.Sqls.Add(Lexer.Render(parts).Replace(" INDEX ", " INDEX IF NOT EXISTS "))
            ' These CREATE forms succeed without creating anything, so a procedure, function or
            ' trigger defined here never exists or runs, unlike in SQL Server.
            Case "DATABASE", "PROCEDURE", "PROC", "FUNCTION", "TRIGGER", "SCHEMA", "LOGIN", "USER", "STATISTICS", "TYPE"
                r.Kind = StmtKind.Noop
            Case Else
                Throw Unsupported(t)
        End Select
    End Sub

    Private Function SplitTop(open As Integer, close As Integer) As List(Of List(Of Token))
        Dim parts As New List(Of List(Of Token))
        Dim cur As New List(Of Token)
        Dim d = 0
        For j = open + 1 To close - 1
            If t(j).Is("(") Then d += 1
            If t(j).Is(")") Then d -= 1
            If d = 0 AndAlso t(j).Is(",") Then
                parts.Add(cur) : cur = New List(Of Token)
            Else
                cur.Add(t(j))
            End If
        Next
        If cur.Count > 0 Then parts.Add(cur)
        Return parts
    End Function

    Private Sub CreateTable(r As Translated)
        Dim name = At(2).Text
        Dim open = t.FindIndex(Function(x) x.Is("("))
        Dim close = Match(open)
        Dim defs As New List(Of String), constraints As New List(Of String)
        Dim identity As String = Nothing, seed As Long = 1
        Dim pkCols As New List(Of String)
        For Each el In SplitTop(open, close)
            If el.Count = 0 Then Continue For
            Dim e = el
            If e(0).Is("CONSTRAINT") Then e = e.GetRange(2, e.Count - 2)
            If e.Count = 0 Then Continue For
            ' A UNIQUE constraint here lets a column hold any number of NULLs, as SQLite does,
            ' whereas SQL Server allows only one; FOREIGN KEY and CHECK constraints below are not
            ' created at all, so rows SQL Server would refuse for them are stored.
            If e(0).Is("PRIMARY") OrElse e(0).Is("UNIQUE") Then
                Dim cols = ParenNames(e)
                If e(0).Is("PRIMARY") Then pkCols.AddRange(cols) Else constraints.Add("UNIQUE (" & String.Join(", ", cols.Select(Function(c) """" & c & """")) & ")")
            ElseIf e(0).Is("FOREIGN") OrElse e(0).Is("CHECK") OrElse e(0).Is("INDEX") OrElse e(0).Is("PERIOD") Then
                ' not kept
            Else
                Dim isId = False, isPk = False, sd As Long = 1
                Dim def = ColumnDef(e, isId, isPk, sd)
                If isId Then identity = e(0).Text : seed = sd
                If isPk Then pkCols.Add(e(0).Text)
                defs.Add(def)
            End If
        Next
        If identity IsNot Nothing Then
            For n = 0 To defs.Count - 1
                ' The identity column becomes INTEGER PRIMARY KEY AUTOINCREMENT whatever its
                ' declared type, and its increment is not kept: IDENTITY(1,10) numbers rows 1, 2,
                ' 3 here where SQL Server gives 1, 11, 21.
                If defs(n).StartsWith("""" & identity & """ ") Then defs(n) = """" & identity & """ INTEGER PRIMARY KEY AUTOINCREMENT"
            Next
            pkCols.RemoveAll(Function(c) String.Equals(c, identity, StringComparison.OrdinalIgnoreCase))
            ' A primary key beside the identity column is kept only as UNIQUE, so its columns may
            ' hold NULLs unless declared NOT NULL, which a SQL Server primary key never allows.
            If pkCols.Count > 0 Then constraints.Add("UNIQUE (" & String.Join(", ", pkCols.Select(Function(c) """" & c & """")) & ")")
        ElseIf pkCols.Count > 0 Then
            constraints.Add("PRIMARY KEY (" & String.Join(", ", pkCols.Select(Function(c) """" & c & """")) & ")")
        End If
        defs.AddRange(constraints)
        r.Sqls.Add("CREATE TABLE " & At(2).Render() & " (" & String.Join(", ", defs) & ")")
        If identity IsNot Nothing AndAlso seed <> 1 Then
            r.Sqls.Add("INSERT INTO sqlite_sequence (name, seq) VALUES ('" & name.Replace("'", "''") & "', " & (seed - 1).ToString() & ")")
        End If
    End Sub

    Private Shared Function ParenNames(e As List(Of Token)) As List(Of String)
        Dim r As New List(Of String)
        Dim o = e.FindIndex(Function(x) x.Is("("))
        If o < 0 Then Return r
        For j = o + 1 To e.Count - 1
            If e(j).Is(")") Then Exit For
            If e(j).IsName Then r.Add(e(j).Text)
        Next
        Return r
    End Function

    ' One column definition: name type [constraints] -> SQLite text.
    Private Function ColumnDef(e As List(Of Token), ByRef isIdentity As Boolean, ByRef isPk As Boolean, ByRef seed As Long) As String
        Dim j = 1
        Dim typ = ""
        While j < e.Count AndAlso (e(j).Kind = TK.Ident OrElse (e(j).Kind = TK.QIdent AndAlso typ = "")) AndAlso Not IsConstraintWord(e(j))
            typ &= If(typ = "", "", " ") & e(j).Text : j += 1
        End While
        If j < e.Count AndAlso e(j).Is("(") Then
            Dim ce = j
            While ce < e.Count AndAlso Not e(ce).Is(")") : ce += 1 : End While
            typ &= "(" & String.Join("", e.GetRange(j + 1, ce - j - 1).Select(Function(x) x.Text)) & ")"
            j = ce + 1
        End If
        Dim st = MapType(If(typ = "", "varchar", typ))
        Dim sb As New Text.StringBuilder("""" & e(0).Text & """ " & st.Decl)
        While j < e.Count
            Dim k = e(j)
            If k.Is("IDENTITY") Then
                isIdentity = True
                If j + 1 < e.Count AndAlso e(j + 1).Is("(") Then
                    Long.TryParse(e(j + 2).Text, seed)
                    While j < e.Count AndAlso Not e(j).Is(")") : j += 1 : End While
                End If
            ElseIf k.Is("NOT") AndAlso j + 1 < e.Count AndAlso e(j + 1).Is("NULL") Then
                sb.Append(" NOT NULL") : j += 1
            ElseIf k.Is("PRIMARY") Then
                isPk = True : j += 1
            ElseIf k.Is("UNIQUE") Then
                sb.Append(" UNIQUE")
            ElseIf k.Is("DEFAULT") Then
                Dim s = j + 1, d = 0, x = s
                While x < e.Count
                    If e(x).Is("(") Then d += 1
                    If e(x).Is(")") Then d -= 1
                    If d = 0 Then Exit While
                    x += 1
                End While
                Dim sub1 As New Translator(schema, paramTypes)
                Dim expr = sub1.TranslateExpr(e.GetRange(s, x - s + 1), st)
                sb.Append(" DEFAULT (" & expr & ")")
                j = x
            ElseIf k.Is("CONSTRAINT") OrElse k.Is("COLLATE") Then
                j += 1
            ElseIf k.Is("REFERENCES") Then
                ' An inline REFERENCES and, below, an inline CHECK are skipped, so neither is
                ' enforced as in SQL Server.
                j += 1
                If j + 1 < e.Count AndAlso e(j + 1).Is("(") Then
                    While j < e.Count AndAlso Not e(j).Is(")") : j += 1 : End While
                End If
            ElseIf k.Is("CHECK") AndAlso j + 1 < e.Count AndAlso e(j + 1).Is("(") Then
                Dim d = 0
                j += 1
                Do
                    If e(j).Is("(") Then d += 1
                    If e(j).Is(")") Then d -= 1
                    j += 1
                Loop While j < e.Count AndAlso d > 0
                Continue While
            End If
            j += 1
        End While
        If st.IsText Then sb.Append(" COLLATE TSQL")
        Return sb.ToString()
    End Function

    Private Shared Function IsConstraintWord(k As Token) As Boolean
        Select Case k.U
            Case "IDENTITY", "NOT", "NULL", "PRIMARY", "UNIQUE", "DEFAULT", "CONSTRAINT", "COLLATE", "REFERENCES", "CHECK", "ROWGUIDCOL", "SPARSE", "FOREIGN", "ON", "CLUSTERED", "NONCLUSTERED"
                Return True
        End Select
        Return False
    End Function

    ' DEFAULT expressions.
    Public Function TranslateExpr(toks As List(Of Token), target As SqlType) As String
        t = New List(Of Token)(toks)
        Functions()
        Operators()
        Dim ctx = SchemaMap.Classify(target.Decl)
        For i = 0 To t.Count - 1
            If t(i).Kind = TK.Str Then ApplyContext(i, ctx)
        Next
        Return Lexer.Render(t)
    End Function

    Private Sub AlterStatement(r As Translated)
        r.Kind = StmtKind.Ddl
        ' ALTER DATABASE, ALTER VIEW, ALTER PROCEDURE and every other ALTER that is not on a table
        ' succeed doing nothing, where SQL Server applies them.
        If Not At(1).Is("TABLE") Then r.Kind = StmtKind.Noop : Return
        Dim tbl = At(2).Render()
        Dim k = 3
        If At(k).Is("WITH") Then k += 2 ' WITH CHECK / NOCHECK
        If At(k).Is("ADD") Then
            ' ALTER TABLE ... ADD CONSTRAINT, PRIMARY KEY, FOREIGN KEY, UNIQUE, CHECK and DEFAULT
            ' succeed without doing anything, unlike in SQL Server.
            If At(k + 1).Is("CONSTRAINT") OrElse At(k + 1).Is("PRIMARY") OrElse At(k + 1).Is("FOREIGN") OrElse At(k + 1).Is("UNIQUE") OrElse At(k + 1).Is("CHECK") OrElse At(k + 1).Is("DEFAULT") Then r.Kind = StmtKind.Noop : Return
            t.Add(Op(")")) : t.Insert(k + 1, Op("("))
            For Each el In SplitTop(k + 1, t.Count - 1)
                If el.Count = 0 Then Continue For
                If el(0).Is("COLUMN") Then el.RemoveAt(0)
                Dim isId = False, isPk = False, sd As Long = 1
                Dim def = ColumnDef(el, isId, isPk, sd)
                ' NOT NULL without DEFAULT is dropped and UNIQUE always is, so the added column
                ' accepts NULLs and duplicates; SQL Server enforces both, and refuses NOT NULL
                ' without a default on a table that has rows.
                If def.Contains(" NOT NULL") AndAlso Not def.Contains(" DEFAULT ") Then def = def.Replace(" NOT NULL", "")
                def = def.Replace(" UNIQUE", "")
                r.Sqls.Add("ALTER TABLE " & tbl & " ADD COLUMN " & def)
            Next
        ElseIf At(k).Is("DROP") AndAlso At(k + 1).Is("COLUMN") Then
            For Each el In SplitTop(k + 1, t.Count)
                If el.Count = 0 Then Continue For
                Dim nm = el(el.Count - 1)
                r.Sqls.Add("ALTER TABLE " & tbl & " DROP COLUMN " & nm.Render())
            Next
        Else
            ' ALTER COLUMN and every other ALTER TABLE action succeed here without changing the
            ' table, unlike in SQL Server.
            r.Kind = StmtKind.Noop
        End If
    End Sub
End Class
